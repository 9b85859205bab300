' Edits the quick-save file path and the F6 flag held on Form1. OK writes both to xrSpawner.ini in
' Form1.put_xrSpawner, path first and flag second, so the order of the lines matters to whatever
' reads them.
Option Compare Text

Public Class Dialog1

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Form1.put_quick_sav = TextBoxPut_quick_sav.Text
        Form1.quick_check = CheckBoxF6.Checked
        Dim obj As System.IO.FileInfo
        obj = New System.IO.FileInfo(Form1.put_xrSpawner & "\xrSpawner.ini")
        Dim sw As System.IO.StreamWriter
        ' CreateText replaces any existing xrSpawner.ini, so only these two lines remain.
        sw = obj.CreateText
        sw.WriteLine(Form1.put_quick_sav)
        sw.WriteLine(Form1.quick_check)

        sw.Close()
        Me.Close()

    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        OpenFileDlgSav.Filter = "Файл (*.sav)|*.sav|Все файлы(*.*)|*.*"
        OpenFileDlgSav.ShowDialog()
        ' An empty FileName leaves the text box untouched.
        If OpenFileDlgSav.FileName = "" Then Exit Sub
        TextBoxPut_quick_sav.Clear()
        TextBoxPut_quick_sav.AppendText(OpenFileDlgSav.FileName)
    End Sub

    Private Sub CheckBoxF6_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxF6.CheckedChanged
        Form1.quick_check = CheckBoxF6.Checked
        ' Redraws Form1 at once only when spawn_open is 1; otherwise the new flag simply waits in
        ' Form1.quick_check.
        If Form1.spawn_open = 1 Then
            Form1.output()
        End If

    End Sub
End Class
