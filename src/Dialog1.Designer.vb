<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Dialog1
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
        Me.TextBoxPut_quick_sav = New System.Windows.Forms.TextBox
        Me.GroupBoxPutSpawn = New System.Windows.Forms.GroupBox
        Me.CheckBoxF6 = New System.Windows.Forms.CheckBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.OpenFileDlgSav = New System.Windows.Forms.OpenFileDialog
        Me.TableLayoutPanel1.SuspendLayout()
        Me.GroupBoxPutSpawn.SuspendLayout()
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
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(99, 86)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(146, 29)
        Me.TableLayoutPanel1.TabIndex = 0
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
        'TextBoxPut_quick_sav
        '
        Me.TextBoxPut_quick_sav.Location = New System.Drawing.Point(0, 17)
        Me.TextBoxPut_quick_sav.Name = "TextBoxPut_quick_sav"
        Me.TextBoxPut_quick_sav.Size = New System.Drawing.Size(296, 20)
        Me.TextBoxPut_quick_sav.TabIndex = 1
        '
        'GroupBoxPutSpawn
        '
        Me.GroupBoxPutSpawn.Controls.Add(Me.TextBoxPut_quick_sav)
        Me.GroupBoxPutSpawn.Location = New System.Drawing.Point(12, 17)
        Me.GroupBoxPutSpawn.Name = "GroupBoxPutSpawn"
        Me.GroupBoxPutSpawn.Size = New System.Drawing.Size(296, 40)
        Me.GroupBoxPutSpawn.TabIndex = 3
        Me.GroupBoxPutSpawn.TabStop = False
        Me.GroupBoxPutSpawn.Text = "Укажите файл сохранения"
        '
        'CheckBoxF6
        '
        Me.CheckBoxF6.AutoSize = True
        Me.CheckBoxF6.Location = New System.Drawing.Point(12, 63)
        Me.CheckBoxF6.Name = "CheckBoxF6"
        Me.CheckBoxF6.Size = New System.Drawing.Size(339, 17)
        Me.CheckBoxF6.TabIndex = 4
        Me.CheckBoxF6.Text = "Показывать угол в градусах (отсчет против часовой стрелки)"
        Me.CheckBoxF6.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(312, 34)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(31, 20)
        Me.Button1.TabIndex = 5
        Me.Button1.Text = "..."
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Dialog1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(355, 123)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.CheckBoxF6)
        Me.Controls.Add(Me.GroupBoxPutSpawn)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Dialog1"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Настройки"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.GroupBoxPutSpawn.ResumeLayout(False)
        Me.GroupBoxPutSpawn.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents GroupBoxPutSpawn As System.Windows.Forms.GroupBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Public WithEvents TextBoxPut_quick_sav As System.Windows.Forms.TextBox
    Friend WithEvents OpenFileDlgSav As System.Windows.Forms.OpenFileDialog
    Public WithEvents CheckBoxF6 As System.Windows.Forms.CheckBox

End Class
