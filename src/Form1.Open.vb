' Handles opening a spawn session, confirming exit, saving, and filling the edit fields for one
' object. The open handler loads settings from xrSpawner.ini in the current directory, or shows
' Dialog1 when the file is missing. It then calls open_all_spawn2 and, only if a spawn file name
' was set, enables the editing menus, resets the fields, selects the first list rows and loads the
' base lists. output reads the shared per-object arrays at index k, and TextBox1_TextChanged finds
' a ListBox1 row and calls output, so ListBox1 rows must line up with those array indexes. Option
' Compare Text makes the string comparisons below case-insensitive.
Option Compare Text

Imports System.IO

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' These controls are declared WithEvents so Handles clauses can bind to their events.
    ''' </summary>
    Public WithEvents TextBoxNazv_sekt As System.Windows.Forms.TextBox
    Public WithEvents TextBoxEntity As System.Windows.Forms.TextBox
    Public WithEvents TextBoxVectorZ As System.Windows.Forms.TextBox
    Public WithEvents TextBoxVectorY As System.Windows.Forms.TextBox
    Public WithEvents TextBoxVectorX As System.Windows.Forms.TextBox
    Public WithEvents TextBoxZ As System.Windows.Forms.TextBox
    Public WithEvents TextBoxY As System.Windows.Forms.TextBox
    Public WithEvents TextBoxX As System.Windows.Forms.TextBox
    Public WithEvents GroupBox14 As System.Windows.Forms.GroupBox
    Public WithEvents TextBoxVer As System.Windows.Forms.TextBox
    Public WithEvents RadioButtonEntity As System.Windows.Forms.RadioButton
    Public WithEvents ListBox1 As System.Windows.Forms.ListBox
    Public WithEvents TabControl1 As System.Windows.Forms.TabControl
    Public WithEvents GroupBox17 As System.Windows.Forms.GroupBox
    Public WithEvents TextBoxKol As System.Windows.Forms.TextBox

    Private Sub ОткрытьallspawnToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles open_all_spawn.Click


        ' This is the process's current directory, which need not be the executable's folder. The
        ' ini path and the map image path below are both built from it.
        put_xrSpawner = Environment.CurrentDirectory

        If File.Exists(put_xrSpawner & "\xrSpawner.ini") Then

            Using mysr As New IO.StreamReader(put_xrSpawner & "\xrSpawner.ini")

            ' The ini holds two lines in this order: the quick-save path, then the value for
            ' quick_check. output uses quick_check to choose between raw and degree-converted
            ' angles.
            put_quick_sav = mysr.ReadLine()
            quick_check = mysr.ReadLine()

            mysr.Close()
            End Using

        Else

            ' Dialog1's result is not checked, so open_all_spawn2 runs after it either way.
            Dialog1.ShowDialog()

        End If

        open_all_spawn2()

        ' An empty spawn file name after open_all_spawn2 leaves the editing menus disabled and
        ' skips all setup below.
        If OpenFileDlgSpawn.FileName = "" Then
            Exit Sub
        End If

        НастройкиToolStripMenuItem1.Enabled = True
        ДобавитьОбъектToolStripMenuItem.Enabled = True
        add_to_Base.Enabled = True
        save_spawn.Enabled = True
        УдалитьОбъектToolStripMenuItem.Enabled = True
        MAPToolStripMenuItem.Enabled = True

        ' The fields are cleared so no values from a previously opened spawn remain visible.
        Me.TextBoxEntity.Clear()
        Me.TextBoxNazv_sekt.Clear()
        Me.TextBoxScript.Clear()
        Me.TextBoxPut_object.Clear()
        Me.TextBoxX.Clear()
        Me.TextBoxZ.Clear()
        Me.TextBoxY.Clear()
        Me.TextBoxVectorX.Clear()
        Me.TextBoxVectorZ.Clear()
        Me.TextBoxVectorY.Clear()
        Me.TextBoxClass.Clear()
        Me.TextBoxVer.Clear()
        Me.TextBoxNomer_Object.Clear()

        Me.RadioButtonEntity.Checked = True

        ' SetSelected(0, True) throws unless each list holds at least one item, so both lists must
        ' be filled by this point.
        Me.ListBox1.SetSelected(0, True)
        Me.ListBoxGame.SetSelected(0, True)

        output_wp()

        r1 = 0

        open_base()
        output_base()

        ' The map image path starts at the escape map under the program directory, not under the
        ' spawn file's folder.
        s_map = put_xrSpawner & "\map\map_escape.jpg"

        ListBox1.Focus()

    End Sub

    Private Sub exit__Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles exit_.Click
        ' Only a Yes answer ends the application; No leaves everything as it is.
        Dim mydlgresult As DialogResult = MessageBox.Show("Вы действительно хотите закрыть xrSpawner?", "Закрытие xrSpawner", MessageBoxButtons.YesNo, MessageBoxIcon.Information)
        If mydlgresult = DialogResult.Yes Then
            Application.Exit()
        End If
    End Sub

    Private Sub save_spawn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles save_spawn.Click

        ' A spawn_open value of 0 means no spawn is loaded, so there is nothing to save.
        If spawn_open = 0 Then
            Exit Sub
        End If

        save_all_spawn()

    End Sub

    ''' <summary>
    ''' This fills every field from the per-object arrays at index k, the selected row or op. It
    ''' also overwrites the shared k, which TextBox1_TextChanged sets too.
    ''' </summary>
    Sub output()

        ' With no row selected, SelectedIndex is -1, and op supplies the index instead.
        k = ListBox1.SelectedIndex

        If k = -1 Then
            k = op
        End If

        Me.TextBoxEntity.Clear()
        Me.TextBoxEntity.AppendText(entity(k))

        Me.TextBoxNazv_sekt.Clear()
        Me.TextBoxNazv_sekt.AppendText(nazvanie_sekt(k))

        Me.TextBoxKol.Clear()
        ' The count field shows one less than kol_blokow_spawn, whatever row is selected.
        Me.TextBoxKol.AppendText(kol_blokow_spawn - 1)

        Me.TextBoxScript.Clear()
        Me.TextBoxScript.AppendText(script(k))

        ' The path box is hidden when the object has no path, so an empty field never shows up for
        ' such objects.
        If put_object(k) <> "" Then
            Me.TextBoxPut_object.Visible = True
        Else
            Me.TextBoxPut_object.Visible = False
        End If

        Me.TextBoxPut_object.Clear()
        Me.TextBoxPut_object.AppendText(put_object(k))

        Me.TextBoxX.Clear()
        Me.TextBoxX.AppendText(koordin_x(k))

        Me.TextBoxZ.Clear()
        Me.TextBoxZ.AppendText(koordin_z(k))

        Me.TextBoxY.Clear()
        Me.TextBoxY.AppendText(koordin_y(k))

        Me.TextBoxVectorX.Clear()
        ' When quick_check is True, stored angles are divided by pi/180 to show degrees with one
        ' decimal. For example, 1.5708 / 0.0174533 ≈ 90.0. Otherwise the stored value is shown
        ' unchanged.
        If quick_check = False Then
            Me.TextBoxVectorX.AppendText(napravlen_x(k))
        Else
            Me.TextBoxVectorX.AppendText(Format(napravlen_x(k) / 0.017453292519943295, "0.0"))
        End If

        Me.TextBoxVectorZ.Clear()
        If quick_check = False Then
            Me.TextBoxVectorZ.AppendText(napravlen_z(k))
        Else
            Me.TextBoxVectorZ.AppendText(Format(napravlen_z(k) / 0.017453292519943295, "0.0"))
        End If

        Me.TextBoxVectorY.Clear()
        If quick_check = False Then
            Me.TextBoxVectorY.AppendText(napravlen_y(k))
        Else
            Me.TextBoxVectorY.AppendText(Format(napravlen_y(k) / 0.017453292519943295, "0.0"))
        End If

        Me.TextBoxClass.Clear()
        Me.TextBoxClass.AppendText(class_object(k))

        Me.TextBoxVer.Clear()
        Me.TextBoxVer.AppendText(nomer_versii)

        Me.TextBoxNomer_Object.Clear()
        Me.TextBoxNomer_Object.AppendText(nomer_bloka(k))

        ' Item 0 is set first as the default, and the Select Case below overrides it for known
        ' ids.
        Me.ComboBoxLevel_ID.Text = Me.ComboBoxLevel_ID.Items(0)

        Me.TextBox5.Clear()
        ' TextBox5 always shows the raw level id, even when the combo box falls back to item 0.
        Me.TextBox5.AppendText(level_id(k))


        ' Each listed level id picks one combo item. Ids 0, 79 and 4 all map to item 1, 5000 maps
        ' explicitly to item 0, and any other id keeps the default item 0.
        Select Case level_id(k)

            Case 0
                Me.ComboBoxLevel_ID.Text = Me.ComboBoxLevel_ID.Items(1)
            Case 79
                Me.ComboBoxLevel_ID.Text = Me.ComboBoxLevel_ID.Items(1)
            Case 4
                Me.ComboBoxLevel_ID.Text = Me.ComboBoxLevel_ID.Items(1)
            Case 252
                Me.ComboBoxLevel_ID.Text = Me.ComboBoxLevel_ID.Items(2)
            Case 416
                Me.ComboBoxLevel_ID.Text = Me.ComboBoxLevel_ID.Items(3)
            Case 703
                Me.ComboBoxLevel_ID.Text = Me.ComboBoxLevel_ID.Items(4)
            Case 811
                Me.ComboBoxLevel_ID.Text = Me.ComboBoxLevel_ID.Items(5)
            Case 1109
                Me.ComboBoxLevel_ID.Text = Me.ComboBoxLevel_ID.Items(6)
            Case 1168
                Me.ComboBoxLevel_ID.Text = Me.ComboBoxLevel_ID.Items(7)
            Case 1308
                Me.ComboBoxLevel_ID.Text = Me.ComboBoxLevel_ID.Items(8)
            Case 1545
                Me.ComboBoxLevel_ID.Text = Me.ComboBoxLevel_ID.Items(9)
            Case 1438
                Me.ComboBoxLevel_ID.Text = Me.ComboBoxLevel_ID.Items(10)
            Case 1529
                Me.ComboBoxLevel_ID.Text = Me.ComboBoxLevel_ID.Items(11)
            Case 1862
                Me.ComboBoxLevel_ID.Text = Me.ComboBoxLevel_ID.Items(12)
            Case 2661
                Me.ComboBoxLevel_ID.Text = Me.ComboBoxLevel_ID.Items(13)
            Case 2117
                Me.ComboBoxLevel_ID.Text = Me.ComboBoxLevel_ID.Items(14)
            Case 2273
                Me.ComboBoxLevel_ID.Text = Me.ComboBoxLevel_ID.Items(15)
            Case 2517
                Me.ComboBoxLevel_ID.Text = Me.ComboBoxLevel_ID.Items(16)
            Case 2467
                Me.ComboBoxLevel_ID.Text = Me.ComboBoxLevel_ID.Items(17)
            Case 2402
                Me.ComboBoxLevel_ID.Text = Me.ComboBoxLevel_ID.Items(18)
            Case 5000
                Me.ComboBoxLevel_ID.Text = Me.ComboBoxLevel_ID.Items(0)
        End Select

    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
        TextBox1.TextChanged

        ' TextChanged comes once the typed character is in Text, so the search uses the whole text;
        ' an emptied box leaves the selection. FindString is a case-insensitive prefix match that
        ' begins after index 0 and wraps, so item 0 is checked last.
        If TextBox1.Text = "" Then Exit Sub
        k = ListBox1.FindString(TextBox1.Text, 0)

        If k = -1 Then
            Exit Sub
        End If

        ' Selecting the found row makes output read k back from SelectedIndex, so the fields show
        ' that row's object.
        ListBox1.SetSelected(k, True)

        output()

    End Sub

End Class
