' Edits an in-memory list of spawn blocks stored as 37 parallel arrays, where slot j of every
' array describes block j. add_object appends a copy of the template that is chosen in ListBoxAdd.
' The delete handler shifts later blocks down one slot, and Button3 overwrites the selected block
' with a template. Each path keeps ListBox1 in step with the arrays, so a list index is also an
' array index. Each path also keeps dlina_razdela(1) and razmer_bloka_spawn equal to their running
' totals of block sizes. A settings item loads values from xrSpawner.ini into Dialog1 before
' showing it.
Option Compare Text
Imports System.IO
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Appends one block copied from the *_base template arrays, updates the size totals, shows the
    ''' block in ListBox1 and then calls output(). It does nothing when no template is selected.
    ''' </summary>
    Sub add_object()
        If ListBoxAdd.SelectedIndex = -1 Then Exit Sub
        ' The upper bound becomes the old count plus one. After kol_blokow_spawn is incremented
        ' below, each array's upper bound equals the new count, which leaves one spare slot past
        ' the last block. For example, with a count of 3 the arrays go to index 4, the new block
        ' lands in slot 3 and the count becomes 4.
        ReDim Preserve razmer_bloka(kol_blokow_spawn + 1)
        ReDim Preserve razdelitel_bloka_1(kol_blokow_spawn + 1)
        ReDim Preserve razdelitel_bloka_2(kol_blokow_spawn + 1)
        ReDim Preserve razmer_bloka_2(kol_blokow_spawn + 1)
        ReDim Preserve razdelitel_bloka_3(kol_blokow_spawn + 1)
        ReDim Preserve razmer_sekzii_1(kol_blokow_spawn + 1)
        ReDim Preserve razmer_sekzii_1_2(kol_blokow_spawn + 1)
        ReDim Preserve razdelitel_bloka_entity(kol_blokow_spawn + 1)
        ReDim Preserve entity(kol_blokow_spawn + 1)
        ReDim Preserve nazvanie_sekt(kol_blokow_spawn + 1)
        ReDim Preserve koordin_x(kol_blokow_spawn + 1)
        ReDim Preserve koordin_z(kol_blokow_spawn + 1)
        ReDim Preserve koordin_y(kol_blokow_spawn + 1)
        ReDim Preserve napravlen_x(kol_blokow_spawn + 1)
        ReDim Preserve napravlen_z(kol_blokow_spawn + 1)
        ReDim Preserve napravlen_y(kol_blokow_spawn + 1)
        ReDim Preserve razdelitel_bloka_1_2(kol_blokow_spawn + 1)
        ReDim Preserve razdelitel_bloka_1_3(kol_blokow_spawn + 1)
        ReDim Preserve razmer_sekcii_0(kol_blokow_spawn + 1)
        ReDim Preserve level_id(kol_blokow_spawn + 1)
        ReDim Preserve smesh_do_sekt_01(kol_blokow_spawn + 1)
        ReDim Preserve neizv_znach_1(kol_blokow_spawn + 1)
        ReDim Preserve pered_scriptom(kol_blokow_spawn + 1)
        ReDim Preserve script(kol_blokow_spawn + 1)
        ReDim Preserve class_object(kol_blokow_spawn + 1)
        ReDim Preserve razdelitel_bloka_1_5(kol_blokow_spawn + 1)
        ReDim Preserve put_object(kol_blokow_spawn + 1)
        ReDim Preserve neizv_sect(kol_blokow_spawn + 1)
        ReDim Preserve nomer_sekt_01(kol_blokow_spawn + 1)
        ReDim Preserve razmer_sekt_01(kol_blokow_spawn + 1)
        ReDim Preserve razmer_sekt_01_int16(kol_blokow_spawn + 1)
        ReDim Preserve telo_sekt_01(kol_blokow_spawn + 1)
        ReDim Preserve telo_sekt_01_01(kol_blokow_spawn + 1)
        ReDim Preserve telo_sekt_01_02(kol_blokow_spawn + 1)
        ReDim Preserve put_byte_end(kol_blokow_spawn + 1)
        ReDim Preserve nomer_bloka(kol_blokow_spawn + 1)
        ReDim Preserve nomer_bloka_int16(kol_blokow_spawn + 1)

        ' The new block goes into the first slot past the existing ones, so j is the count before
        ' the increment.
        j = kol_blokow_spawn
        kol_blokow_spawn = kol_blokow_spawn + 1
        Dim i As Integer
        ' Finds the template whose name matches the text selected in ListBoxAdd. Option Compare
        ' Text makes the comparison case-insensitive, and the first match wins.
        For i = 0 To kol_blokow_base
            If nazv_base(i) = ListBoxAdd.Text Then Exit For
        Next
        ' The block number is simply the block's position. The delete handler renumbers blocks
        ' after a shift to keep this true.
        nomer_bloka(j) = j
        razmer_bloka(j) = razmer_bloka_base(i)
        razdelitel_bloka_1(j) = razdelitel_bloka_1_base(i)
        nomer_bloka_int16(j) = j
        razdelitel_bloka_2(j) = razdelitel_bloka_2_base(i)
        razmer_bloka_2(j) = razmer_bloka_2_base(i)
        razdelitel_bloka_3(j) = razdelitel_bloka_3_base(i)
        razmer_sekzii_1(j) = razmer_sekzii_1_base(i)
        razmer_sekzii_1_2(j) = razmer_sekzii_1_2_base(i)
        razdelitel_bloka_entity(j) = razdelitel_bloka_entity_base(i)
        entity(j) = entity_base(i)
        nazvanie_sekt(j) = nazvanie_sekt_base(i)
        ' This is one scalar shared by all blocks, not a per-block array, so adding any block
        ' resets it to the template value.
        razdelitel_koordinat = razdelitel_koordinat_base
        koordin_x(j) = koordin_x_base(i)
        koordin_z(j) = koordin_z_base(i)
        koordin_y(j) = koordin_y_base(i)
        napravlen_x(j) = napravlen_x_base(i)
        napravlen_z(j) = napravlen_z_base(i)
        napravlen_y(j) = napravlen_y_base(i)
        razdelitel_bloka_1_2(j) = razdelitel_bloka_1_2_base(i)
        razdelitel_bloka_1_3(j) = razdelitel_bloka_1_3_base(i)
        razmer_sekcii_0(j) = razmer_sekcii_0_base(i)
        level_id(j) = level_id_base(i)
        ' This runs right after level_id(j) is set, so the conversion sees the template's value
        ' for the new slot.
        Call convert_level_id(j)
        smesh_do_sekt_01(j) = smesh_do_sekt_01_base(i)
        neizv_znach_1(j) = neizv_znach_1_base(i)
        pered_scriptom(j) = pered_scriptom_base(i)
        script(j) = script_base(i)
        class_object(j) = class_object_base(i)
        razdelitel_bloka_1_5(j) = razdelitel_bloka_1_5_base(i)
        put_object(j) = put_object_base(i)
        put_byte_end(j) = put_byte_end_base(i)
        neizv_sect(j) = neizv_sect_base(i)
        nomer_sekt_01(j) = nomer_sekt_01_base(i)
        razmer_sekt_01(j) = razmer_sekt_01_base(i)
        razmer_sekt_01_int16(j) = razmer_sekt_01_int16_base(i)
        telo_sekt_01(j) = telo_sekt_01_base(i)
        telo_sekt_01_01(j) = telo_sekt_01_01_base(i)
        telo_sekt_01_02(j) = telo_sekt_01_02_base(i)

        ' Each block adds its razmer_bloka size plus 8 bytes to both totals. A 100-byte template,
        ' for example, raises each total by 108.
        dlina_razdela(1) = dlina_razdela(1) + razmer_bloka(j) + 8
        razmer_bloka_spawn = razmer_bloka_spawn + razmer_bloka(j) + 8

        ' The radio button chooses whether the list shows a block's entity value or its section
        ' name. The delete and replace paths use the same choice.
        If RadioButtonEntity.Checked = True Then ListBox1.Items.Add(entity(j)) Else ListBox1.Items.Add(nazvanie_sekt(j))
        ' add_koord runs after the template's coordinates have been copied into slot j.
        If CheckBox1.Checked = True Then Call add_koord(j)
        ' The item was appended last, so its list index equals j only while ListBox1 already holds
        ' one item per existing block.
        ListBox1.SetSelected(j, True)
        Call output()
        r1 = j
    End Sub

    ''' <summary>
    ''' Menu entry for add_object.
    ''' </summary>
    Private Sub ДобавитьОбъектToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ДобавитьОбъектToolStripMenuItem.Click
        Call add_object()
    End Sub

    ''' <summary>
    ''' Removes the selected block from ListBox1 and from every parallel array, then selects a
    ''' neighbouring block.
    ''' </summary>
    Private Sub УдалитьОбъектToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles УдалитьОбъектToolStripMenuItem.Click
        Dim i As Integer
        If ListBox1.SelectedIndex = -1 Then Exit Sub
        j = ListBox1.SelectedIndex
        ' The list item is removed before the arrays shift, so later list items move down together
        ' with their array entries.
        ListBox1.Items.RemoveAt(j)
        kol_blokow_spawn = kol_blokow_spawn - 1
        ' The size is saved first because the shift loop overwrites razmer_bloka(j).
        Dim razmer_byte As Integer = razmer_bloka(j)
        ' Moves every later block down one slot, reading up to the spare slot at index
        ' kol_blokow_spawn. For example, deleting slot 1 of 4 copies slot 2 to 1, slot 3 to 2, and
        ' the spare slot 4 to 3.
        For i = j To kol_blokow_spawn
            ' Shifted blocks get new numbers, so block numbers stay equal to positions.
            nomer_bloka(i) = i
            razmer_bloka(i) = razmer_bloka(i + 1)
            razdelitel_bloka_1(i) = razdelitel_bloka_1(i + 1)
            nomer_bloka_int16(i) = i
            razdelitel_bloka_2(i) = razdelitel_bloka_2(i + 1)
            razmer_bloka_2(i) = razmer_bloka_2(i + 1)
            razdelitel_bloka_3(i) = razdelitel_bloka_3(i + 1)
            razmer_sekzii_1(i) = razmer_sekzii_1(i + 1)
            razmer_sekzii_1_2(i) = razmer_sekzii_1_2(i + 1)
            razdelitel_bloka_entity(i) = razdelitel_bloka_entity(i + 1)
            entity(i) = entity(i + 1)
            nazvanie_sekt(i) = nazvanie_sekt(i + 1)
            koordin_x(i) = koordin_x(i + 1)
            koordin_z(i) = koordin_z(i + 1)
            koordin_y(i) = koordin_y(i + 1)
            napravlen_x(i) = napravlen_x(i + 1)
            napravlen_z(i) = napravlen_z(i + 1)
            napravlen_y(i) = napravlen_y(i + 1)
            razdelitel_bloka_1_2(i) = razdelitel_bloka_1_2(i + 1)
            razdelitel_bloka_1_3(i) = razdelitel_bloka_1_3(i + 1)
            razmer_sekcii_0(i) = razmer_sekcii_0(i + 1)
            level_id(i) = level_id(i + 1)
            smesh_do_sekt_01(i) = smesh_do_sekt_01(i + 1)
            neizv_znach_1(i) = neizv_znach_1(i + 1)
            pered_scriptom(i) = pered_scriptom(i + 1)
            script(i) = script(i + 1)
            class_object(i) = class_object(i + 1)
            razdelitel_bloka_1_5(i) = razdelitel_bloka_1_5(i + 1)
            put_object(i) = put_object(i + 1)
            put_byte_end(i) = put_byte_end(i + 1)
            neizv_sect(i) = neizv_sect(i + 1)
            nomer_sekt_01(i) = nomer_sekt_01(i + 1)
            razmer_sekt_01(i) = razmer_sekt_01(i + 1)
            razmer_sekt_01_int16(i) = razmer_sekt_01_int16(i + 1)
            telo_sekt_01(i) = telo_sekt_01(i + 1)
            telo_sekt_01_01(i) = telo_sekt_01_01(i + 1)
            telo_sekt_01_02(i) = telo_sekt_01_02(i + 1)
        Next
        ' This reverses what add_object added: the block's size plus 8 bytes.
        dlina_razdela(1) = dlina_razdela(1) - razmer_byte - 8
        razmer_bloka_spawn = razmer_bloka_spawn - razmer_byte - 8
        ' Each upper bound shrinks to the new count, which keeps one spare slot as add_object
        ' leaves it.
        ReDim Preserve razmer_bloka(kol_blokow_spawn)
        ReDim Preserve razdelitel_bloka_1(kol_blokow_spawn)
        ReDim Preserve razdelitel_bloka_2(kol_blokow_spawn)
        ReDim Preserve razmer_bloka_2(kol_blokow_spawn)
        ReDim Preserve razdelitel_bloka_3(kol_blokow_spawn)
        ReDim Preserve razmer_sekzii_1(kol_blokow_spawn)
        ReDim Preserve razmer_sekzii_1_2(kol_blokow_spawn)
        ReDim Preserve razdelitel_bloka_entity(kol_blokow_spawn)
        ReDim Preserve entity(kol_blokow_spawn)
        ReDim Preserve nazvanie_sekt(kol_blokow_spawn)
        ReDim Preserve koordin_x(kol_blokow_spawn)
        ReDim Preserve koordin_z(kol_blokow_spawn)
        ReDim Preserve koordin_y(kol_blokow_spawn)
        ReDim Preserve napravlen_x(kol_blokow_spawn)
        ReDim Preserve napravlen_z(kol_blokow_spawn)
        ReDim Preserve napravlen_y(kol_blokow_spawn)
        ReDim Preserve razdelitel_bloka_1_2(kol_blokow_spawn)
        ReDim Preserve razdelitel_bloka_1_3(kol_blokow_spawn)
        ReDim Preserve razmer_sekcii_0(kol_blokow_spawn)
        ReDim Preserve level_id(kol_blokow_spawn)
        ReDim Preserve smesh_do_sekt_01(kol_blokow_spawn)
        ReDim Preserve neizv_znach_1(kol_blokow_spawn)
        ReDim Preserve pered_scriptom(kol_blokow_spawn)
        ReDim Preserve script(kol_blokow_spawn)
        ReDim Preserve class_object(kol_blokow_spawn)
        ReDim Preserve razdelitel_bloka_1_5(kol_blokow_spawn)
        ReDim Preserve put_object(kol_blokow_spawn)
        ReDim Preserve neizv_sect(kol_blokow_spawn)
        ReDim Preserve nomer_sekt_01(kol_blokow_spawn)
        ReDim Preserve razmer_sekt_01(kol_blokow_spawn)
        ReDim Preserve razmer_sekt_01_int16(kol_blokow_spawn)
        ReDim Preserve telo_sekt_01(kol_blokow_spawn)
        ReDim Preserve telo_sekt_01_01(kol_blokow_spawn)
        ReDim Preserve telo_sekt_01_02(kol_blokow_spawn)
        ReDim Preserve put_byte_end(kol_blokow_spawn)
        ReDim Preserve nomer_bloka(kol_blokow_spawn)
        ReDim Preserve nomer_bloka_int16(kol_blokow_spawn)
        ' Both statements after Then are conditional. When the last block was deleted, the
        ' selection and r1 step back one place; otherwise the block that moved into slot j is
        ' selected.
        If j = kol_blokow_spawn Then j = j - 1 : r1 = r1 - 1
        op = j
        ' Deleting the only block leaves j at -1, and then nothing is selected.
        If j >= 0 Then ListBox1.SetSelected(j, True)

    End Sub
    ''' <summary>
    ''' Replaces the selected block with the selected template while keeping its position, its block
    ''' number and the block count. It needs a selection in both lists.
    ''' </summary>
    Private Sub Button3_Click(sender As System.Object, e As System.EventArgs) Handles Button3.Click
        If ListBoxAdd.SelectedIndex = -1 Or ListBox1.SelectedIndex = -1 Then Exit Sub
        j = ListBox1.SelectedIndex
        Dim i As Integer
        For i = 0 To kol_blokow_base
            If nazv_base(i) = ListBoxAdd.Text Then Exit For
        Next
        ' Only the size difference changes the totals, because no block is added or removed, so no
        ' extra 8 bytes are involved. For example, if the old size is 120 and the template is 100,
        ' the difference is 20 and both totals drop by 20. A larger template gives a negative
        ' difference, and the totals grow.
        Dim razmer_byte As Integer = razmer_bloka(j) - razmer_bloka_base(i)
        razmer_bloka(j) = razmer_bloka_base(i)
        razdelitel_bloka_1(j) = razdelitel_bloka_1_base(i)
        razdelitel_bloka_2(j) = razdelitel_bloka_2_base(i)
        razmer_bloka_2(j) = razmer_bloka_2_base(i)
        razdelitel_bloka_3(j) = razdelitel_bloka_3_base(i)
        razmer_sekzii_1(j) = razmer_sekzii_1_base(i)
        razmer_sekzii_1_2(j) = razmer_sekzii_1_2_base(i)
        razdelitel_bloka_entity(j) = razdelitel_bloka_entity_base(i)
        entity(j) = entity_base(i)
        nazvanie_sekt(j) = nazvanie_sekt_base(i)
        razdelitel_koordinat = razdelitel_koordinat_base
        koordin_x(j) = koordin_x_base(i)
        koordin_z(j) = koordin_z_base(i)
        koordin_y(j) = koordin_y_base(i)
        napravlen_x(j) = napravlen_x_base(i)
        napravlen_z(j) = napravlen_z_base(i)
        napravlen_y(j) = napravlen_y_base(i)
        razdelitel_bloka_1_2(j) = razdelitel_bloka_1_2_base(i)
        razdelitel_bloka_1_3(j) = razdelitel_bloka_1_3_base(i)
        razmer_sekcii_0(j) = razmer_sekcii_0_base(i)
        level_id(j) = level_id_base(i)
        ' As in add_object, level_id(j) must be assigned before the conversion runs.
        Call convert_level_id(j)
        smesh_do_sekt_01(j) = smesh_do_sekt_01_base(i)
        neizv_znach_1(j) = neizv_znach_1_base(i)
        pered_scriptom(j) = pered_scriptom_base(i)
        script(j) = script_base(i)
        class_object(j) = class_object_base(i)
        razdelitel_bloka_1_5(j) = razdelitel_bloka_1_5_base(i)
        put_object(j) = put_object_base(i)
        put_byte_end(j) = put_byte_end_base(i)
        neizv_sect(j) = neizv_sect_base(i)
        nomer_sekt_01(j) = nomer_sekt_01_base(i)
        razmer_sekt_01(j) = razmer_sekt_01_base(i)
        razmer_sekt_01_int16(j) = razmer_sekt_01_int16_base(i)
        telo_sekt_01(j) = telo_sekt_01_base(i)
        telo_sekt_01_01(j) = telo_sekt_01_01_base(i)
        telo_sekt_01_02(j) = telo_sekt_01_02_base(i)

        dlina_razdela(1) = dlina_razdela(1) - razmer_byte
        razmer_bloka_spawn = razmer_bloka_spawn - razmer_byte
        If CheckBox1.Checked = True Then add_koord(ListBox1.SelectedIndex)
        op = j
        ' The list item is removed and reinserted at the same index so the displayed text matches
        ' the new entity or section name.
        ListBox1.Items.RemoveAt(j)
        If RadioButtonEntity.Checked = True Then ListBox1.Items.Insert(j, entity(j)) Else ListBox1.Items.Insert(j, nazvanie_sekt(j))
        ListBox1.SetSelected(j, True)
        r1 = j
    End Sub
    Private Sub Button4_Click(sender As System.Object, e As System.EventArgs) Handles Button4.Click
        ' read_form only runs once spawn_open is nonzero.
        If spawn_open = 0 Then Exit Sub
        Call read_form()
    End Sub

    ''' <summary>
    ''' Loads the saved settings into Dialog1 and shows it. If the ini file is missing, the dialog
    ''' keeps whatever values it already has.
    ''' </summary>
    Private Sub НастройкиToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles НастройкиToolStripMenuItem1.Click
        Dim myFile As New System.IO.FileInfo(put_xrSpawner & "\xrSpawner.ini")
        If myFile.Exists Then
            Using reader As StreamReader = New StreamReader(put_xrSpawner & "\xrSpawner.ini")

            If System.IO.Path.GetFullPath(put_xrSpawner & "\xrSpawner.ini") <> "" Then
                ' The file is read by line position: the first line holds the quick-save path and
                ' the second holds the F6 flag.
                put_quick_sav = reader.ReadLine()
                ' CBool converts the second line's text, such as True or False, and throws if the
                ' text is not a boolean.
                quick_check = CBool(reader.ReadLine)
            End If
            reader.Close()
            End Using
            Dialog1.TextBoxPut_quick_sav.Clear()
            Dialog1.TextBoxPut_quick_sav.AppendText(put_quick_sav)
            ' The checkbox follows the flag that was just read.
            If quick_check = True Then Dialog1.CheckBoxF6.Checked = True Else Dialog1.CheckBoxF6.Checked = False
        End If
        Dialog1.Show()
    End Sub
End Class
