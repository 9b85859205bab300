Option Compare Text

Public Class Form2

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' OK hands both values to Form1 unchecked; Cancel clears only the name, so group_form2
        ' keeps whatever an earlier OK left there.
        Form1.group_form2 = ComboBoxAddGroup.Text
        Form1.nazv_form2 = TextBoxNazv.Text
        Me.Close()
    End Sub

    ' An empty name makes add_to_Base_Click stop.
    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Form1.nazv_form2 = ""
        Me.Close()
    End Sub
End Class
