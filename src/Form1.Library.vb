' Keeps a library of spawn objects in spawn.base under put_xrSpawner. add_to_Base_Click copies the
' record selected in ListBox1 from the working arrays into the parallel *_base arrays, save_base
' writes every record, and open_base rebuilds the arrays and the group list from that file. A
' record lives at the same index in every *_base array, and kol_blokow_base is its count, so a new
' field must be added to the ReDim lists, the copy, the writer and the reader together, in one
' byte order. output_base shows in ListBoxAdd the names of the group chosen in ComboBoxAddGroup.
' Option Compare Text makes every string = and <> here case-insensitive.
Option Compare Text

Imports System.IO

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Adds the object chosen in ListBox1 to the library under a name and group taken from Form2,
    ''' then saves the file and reloads it so the group list and ListBoxAdd show the new entry.
    ''' </summary>
    Private Sub add_to_Base_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles add_to_Base.Click
        If ListBox1.SelectedIndex = -1 Then Exit Sub

        ' Grows every library array so slot j, the old count, exists; the upper bound
        ' kol_blokow_base + 1 leaves one more spare element, which is harmless because only
        ' kol_blokow_base entries are ever saved or listed.
        ReDim Preserve nazv_gruppi_base(kol_blokow_base + 1), nazv_base(kol_blokow_base + 1), razmer_bloka_base(kol_blokow_base + 1), razdelitel_bloka_1_base(kol_blokow_base + 1), razdelitel_bloka_2_base(kol_blokow_base + 1), razmer_bloka_2_base(kol_blokow_base + 1), razdelitel_bloka_3_base(kol_blokow_base + 1), razmer_sekzii_1_base(kol_blokow_base + 1), razmer_sekzii_1_2_base(kol_blokow_base + 1), razdelitel_bloka_entity_base(kol_blokow_base + 1), entity_base(kol_blokow_base + 1), nazvanie_sekt_base(kol_blokow_base + 1), koordin_x_base(kol_blokow_base + 1), koordin_z_base(kol_blokow_base + 1), koordin_y_base(kol_blokow_base + 1), napravlen_x_base(kol_blokow_base + 1), napravlen_z_base(kol_blokow_base + 1), napravlen_y_base(kol_blokow_base + 1), razdelitel_bloka_1_2_base(kol_blokow_base + 1), razdelitel_bloka_1_3_base(kol_blokow_base + 1), razmer_sekcii_0_base(kol_blokow_base + 1), level_id_base(kol_blokow_base + 1), smesh_do_sekt_01_base(kol_blokow_base + 1), neizv_znach_1_base(kol_blokow_base + 1), pered_scriptom_base(kol_blokow_base + 1), script_base(kol_blokow_base + 1), class_object_base(kol_blokow_base + 1), razdelitel_bloka_1_5_base(kol_blokow_base + 1), put_object_base(kol_blokow_base + 1), neizv_sect_base(kol_blokow_base + 1), nomer_sekt_01_base(kol_blokow_base + 1), razmer_sekt_01_base(kol_blokow_base + 1), razmer_sekt_01_int16_base(kol_blokow_base + 1), telo_sekt_01_base(kol_blokow_base + 1), telo_sekt_01_01_base(kol_blokow_base + 1), telo_sekt_01_02_base(kol_blokow_base + 1), put_byte_end_base(kol_blokow_base + 1), nomer_bloka_base(kol_blokow_base + 1), nomer_bloka_int16_base(kol_blokow_base + 1)
        ' j is not a local here, and save_base uses the same j as its loop counter, so its value
        ' holds only until save_base runs.
        j = kol_blokow_base
        kol_blokow_base = kol_blokow_base + 1
        Dim ii As Integer
        Dim i As Integer
        ' An object is selected in ListBox1 (checked at the top), so ii indexes the copies below.
        ii = ListBox1.SelectedIndex
        ' Form2's group list is refilled each time from the existing entries 0 to j - 1, so the
        ' empty new slot is never offered.
        Form2.ComboBoxAddGroup.Items.Clear()

        For i = 0 To kol_blokow_base - 2
            ' FindStringExact matches the whole name without regard to case, so each group is
            ' offered once.
            If Form2.ComboBoxAddGroup.FindStringExact(nazv_gruppi_base(i)) = -1 Then
                Form2.ComboBoxAddGroup.Items.Add(nazv_gruppi_base(i))
            End If
        Next
        Form2.ShowDialog()
        ' An empty name from the dialog counts as a cancel; restoring the count hides the new slot
        ' even though the arrays stay grown.
        If nazv_form2 = "" Then kol_blokow_base = j : Exit Sub
        ' Under Option Compare Text, a name that differs from a stored one only in letter case
        ' counts as a duplicate.
        For i = 0 To kol_blokow_base

            If nazv_base(i) = nazv_form2 Then
                MessageBox.Show("Объект с таким именем уже добавлен в базу - введите другое имя")
                Form2.ShowDialog()
                If nazv_form2 = "" Then kol_blokow_base = j : Exit Sub
                ' The new name is checked again from the first entry.
                i = -1
            End If

        Next


        ' Only the group and the name come from Form2; every other field is copied from the
        ' working arrays at ii, so the stored record keeps the values the selected object was
        ' loaded with.
        nazv_gruppi_base(j) = group_form2
        nazv_base(j) = nazv_form2

        nomer_bloka_base(j) = nomer_bloka(ii)
        razmer_bloka_base(j) = razmer_bloka(ii)
        razdelitel_bloka_1_base(j) = razdelitel_bloka_1(ii)
        nomer_bloka_int16_base(j) = nomer_bloka_int16(ii)
        razdelitel_bloka_2_base(j) = razdelitel_bloka_2(ii)
        razmer_bloka_2_base(j) = razmer_bloka_2(ii)
        razdelitel_bloka_3_base(j) = razdelitel_bloka_3(ii)
        razmer_sekzii_1_base(j) = razmer_sekzii_1(ii)
        razmer_sekzii_1_2_base(j) = razmer_sekzii_1_2(ii)
        razdelitel_bloka_entity_base(j) = razdelitel_bloka_entity(ii)
        entity_base(j) = entity(ii)
        nazvanie_sekt_base(j) = nazvanie_sekt(ii)
        ' razdelitel_koordinat_base is one value, not one per record, so adding an object sets it
        ' for every record that save_base writes.
        razdelitel_koordinat_base = razdelitel_koordinat
        koordin_x_base(j) = koordin_x(ii)
        koordin_z_base(j) = koordin_z(ii)
        koordin_y_base(j) = koordin_y(ii)
        napravlen_x_base(j) = napravlen_x(ii)
        napravlen_z_base(j) = napravlen_z(ii)
        napravlen_y_base(j) = napravlen_y(ii)
        razdelitel_bloka_1_2_base(j) = razdelitel_bloka_1_2(ii)
        razdelitel_bloka_1_3_base(j) = razdelitel_bloka_1_3(ii)
        razmer_sekcii_0_base(j) = razmer_sekcii_0(ii)
        level_id_base(j) = level_id(ii)
        smesh_do_sekt_01_base(j) = smesh_do_sekt_01(ii)
        neizv_znach_1_base(j) = neizv_znach_1(ii)
        pered_scriptom_base(j) = pered_scriptom(ii)
        script_base(j) = script(ii)
        class_object_base(j) = class_object(ii)
        razdelitel_bloka_1_5_base(j) = razdelitel_bloka_1_5(ii)
        put_object_base(j) = put_object(ii)
        put_byte_end_base(j) = put_byte_end(ii)
        neizv_sect_base(j) = neizv_sect(ii)
        nomer_sekt_01_base(j) = nomer_sekt_01(ii)
        razmer_sekt_01_base(j) = razmer_sekt_01(ii)
        razmer_sekt_01_int16_base(j) = razmer_sekt_01_int16(ii)
        telo_sekt_01_base(j) = telo_sekt_01(ii)
        telo_sekt_01_01_base(j) = telo_sekt_01_01(ii)
        telo_sekt_01_02_base(j) = telo_sekt_01_02(ii)

        ' The order matters: the file is written, both lists are cleared, then open_base reads the
        ' file back, rebuilding all arrays without the spare slot and appending each group to the
        ' now empty ComboBoxAddGroup.
        save_base()
        ListBoxAdd.Items.Clear() : ComboBoxAddGroup.Items.Clear()
        open_base() ' обновление в комбобокс новых групп

    End Sub
    ''' <summary>
    ''' Rewrites the whole library on each call; FileMode.Create truncates any previous file. The
    ''' file has no field tags, so the write order below must stay exactly the read order in
    ''' open_base.
    ''' </summary>
    Public Sub save_base()
        Using ObjectWriter As New System.IO.BinaryWriter(File.Open(put_xrSpawner + "\spawn.base", System.IO.FileMode.Create))
        Dim block_name As Byte()



        ' The record count comes first; open_base reads it as an Int32 and sizes all arrays from
        ' it.
        ObjectWriter.Write(kol_blokow_base) '<----------------количество блоков

        For j = 0 To kol_blokow_base - 1

            'сохранение имени группы
            ' Encoding.ASCII turns characters outside ASCII into '?', so names do not survive
            ' non-ASCII text. Each string is followed by a terminator byte, which open_base reads
            ' up to.
            block_name = System.Text.Encoding.ASCII.GetBytes(nazv_gruppi_base(j))
            ObjectWriter.Write(block_name)

            ' After a load, razdelitel_00_base holds the 0 byte that ended the entity string, so
            ' each string here is zero-terminated as open_base's byte loops expect.
            ObjectWriter.Write(razdelitel_00_base)

            'сохранение имени объекта
            block_name = System.Text.Encoding.ASCII.GetBytes(nazv_base(j))
            ObjectWriter.Write(block_name)

            ObjectWriter.Write(razdelitel_00_base)

            ObjectWriter.Write(nomer_bloka_base(j))   'сохраняем в базу
            ObjectWriter.Write(razmer_bloka_base(j))
            ObjectWriter.Write(razdelitel_bloka_1_base(j))

            ObjectWriter.Write(nomer_bloka_int16_base(j))
            ObjectWriter.Write(razdelitel_bloka_2_base(j))
            ObjectWriter.Write(razmer_bloka_2_base(j))
            ObjectWriter.Write(razdelitel_bloka_3_base(j))
            ObjectWriter.Write(razmer_sekzii_1_base(j))
            ObjectWriter.Write(razmer_sekzii_1_2_base(j))
            ObjectWriter.Write(razdelitel_bloka_entity_base(j))


            block_name = System.Text.Encoding.ASCII.GetBytes(entity_base(j))
            ObjectWriter.Write(block_name)
            ObjectWriter.Write(razdelitel_00_base)


            block_name = System.Text.Encoding.ASCII.GetBytes(nazvanie_sekt_base(j))
            ObjectWriter.Write(block_name)
            ObjectWriter.Write(razdelitel_00_base)

            ObjectWriter.Write(razdelitel_koordinat_base)
            ObjectWriter.Write(koordin_x_base(j))
            ObjectWriter.Write(koordin_z_base(j))
            ObjectWriter.Write(koordin_y_base(j))
            ObjectWriter.Write(napravlen_x_base(j))
            ObjectWriter.Write(napravlen_z_base(j))
            ObjectWriter.Write(napravlen_y_base(j))
            ObjectWriter.Write(razdelitel_bloka_1_2_base(j))
            ObjectWriter.Write(razdelitel_bloka_1_3_base(j))
            ' nomer_versii is one shared value, so every record gets the same number, the one
            ' open_base read last.
            ObjectWriter.Write(nomer_versii)

            ' The block number is written a second time here, matching the two reads in open_base;
            ' both copies hold the value kept from the second read.
            ObjectWriter.Write(nomer_bloka_int16_base(j))
            ObjectWriter.Write(razmer_sekcii_0_base(j))
            ObjectWriter.Write(level_id_base(j))

            ' neizv_znach_1 has a variable length that open_base finds by scanning; it is written
            ' back as raw bytes with no length prefix.
            Dim neizv_znach_1_po_bait As Byte() = neizv_znach_1_base(j)
            ObjectWriter.Write(neizv_znach_1_po_bait)


            ObjectWriter.Write(pered_scriptom_base(j))
            block_name = System.Text.Encoding.ASCII.GetBytes(script_base(j))
            If script_base(j) <> "" Then ObjectWriter.Write(block_name)
            ObjectWriter.Write(razdelitel_00_base)


            ObjectWriter.Write(class_object_base(j))
            ObjectWriter.Write(razdelitel_bloka_1_5_base(j))


            ' The path has no terminator of its own; the byte after it is the 0 or 1 kept in
            ' put_byte_end_base, and open_base ends the path at either value. Any other value
            ' writes neither byte.
            block_name = System.Text.Encoding.ASCII.GetBytes(put_object_base(j))
            ObjectWriter.Write(block_name)

            If put_byte_end_base(j) = 0 Then ObjectWriter.Write(razdelitel_00)
            If put_byte_end_base(j) = 1 Then ObjectWriter.Write(razdelitel_01)

            ' neizv_sect is written without its length, because open_base works it out again from
            ' razmer_sekzii_1_2.
            Dim neizv_sect_po_bait As Byte() = neizv_sect_base(j)
            ObjectWriter.Write(neizv_sect_po_bait)


            ObjectWriter.Write(nomer_sekt_01_base(j))
            ObjectWriter.Write(razmer_sekt_01_base(j))
            ObjectWriter.Write(razmer_sekt_01_int16_base(j))

            ' The Int16 size chooses the layout: up to 13 bytes the body is one block, and larger
            ' bodies are split so the object's coordinates, and from size 42 on its direction, are
            ' written in the middle.
            If razmer_sekt_01_int16_base(j) <= 13 Then '12 or 13 - рашир работа с секциями

                Dim telo_sekt_01_po_bait As Byte() = telo_sekt_01_base(j)
                ObjectWriter.Write(telo_sekt_01_po_bait)

            Else '<--------------------------вкл только для объектов типа хаш и грбиулка
                Dim telo_sekt_01_01_po_bait As Byte() = telo_sekt_01_01_base(j)
                ObjectWriter.Write(telo_sekt_01_01_po_bait)
                ObjectWriter.Write(koordin_x_base(j))
                ObjectWriter.Write(koordin_z_base(j))
                ObjectWriter.Write(koordin_y_base(j))
                If razmer_sekt_01_int16_base(j) >= 42 Then
                    ObjectWriter.Write(napravlen_x_base(j))
                    ObjectWriter.Write(napravlen_z_base(j))
                    ObjectWriter.Write(napravlen_y_base(j))
                End If

                Dim telo_sekt_01_02_po_bait As Byte() = telo_sekt_01_02_base(j)
                ObjectWriter.Write(telo_sekt_01_02_po_bait)

            End If

        Next j
        ObjectWriter.Close()
        End Using

    End Sub

    ''' <summary>
    ''' Rebuilds every library array from spawn.base and appends each new group to ComboBoxAddGroup;
    ''' with no file it returns and leaves the arrays and count as they were.
    ''' </summary>
    Public Sub open_base()
        If Not File.Exists(put_xrSpawner + "\spawn.base") Then Exit Sub

        Using binreader_base As New System.IO.BinaryReader(File.Open(put_xrSpawner + "\spawn.base", System.IO.FileMode.OpenOrCreate))

        Dim razdelitel_entity(0) As Byte
        Dim razdelitel_script(0) As Byte
        Dim vremen_list(0) As Byte
        Dim block_name1(0), block_name_object(0) As Byte
        ' ReDim without Preserve drops the old contents; the upper bound equals the count, so one
        ' element is spare.
        kol_blokow_base = binreader_base.ReadInt32()
        ReDim nazv_gruppi_base(kol_blokow_base), nazv_base(kol_blokow_base), razmer_bloka_base(kol_blokow_base), razdelitel_bloka_1_base(kol_blokow_base), razdelitel_bloka_2_base(kol_blokow_base), razmer_bloka_2_base(kol_blokow_base), razdelitel_bloka_3_base(kol_blokow_base), razmer_sekzii_1_base(kol_blokow_base), razmer_sekzii_1_2_base(kol_blokow_base), razdelitel_bloka_entity_base(kol_blokow_base), entity_base(kol_blokow_base), nazvanie_sekt_base(kol_blokow_base), koordin_x_base(kol_blokow_base), koordin_z_base(kol_blokow_base), koordin_y_base(kol_blokow_base), napravlen_x_base(kol_blokow_base), napravlen_z_base(kol_blokow_base), napravlen_y_base(kol_blokow_base), razdelitel_bloka_1_2_base(kol_blokow_base), razdelitel_bloka_1_3_base(kol_blokow_base), razmer_sekcii_0_base(kol_blokow_base), level_id_base(kol_blokow_base), smesh_do_sekt_01_base(kol_blokow_base), neizv_znach_1_base(kol_blokow_base), pered_scriptom_base(kol_blokow_base), script_base(kol_blokow_base), class_object_base(kol_blokow_base), razdelitel_bloka_1_5_base(kol_blokow_base), put_object_base(kol_blokow_base), neizv_sect_base(kol_blokow_base), nomer_sekt_01_base(kol_blokow_base), razmer_sekt_01_base(kol_blokow_base), razmer_sekt_01_int16_base(kol_blokow_base), telo_sekt_01_base(kol_blokow_base), telo_sekt_01_01_base(kol_blokow_base), telo_sekt_01_02_base(kol_blokow_base), put_byte_end_base(kol_blokow_base), nomer_bloka_base(kol_blokow_base), nomer_bloka_int16_base(kol_blokow_base)
        For i = 0 To kol_blokow_base - 1

            nazv_gruppi_base(i) = ""
            ' Strings are read one byte at a time up to a 0 byte; if the stream ends first,
            ' ReadBytes returns an empty array and the (0) index throws.
            Do
                block_name1 = binreader_base.ReadBytes(1)
                If block_name1(0) = 0 Then Exit Do

                nazv_gruppi_base(i) += New String(System.Text.Encoding.ASCII.GetChars(block_name1))
            Loop Until block_name1(0) = 0
            If ComboBoxAddGroup.FindStringExact(nazv_gruppi_base(i)) = -1 Then
                ComboBoxAddGroup.Items.Add(nazv_gruppi_base(i))
            End If
            nazv_base(i) = ""
            Do
                block_name_object = binreader_base.ReadBytes(1)
                If block_name_object(0) = 0 Then Exit Do

                nazv_base(i) += New String(System.Text.Encoding.ASCII.GetChars(block_name_object))
            Loop Until block_name_object(0) = 0

            nomer_bloka_base(i) = binreader_base.ReadInt32()
            razmer_bloka_base(i) = binreader_base.ReadInt32()
            razdelitel_bloka_1_base(i) = binreader_base.ReadInt64()
            nomer_bloka_int16_base(i) = binreader_base.ReadInt16()
            razdelitel_bloka_2_base(i) = binreader_base.ReadInt32()
            razmer_bloka_2_base(i) = binreader_base.ReadInt32()
            razdelitel_bloka_3_base(i) = binreader_base.ReadInt32()
            razmer_sekzii_1_base(i) = binreader_base.ReadInt32()
            razmer_sekzii_1_2_base(i) = binreader_base.ReadInt16()
            razdelitel_bloka_entity_base(i) = binreader_base.ReadInt16()
            ' n0 is the offset of the entity string, two bytes after the Int16
            ' razdelitel_bloka_entity; razmer_sekzii_1_2 is measured from that Int16, which is why
            ' the gap worked out later subtracts 2.
            n0 = CInt(binreader_base.BaseStream.Position)

            entity_base(i) = ""
            Do
                razdelitel_entity = binreader_base.ReadBytes(1)
                If razdelitel_entity(0) = 0 Then Exit Do

                entity_base(i) += New String(System.Text.Encoding.ASCII.GetChars(razdelitel_entity))
            Loop Until razdelitel_entity(0) = 0


            ' The loop above can only end on a 0 byte, so this stores 0, the terminator save_base
            ' writes after its strings.
            razdelitel_00_base = razdelitel_entity(0)


            nazvanie_sekt_base(i) = ""
            Do
                razdelitel_entity = binreader_base.ReadBytes(1)
                If razdelitel_entity(0) = 0 Then Exit Do

                nazvanie_sekt_base(i) += New String(System.Text.Encoding.ASCII.GetChars(razdelitel_entity))
            Loop Until razdelitel_entity(0) = 0

            razdelitel_koordinat_base = binreader_base.ReadInt16()
            koordin_x_base(i) = binreader_base.ReadSingle()
            koordin_z_base(i) = binreader_base.ReadSingle()
            koordin_y_base(i) = binreader_base.ReadSingle()

            napravlen_x_base(i) = binreader_base.ReadSingle()
            napravlen_z_base(i) = binreader_base.ReadSingle()
            napravlen_y_base(i) = binreader_base.ReadSingle()

            razdelitel_bloka_1_2_base(i) = binreader_base.ReadInt64()
            razdelitel_bloka_1_3_base(i) = binreader_base.ReadInt32()
            nomer_versii = binreader_base.ReadInt32()

            ' This second copy overwrites the block number read earlier, and save_base writes it
            ' in both places.
            nomer_bloka_int16_base(i) = binreader_base.ReadInt16()
            razmer_sekcii_0_base(i) = binreader_base.ReadInt16()
            level_id_base(i) = binreader_base.ReadInt16()

            ' The next field's length is not stored, so it is found by peeking: the Int16 four
            ' bytes past n chooses a fixed 12-byte block (1) or a scan (0).
            n = CInt(binreader_base.BaseStream.Position)
            binreader_base.BaseStream.Seek(n + 4, SeekOrigin.Begin)
            sk0 = binreader_base.ReadInt16()
            ' With 1 the stream ends at n + 12, right after the block. With neither 0 nor 1, no
            ' branch runs, neizv_znach_1_base(i) is left unset, and reading goes on at n + 6.
            If sk0 = 1 Then
                binreader_base.BaseStream.Seek(n, SeekOrigin.Begin)
                neizv_znach_1_base(i) = binreader_base.ReadBytes(12)
            End If


            If sk0 = 0 Then

                ' Steps one byte at a time from n + 6 reading an Int32; when it lies in -4096..-1,
                ' the Int16 after it becomes sk3. sk3 starts at 1 and keeps its last value between
                ' hits, so the scan ends only just after a hit whose Int16 is outside the listed
                ' values.
                sk2 = 0
                sk3 = 1
                Do
                    binreader_base.BaseStream.Seek(n + 6 + sk2, SeekOrigin.Begin) : sk1 = binreader_base.ReadInt32()
                    If sk1 >= -4096 And sk1 <= -1 Then
                        sk3 = binreader_base.ReadInt16()
                    End If
                    sk2 = sk2 + 1

                Loop Until (sk3 <> 1 And sk3 <> 511 And sk3 <> -1 And sk3 <> 23551 And sk3 <> 15359 And sk3 <> 3583)
                ' n1 is counted from n + 6 but the block is read from n. Example: a hit at the
                ' first offset leaves the stream at n + 12, so n1 = 6, the 6 bytes from n are
                ' kept, and reading resumes at n + 6.
                n1 = CInt(binreader_base.BaseStream.Position - (n + 6)) 'разовая финта - для неизвестных символов
                binreader_base.BaseStream.Seek(n, SeekOrigin.Begin)
                neizv_znach_1_base(i) = binreader_base.ReadBytes(n1)

            End If

            pered_scriptom_base(i) = binreader_base.ReadInt32()
            script_base(i) = ""
            Do
                razdelitel_script = binreader_base.ReadBytes(1)
                If razdelitel_script(0) = 0 Then Exit Do
                script_base(i) += New String(System.Text.Encoding.ASCII.GetChars(razdelitel_script))
            Loop Until razdelitel_script(0) = 0

            class_object_base(i) = binreader_base.ReadInt32()

            razdelitel_bloka_1_5_base(i) = binreader_base.ReadInt32()

            put_object_base(i) = ""
            Do
                vremen_list = binreader_base.ReadBytes(1)
                ' The path ends on a 0 or a 1 byte; the one found is kept in put_byte_end_base so
                ' save_base writes the same byte back.
                If vremen_list(0) = 0 OrElse vremen_list(0) = 1 Then Exit Do
                put_object_base(i) += New String(System.Text.Encoding.ASCII.GetChars(vremen_list))
            Loop Until vremen_list(0) = 0

            put_byte_end_base(i) = vremen_list(0)
            razdelitel_01 = 1
            ' Counts the bytes from here to the end of the section measured by razmer_sekzii_1_2.
            ' Example: n0 = 100, razmer_sekzii_1_2 = 80 and position 150 give 100 + 80 - 2 - 150 =
            ' 28 bytes, so nomer_sekt_01 starts at 178.
            smesh_do_sekt_01_base(i) = CShort(n0 + razmer_sekzii_1_2_base(i) - 2 - binreader_base.BaseStream.Position)

            neizv_sect_base(i) = binreader_base.ReadBytes(smesh_do_sekt_01_base(i))

            nomer_sekt_01_base(i) = binreader_base.ReadInt32()
            razmer_sekt_01_base(i) = binreader_base.ReadInt32()
            razmer_sekt_01_int16_base(i) = binreader_base.ReadInt16()

            Dim skol As Integer
            Dim ecnen As Integer
            skol = 0
            ' Bodies of 13 bytes or less are kept whole. Larger ones are cut around their
            ' coordinates: skol bytes, then 12 bytes of x, z, y that are read and dropped, since
            ' save_base writes the record's coordinates there, then from size 42 on 12 more bytes
            ' of direction that replace the values read earlier.
            If razmer_sekt_01_int16_base(i) <= 13 Then 'это тест для объекта построенного 11.10.2007  '12 or 13
                telo_sekt_01_base(i) = binreader_base.ReadBytes(razmer_sekt_01_int16_base(i))

            Else
                skol = 11
                ecnen = 12 '12 для объекта с 0 в первом int16  '14 для объекта с 5 в первом int16
                If razmer_sekt_01_int16_base(i) = 25 Or razmer_sekt_01_int16_base(i) = 27 Then
                    skol = 3
                    ecnen = 12
                End If
                telo_sekt_01_01_base(i) = binreader_base.ReadBytes(skol)
                binreader_base.ReadInt32()
                binreader_base.ReadInt32()
                binreader_base.ReadInt32()
                If razmer_sekt_01_int16_base(i) >= 42 Then
                    ecnen = 24
                    napravlen_x_base(i) = binreader_base.ReadSingle()
                    napravlen_z_base(i) = binreader_base.ReadSingle()
                    napravlen_y_base(i) = binreader_base.ReadSingle()
                End If
                ' The rest after the split. Example: size 25 gives skol 3 and 25 - 3 - 12 = 10
                ' bytes; size 30 gives 30 - 11 - 12 = 7; size 42 gives 42 - 11 - 24 = 7.
                telo_sekt_01_02_base(i) = binreader_base.ReadBytes(razmer_sekt_01_int16_base(i) - skol - ecnen)
            End If

        Next i
        binreader_base.Close()
        End Using
    End Sub

    ''' <summary>
    ''' Fills ListBoxAdd with the names whose group equals the text in ComboBoxAddGroup, compared
    ''' without regard to case under Option Compare Text.
    ''' </summary>
    Public Sub output_base()
        ListBoxAdd.Items.Clear()
        Dim k As Integer
        For k = 0 To kol_blokow_base - 2
            If ComboBoxAddGroup.FindStringExact(nazv_gruppi_base(k)) = -1 Then
                ComboBoxAddGroup.Items.Add(nazv_gruppi_base(k))
            End If
        Next k
        For i = 0 To kol_blokow_base - 1

            If ComboBoxAddGroup.Text = nazv_gruppi_base(i) Then
                ' FindString is a prefix search that gives the first matching index or -1, so a
                ' name is left out only when the first item in ComboBoxAddGroup starts with it.
                If ComboBoxAddGroup.FindString(nazv_base(i)) <> 0 Then ListBoxAdd.Items.Add(nazv_base(i))
            End If

        Next i
    End Sub

    ''' <summary>
    ''' Runs on each keystroke, so a partly typed group name lists nothing until it equals a whole
    ''' group.
    ''' </summary>
    Private Sub ComboBoxAddGroup_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxAddGroup.TextChanged
        ListBoxAdd.Items.Clear()
        output_base()
    End Sub

    ''' <summary>
    ''' Picking from the drop-down may also raise TextChanged, so the list can be rebuilt twice,
    ''' with the same result.
    ''' </summary>
    Private Sub ComboBoxAddGroup_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxAddGroup.SelectedIndexChanged
        ListBoxAdd.Items.Clear()
        output_base()
    End Sub
    ''' <summary>
    ''' The click goes straight to add_object, with no checks in this file.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        add_object()

    End Sub
End Class
