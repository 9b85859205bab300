<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form2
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
        Me.GroupBoxGroup = New System.Windows.Forms.GroupBox
        Me.ComboBoxAddGroup = New System.Windows.Forms.ComboBox
        Me.GroupBoxNazv = New System.Windows.Forms.GroupBox
        Me.TextBoxNazv = New System.Windows.Forms.TextBox
        Me.TableLayoutPanel1.SuspendLayout()
        Me.GroupBoxGroup.SuspendLayout()
        Me.GroupBoxNazv.SuspendLayout()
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
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(78, 107)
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
        'GroupBoxGroup
        '
        Me.GroupBoxGroup.Controls.Add(Me.ComboBoxAddGroup)
        Me.GroupBoxGroup.Location = New System.Drawing.Point(12, 12)
        Me.GroupBoxGroup.Name = "GroupBoxGroup"
        Me.GroupBoxGroup.Size = New System.Drawing.Size(278, 42)
        Me.GroupBoxGroup.TabIndex = 0
        Me.GroupBoxGroup.TabStop = False
        Me.GroupBoxGroup.Text = "Группа (выберите или введите новую)"
        '
        'ComboBoxAddGroup
        '
        Me.ComboBoxAddGroup.FormattingEnabled = True
        Me.ComboBoxAddGroup.Location = New System.Drawing.Point(0, 16)
        Me.ComboBoxAddGroup.Name = "ComboBoxAddGroup"
        Me.ComboBoxAddGroup.Size = New System.Drawing.Size(278, 21)
        Me.ComboBoxAddGroup.TabIndex = 0
        '
        'GroupBoxNazv
        '
        Me.GroupBoxNazv.Controls.Add(Me.TextBoxNazv)
        Me.GroupBoxNazv.Location = New System.Drawing.Point(12, 60)
        Me.GroupBoxNazv.Name = "GroupBoxNazv"
        Me.GroupBoxNazv.Size = New System.Drawing.Size(278, 40)
        Me.GroupBoxNazv.TabIndex = 1
        Me.GroupBoxNazv.TabStop = False
        Me.GroupBoxNazv.Text = "Имя объекта в базе"
        '
        'TextBoxNazv
        '
        Me.TextBoxNazv.Location = New System.Drawing.Point(0, 16)
        Me.TextBoxNazv.Name = "TextBoxNazv"
        Me.TextBoxNazv.Size = New System.Drawing.Size(278, 20)
        Me.TextBoxNazv.TabIndex = 0
        '
        'Form2
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(302, 145)
        Me.Controls.Add(Me.GroupBoxNazv)
        Me.Controls.Add(Me.GroupBoxGroup)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form2"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Добавить объект в базу"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.GroupBoxGroup.ResumeLayout(False)
        Me.GroupBoxNazv.ResumeLayout(False)
        Me.GroupBoxNazv.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents GroupBoxGroup As System.Windows.Forms.GroupBox
    Public WithEvents ComboBoxAddGroup As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBoxNazv As System.Windows.Forms.GroupBox
    Friend WithEvents TextBoxNazv As System.Windows.Forms.TextBox

End Class
