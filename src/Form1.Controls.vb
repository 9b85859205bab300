' Declares public WithEvents fields for the form's menu items, timer, buttons, combo boxes and
' text boxes, so other code can reach them and Handles clauses on Form1 methods bind to their
' events.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form
    
    Public WithEvents УдалитьОбъектToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents ДобавитьОбъектToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents open_level_spawn As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' A System.Windows.Forms.Timer raises Tick on the UI thread, so its handlers can use the
    ''' controls declared here directly.
    ''' </summary>
    Public WithEvents Timer1 As System.Windows.Forms.Timer
    Public WithEvents Button3 As System.Windows.Forms.Button
    Public WithEvents Button2 As System.Windows.Forms.Button
    Public WithEvents ComboBoxAddGroup As System.Windows.Forms.ComboBox
    Public WithEvents Button4 As System.Windows.Forms.Button
    Public WithEvents TextBoxPut_object As System.Windows.Forms.TextBox
    Public WithEvents ComboBoxLevel_ID As System.Windows.Forms.ComboBox
    Public WithEvents TextBoxScript As System.Windows.Forms.TextBox
End Class
