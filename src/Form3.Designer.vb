<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form3
    Inherits System.Windows.Forms.Form

    'Форма переопределяет dispose для очистки списка компонентов.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Является обязательной для конструктора форм Windows Forms
    Private components As System.ComponentModel.IContainer

    'Примечание: следующая процедура является обязательной для конструктора форм Windows Forms
    'Для ее изменения используйте конструктор форм Windows Form.  
    'Не изменяйте ее в редакторе исходного кода.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.OK_Button = New System.Windows.Forms.Button
        Me.Cancel_Button = New System.Windows.Forms.Button
        Me.GroupBoxLevel_ID = New System.Windows.Forms.GroupBox
        Me.TextBoxLevel_ID = New System.Windows.Forms.TextBox
        Me.GroupBoxKoord = New System.Windows.Forms.GroupBox
        Me.TextBoxX = New System.Windows.Forms.TextBox
        Me.TextBoxZ = New System.Windows.Forms.TextBox
        Me.TextBoxY = New System.Windows.Forms.TextBox
        Me.GroupBoxVector = New System.Windows.Forms.GroupBox
        Me.TextBoxVectorX = New System.Windows.Forms.TextBox
        Me.TextBoxVectorZ = New System.Windows.Forms.TextBox
        Me.TextBoxVectorY = New System.Windows.Forms.TextBox
        Me.TableLayoutPanel1.SuspendLayout()
        Me.GroupBoxLevel_ID.SuspendLayout()
        Me.GroupBoxKoord.SuspendLayout()
        Me.GroupBoxVector.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(30, 146)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(146, 29)
        Me.TableLayoutPanel1.TabIndex = 2
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.Location = New System.Drawing.Point(3, 3)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(67, 23)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "OK"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(76, 3)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(67, 23)
        Me.Cancel_Button.TabIndex = 1
        Me.Cancel_Button.Text = "Cancel"
        '
        'GroupBoxLevel_ID
        '
        Me.GroupBoxLevel_ID.Controls.Add(Me.TextBoxLevel_ID)
        Me.GroupBoxLevel_ID.Location = New System.Drawing.Point(12, 12)
        Me.GroupBoxLevel_ID.Name = "GroupBoxLevel_ID"
        Me.GroupBoxLevel_ID.Size = New System.Drawing.Size(193, 37)
        Me.GroupBoxLevel_ID.TabIndex = 0
        Me.GroupBoxLevel_ID.TabStop = False
        Me.GroupBoxLevel_ID.Text = "Level_ID назначения"
        '
        'TextBoxLevel_ID
        '
        Me.TextBoxLevel_ID.Location = New System.Drawing.Point(0, 14)
        Me.TextBoxLevel_ID.Name = "TextBoxLevel_ID"
        Me.TextBoxLevel_ID.Size = New System.Drawing.Size(90, 20)
        Me.TextBoxLevel_ID.TabIndex = 0
        Me.TextBoxLevel_ID.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'GroupBoxKoord
        '
        Me.GroupBoxKoord.Controls.Add(Me.TextBoxX)
        Me.GroupBoxKoord.Controls.Add(Me.TextBoxZ)
        Me.GroupBoxKoord.Controls.Add(Me.TextBoxY)
        Me.GroupBoxKoord.Location = New System.Drawing.Point(12, 56)
        Me.GroupBoxKoord.Name = "GroupBoxKoord"
        Me.GroupBoxKoord.Size = New System.Drawing.Size(193, 37)
        Me.GroupBoxKoord.TabIndex = 2
        Me.GroupBoxKoord.TabStop = False
        Me.GroupBoxKoord.Text = "Коорд. X      Коорд. Z       Коорд. Y"
        '
        'TextBoxX
        '
        Me.TextBoxX.Location = New System.Drawing.Point(0, 14)
        Me.TextBoxX.Name = "TextBoxX"
        Me.TextBoxX.Size = New System.Drawing.Size(58, 20)
        Me.TextBoxX.TabIndex = 0
        Me.TextBoxX.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBoxZ
        '
        Me.TextBoxZ.Location = New System.Drawing.Point(65, 14)
        Me.TextBoxZ.Name = "TextBoxZ"
        Me.TextBoxZ.Size = New System.Drawing.Size(58, 20)
        Me.TextBoxZ.TabIndex = 1
        Me.TextBoxZ.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBoxY
        '
        Me.TextBoxY.Location = New System.Drawing.Point(129, 14)
        Me.TextBoxY.Name = "TextBoxY"
        Me.TextBoxY.Size = New System.Drawing.Size(58, 20)
        Me.TextBoxY.TabIndex = 2
        Me.TextBoxY.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'GroupBoxVector
        '
        Me.GroupBoxVector.Controls.Add(Me.TextBoxVectorX)
        Me.GroupBoxVector.Controls.Add(Me.TextBoxVectorZ)
        Me.GroupBoxVector.Controls.Add(Me.TextBoxVectorY)
        Me.GroupBoxVector.Location = New System.Drawing.Point(12, 100)
        Me.GroupBoxVector.Name = "GroupBoxVector"
        Me.GroupBoxVector.Size = New System.Drawing.Size(193, 37)
        Me.GroupBoxVector.TabIndex = 6
        Me.GroupBoxVector.TabStop = False
        Me.GroupBoxVector.Text = "Вектор X      Вектор Z       Вектор Y"
        '
        'TextBoxVectorX
        '
        Me.TextBoxVectorX.Location = New System.Drawing.Point(0, 14)
        Me.TextBoxVectorX.Name = "TextBoxVectorX"
        Me.TextBoxVectorX.Size = New System.Drawing.Size(58, 20)
        Me.TextBoxVectorX.TabIndex = 0
        Me.TextBoxVectorX.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBoxVectorZ
        '
        Me.TextBoxVectorZ.Location = New System.Drawing.Point(65, 14)
        Me.TextBoxVectorZ.Name = "TextBoxVectorZ"
        Me.TextBoxVectorZ.Size = New System.Drawing.Size(58, 20)
        Me.TextBoxVectorZ.TabIndex = 1
        Me.TextBoxVectorZ.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBoxVectorY
        '
        Me.TextBoxVectorY.Location = New System.Drawing.Point(129, 14)
        Me.TextBoxVectorY.Name = "TextBoxVectorY"
        Me.TextBoxVectorY.Size = New System.Drawing.Size(58, 20)
        Me.TextBoxVectorY.TabIndex = 2
        Me.TextBoxVectorY.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Form3
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(217, 184)
        Me.Controls.Add(Me.GroupBoxVector)
        Me.Controls.Add(Me.GroupBoxKoord)
        Me.Controls.Add(Me.GroupBoxLevel_ID)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form3"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Дополнительные параметры"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.GroupBoxLevel_ID.ResumeLayout(False)
        Me.GroupBoxLevel_ID.PerformLayout()
        Me.GroupBoxKoord.ResumeLayout(False)
        Me.GroupBoxKoord.PerformLayout()
        Me.GroupBoxVector.ResumeLayout(False)
        Me.GroupBoxVector.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents GroupBoxLevel_ID As System.Windows.Forms.GroupBox
    Public WithEvents TextBoxLevel_ID As System.Windows.Forms.TextBox
    Friend WithEvents GroupBoxKoord As System.Windows.Forms.GroupBox
    Public WithEvents TextBoxX As System.Windows.Forms.TextBox
    Public WithEvents TextBoxZ As System.Windows.Forms.TextBox
    Public WithEvents TextBoxY As System.Windows.Forms.TextBox
    Friend WithEvents GroupBoxVector As System.Windows.Forms.GroupBox
    Public WithEvents TextBoxVectorX As System.Windows.Forms.TextBox
    Public WithEvents TextBoxVectorZ As System.Windows.Forms.TextBox
    Public WithEvents TextBoxVectorY As System.Windows.Forms.TextBox

End Class
