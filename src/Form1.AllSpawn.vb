Option Compare Text

Imports System.IO

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The opened all.spawn, which save_all_spawn writes back; the body of the objects' links
    ''' chunk (its header is razdelitel_razdela_spawn); each point's level vertex id.
    ''' </summary>
    Public put_all_spawn As String, telo_razdela_1_2() As Byte, level_vertex_ps(,) As Integer

    ''' <summary>
    ''' Shows the file dialog and reads the chosen file. A cancelled dialog leaves FileName empty,
    ''' and the caller stops there.
    ''' </summary>
    Sub open_all_spawn2()
        ' The first filter entry limits the dialog to *.spawn files, and the second shows every
        ' file.
        OpenFileDlgSpawn.Filter = "Файл (*.spawn)|*.spawn|Все файлы(*.*)|*.*"
        ' Clearing the name first means a cancelled dialog never leaves an earlier path behind for
        ' a caller that checks FileName.
        OpenFileDlgSpawn.FileName = ""
        If OpenFileDlgSpawn.ShowDialog() = DialogResult.OK Then Call read_all_spawn(OpenFileDlgSpawn.FileName) Else OpenFileDlgSpawn.FileName = ""
    End Sub

    ''' <summary>
    ''' Reads bytes up to the first zero byte, which is consumed and not returned, so the stream
    ''' ends up on the byte after the terminator. If no zero byte comes before the end of the
    ''' stream, ReadByte throws EndOfStreamException.
    ''' </summary>
    Private Function read_stringZ(ByVal binreader As BinaryReader) As String
        Dim bukvy As New List(Of Byte)
        Dim b As Byte = binreader.ReadByte()
        Do While b <> 0
            bukvy.Add(b)
            b = binreader.ReadByte()
        Loop
        ' ASCII decoding turns any byte above 127 into '?', so such names do not keep their bytes
        ' when save_all_spawn writes them again.
        Return System.Text.Encoding.ASCII.GetString(bukvy.ToArray())
    End Function

    ''' <summary>
    ''' Reads the four chunks of an all.spawn into the fields, each object field by field as
    ''' open_base reads a library record, then lists the objects and the patrol paths.
    ''' </summary>
    Public Sub read_all_spawn(ByVal put As String)
        ' put_all_spawn is set only after File.Open succeeds, so a failed open leaves the previous
        ' path for save_all_spawn.
        Dim binreader As New BinaryReader(File.Open(put, FileMode.Open, FileAccess.Read))
        Dim ob As Integer, t As Integer, p As Integer, w As Integer
        put_all_spawn = put

        ' Chunk 0 is read as an id, a length, nine Int32s, an object count and one more Int32.
        ' save_all_spawn writes the same thirteen values in the same order.
        nomer_razdela(0) = binreader.ReadInt32() : dlina_razdela(0) = binreader.ReadInt32()
        For t = 0 To 8
            telo_razdela_0(t) = binreader.ReadInt32()
        Next
        binreader.ReadInt32() ' количество объектов: save_all_spawn пишет сюда kol_blokow_spawn
        ' This value is kept in slot 9, so telo_razdela_0 holds every Int32 of the chunk except
        ' the count.
        telo_razdela_0(9) = binreader.ReadInt32()

        nomer_razdela(1) = binreader.ReadInt32() : dlina_razdela(1) = binreader.ReadInt32()
        telo_razdela_1(0) = binreader.ReadInt32() : telo_razdela_1(1) = binreader.ReadInt32()
        ' This count, and not the one skipped in chunk 0, sets both loop bounds and array sizes.
        ' save_all_spawn writes it into both places.
        kol_blokow_spawn = binreader.ReadInt32()
        telo_razdela_1(2) = binreader.ReadInt32() : razmer_bloka_spawn = binreader.ReadInt32()

        ' The upper bound equals the count: one spare slot, as add_object keeps it.
        ReDim razmer_bloka(kol_blokow_spawn), razdelitel_bloka_1(kol_blokow_spawn), razdelitel_bloka_2(kol_blokow_spawn), razmer_bloka_2(kol_blokow_spawn), razdelitel_bloka_3(kol_blokow_spawn), razmer_sekzii_1(kol_blokow_spawn), razmer_sekzii_1_2(kol_blokow_spawn), razdelitel_bloka_entity(kol_blokow_spawn), entity(kol_blokow_spawn), nazvanie_sekt(kol_blokow_spawn), koordin_x(kol_blokow_spawn), koordin_z(kol_blokow_spawn), koordin_y(kol_blokow_spawn), napravlen_x(kol_blokow_spawn), napravlen_z(kol_blokow_spawn), napravlen_y(kol_blokow_spawn), razdelitel_bloka_1_2(kol_blokow_spawn), razdelitel_bloka_1_3(kol_blokow_spawn), razmer_sekcii_0(kol_blokow_spawn), level_id(kol_blokow_spawn), smesh_do_sekt_01(kol_blokow_spawn), neizv_znach_1(kol_blokow_spawn), pered_scriptom(kol_blokow_spawn), script(kol_blokow_spawn), class_object(kol_blokow_spawn), razdelitel_bloka_1_5(kol_blokow_spawn), put_object(kol_blokow_spawn), neizv_sect(kol_blokow_spawn), nomer_sekt_01(kol_blokow_spawn), razmer_sekt_01(kol_blokow_spawn), razmer_sekt_01_int16(kol_blokow_spawn), telo_sekt_01(kol_blokow_spawn), telo_sekt_01_01(kol_blokow_spawn), telo_sekt_01_02(kol_blokow_spawn), put_byte_end(kol_blokow_spawn), nomer_bloka(kol_blokow_spawn), nomer_bloka_int16(kol_blokow_spawn)

        ' The reads below must stay in the same order and widths as the writes in save_all_spawn,
        ' or the file it writes will not read back.
        For ob = 0 To kol_blokow_spawn - 1
            nomer_bloka(ob) = binreader.ReadInt32()
            razmer_bloka(ob) = binreader.ReadInt32()
            razdelitel_bloka_1(ob) = binreader.ReadInt64()
            ' This value is overwritten by the second Int16 read into the same slot further down.
            ' save_all_spawn then writes that later value at both places.
            nomer_bloka_int16(ob) = binreader.ReadInt16()
            razdelitel_bloka_2(ob) = binreader.ReadInt32()
            razmer_bloka_2(ob) = binreader.ReadInt32()
            razdelitel_bloka_3(ob) = binreader.ReadInt32()
            razmer_sekzii_1(ob) = binreader.ReadInt32()
            razmer_sekzii_1_2(ob) = binreader.ReadInt16()
            razdelitel_bloka_entity(ob) = binreader.ReadInt16()
            ' nachalo marks the first byte of the entity string. It is the base from which the end
            ' of section 1 is computed after the visual path.
            Dim nachalo As Long = binreader.BaseStream.Position

            entity(ob) = read_stringZ(binreader)
            nazvanie_sekt(ob) = read_stringZ(binreader)

            ' razdelitel_koordinat and nomer_versii are single fields, so the last object's values
            ' remain, and save_all_spawn writes them into every block.
            razdelitel_koordinat = binreader.ReadInt16()
            koordin_x(ob) = binreader.ReadSingle()
            koordin_z(ob) = binreader.ReadSingle()
            koordin_y(ob) = binreader.ReadSingle()
            napravlen_x(ob) = binreader.ReadSingle()
            napravlen_z(ob) = binreader.ReadSingle()
            napravlen_y(ob) = binreader.ReadSingle()

            razdelitel_bloka_1_2(ob) = binreader.ReadInt64()
            razdelitel_bloka_1_3(ob) = binreader.ReadInt32()
            nomer_versii = binreader.ReadInt32()

            nomer_bloka_int16(ob) = binreader.ReadInt16()
            razmer_sekcii_0(ob) = binreader.ReadInt16()
            level_id(ob) = binreader.ReadInt16()

            ' The same choice of length as open_base: 12 bytes when direct control is 1, the scan
            ' when it is 0.
            Dim nz As Long = binreader.BaseStream.Position
            ' The Int16 at nz + 4 is only peeked at. Each branch seeks back to nz, so the stored
            ' bytes include that Int16.
            binreader.BaseStream.Seek(nz + 4, SeekOrigin.Begin)
            Dim upravl As Short = binreader.ReadInt16()
            If upravl = 1 Then
                ' In this branch the stream ends at nz + 12, where pered_scriptom is read.
                binreader.BaseStream.Seek(nz, SeekOrigin.Begin)
                neizv_znach_1(ob) = binreader.ReadBytes(12)
            End If
            If upravl = 0 Then
                Dim sdvig As Integer = 0, chislo As Integer, znak As Short = 1
                Do
                    ' The Int16 after the Int32 is read only when the Int32 lies in the range.
                    ' Otherwise znak keeps its earlier value, and since it starts at 1, the scan
                    ' moves on by one byte.
                    binreader.BaseStream.Seek(nz + 6 + sdvig, SeekOrigin.Begin) : chislo = binreader.ReadInt32()
                    If chislo >= -4096 And chislo <= -1 Then
                        znak = binreader.ReadInt16()
                    End If
                    sdvig = sdvig + 1
                Loop Until (znak <> 1 And znak <> 511 And znak <> -1 And znak <> 23551 And znak <> 15359 And znak <> 3583)
                ' When the match is at sdvig = 4, the Int16 read leaves the position at nz + 6 + 4
                ' + 6, so dlina = 10. Reading 10 bytes from nz then stops on the matching Int32,
                ' which becomes pered_scriptom. For an upravl other than 0 or 1, neither branch
                ' runs and reading goes on from nz + 6.
                Dim dlina As Integer = CInt(binreader.BaseStream.Position - (nz + 6))
                binreader.BaseStream.Seek(nz, SeekOrigin.Begin)
                neizv_znach_1(ob) = binreader.ReadBytes(dlina)
            End If

            pered_scriptom(ob) = binreader.ReadInt32()
            script(ob) = read_stringZ(binreader)
            class_object(ob) = binreader.ReadInt32()
            razdelitel_bloka_1_5(ob) = binreader.ReadInt32()

            ' The visual path ends with 0, or a restrictor has none and its next byte is 1.
            put_object(ob) = ""
            Dim bukva As Byte = binreader.ReadByte()
            ' Both ends stop the loop. Only the byte itself is kept, in put_byte_end, and not
            ' added to the string.
            Do Until bukva = 0 OrElse bukva = 1
                put_object(ob) += ChrW(bukva)
                bukva = binreader.ReadByte()
            Loop
            put_byte_end(ob) = bukva
            ' razdelitel_01 holds 1 so that save_all_spawn can write the 1 byte back for paths
            ' that ended with it.
            razdelitel_01 = 1

            ' This is the number of section bytes still unread after the path. razmer_sekzii_1_2
            ' counts from the Int16 just before nachalo, hence the minus 2. With nachalo 60, size
            ' 120 and position 150, it gives 28. CShort throws OverflowException if the result
            ' leaves the Int16 range.
            smesh_do_sekt_01(ob) = CShort(nachalo + razmer_sekzii_1_2(ob) - 2 - binreader.BaseStream.Position)
            neizv_sect(ob) = binreader.ReadBytes(smesh_do_sekt_01(ob))

            nomer_sekt_01(ob) = binreader.ReadInt32()
            razmer_sekt_01(ob) = binreader.ReadInt32()
            razmer_sekt_01_int16(ob) = binreader.ReadInt16()

            ' The update packet is split as open_base splits it.
            If razmer_sekt_01_int16(ob) <= 13 Then
                ' Short packets are kept whole and written back unchanged.
                telo_sekt_01(ob) = binreader.ReadBytes(razmer_sekt_01_int16(ob))
            Else
                Dim golova As Integer = 11, koord As Integer = 12
                ' Sizes 25 and 27 have a 3-byte head. Every other size over 13 has an 11-byte
                ' head.
                If razmer_sekt_01_int16(ob) = 25 Or razmer_sekt_01_int16(ob) = 27 Then golova = 3
                telo_sekt_01_01(ob) = binreader.ReadBytes(golova)
                ' The packet's own coordinates are dropped. save_all_spawn writes koordin_x,
                ' koordin_z and koordin_y in their place, so after a save the packet matches the
                ' header.
                binreader.ReadBytes(12)
                If razmer_sekt_01_int16(ob) >= 42 Then
                    koord = 24
                    ' These replace the direction read from the header. Both writes in
                    ' save_all_spawn then use the packet's values.
                    napravlen_x(ob) = binreader.ReadSingle()
                    napravlen_z(ob) = binreader.ReadSingle()
                    napravlen_y(ob) = binreader.ReadSingle()
                End If
                ' The tail is the rest: size 27 gives 27 - 3 - 12 = 12 bytes, and size 50 gives 50
                ' - 11 - 24 = 15.
                telo_sekt_01_02(ob) = binreader.ReadBytes(razmer_sekt_01_int16(ob) - golova - koord)
            End If
        Next

        ' The eight bytes are read as one little-endian Int64, so shifting right by 32 gives the
        ' second Int32 in the file, which is the body length. An id of 2 followed by a length of
        ' 40 reads as (40 << 32) + 2, and >> 32 gives 40.
        razdelitel_razdela_spawn = binreader.ReadInt64()
        telo_razdela_1_2 = binreader.ReadBytes(CInt(razdelitel_razdela_spawn >> 32))

        nomer_razdela(2) = binreader.ReadInt32() : dlina_razdela(2) = binreader.ReadInt32()
        ' Chunk 2 is not parsed. Its bytes are kept as read, and their length is the one in its
        ' header.
        razdel_2 = binreader.ReadBytes(dlina_razdela(2))

        nomer_razdela(3) = binreader.ReadInt32() : dlina_razdela(3) = binreader.ReadInt32()
        ' Chunk 3 holds the path count, framed by two section headers. The path blocks follow it.
        nomer_sekcii_razdela_game(0) = binreader.ReadInt32() : razmer_sekcii_razdela_game(0) = binreader.ReadInt32()
        kol_blokow_game = binreader.ReadInt32()
        nomer_sekcii_razdela_game(1) = binreader.ReadInt32() : razmer_sekcii_razdela_game(1) = binreader.ReadInt32()
        ReDim nomer_bloka_game(kol_blokow_game), razmer_bloka_game(kol_blokow_game), name_game(kol_blokow_game), kol_name_wp(kol_blokow_game), nomer_sekcii_01_bl_game(kol_blokow_game), razmer_sekcii_01_bl_game(kol_blokow_game), nomer_podsekc_bl_game(kol_blokow_game), razmer_podsekc_bl_game(kol_blokow_game), telo_sekcii_2_bl_game(kol_blokow_game)
        ' Each path has two section headers, kept at second index 0 and 1.
        ReDim nomer_sekcii_bl_game(kol_blokow_game, 1), razmer_sekcii_bl_game(kol_blokow_game, 1)
        ' The second dimension starts with a bound of 0 and is widened below as paths with more
        ' points are met.
        ReDim nomer_ps_ps_bl(kol_blokow_game, 0), razmer_ps_ps_bl(kol_blokow_game, 0), nomer_ps_ps_ps_bl(kol_blokow_game, 0), razmer_ps_ps_ps_bl(kol_blokow_game, 0), telo_ps_01(kol_blokow_game, 0), nomer_ps_01_ps(kol_blokow_game, 0), razmer_ps_01_ps(kol_blokow_game, 0), name_wp_name(kol_blokow_game, 0), koord_game_X(kol_blokow_game, 0), koord_game_Z(kol_blokow_game, 0), koord_game_Y(kol_blokow_game, 0), telo_ps_02(kol_blokow_game, 0), level_vertex_ps(kol_blokow_game, 0), id_ps(kol_blokow_game, 0)

        For p = 0 To kol_blokow_game - 1
            nomer_bloka_game(p) = binreader.ReadInt32() : razmer_bloka_game(p) = binreader.ReadInt32()
            nomer_sekcii_bl_game(p, 0) = binreader.ReadInt32() : razmer_sekcii_bl_game(p, 0) = binreader.ReadInt32()
            name_game(p) = read_stringZ(binreader)
            nomer_sekcii_bl_game(p, 1) = binreader.ReadInt32() : razmer_sekcii_bl_game(p, 1) = binreader.ReadInt32()
            ' konec is the end of the second section of this path. The bytes between the last
            ' point and konec are taken whole at the end.
            Dim konec As Long = binreader.BaseStream.Position + razmer_sekcii_bl_game(p, 1)
            nomer_sekcii_01_bl_game(p) = binreader.ReadInt32() : razmer_sekcii_01_bl_game(p) = binreader.ReadInt32()
            kol_name_wp(p) = binreader.ReadInt32()
            nomer_podsekc_bl_game(p) = binreader.ReadInt32() : razmer_podsekc_bl_game(p) = binreader.ReadInt32()
            ' ReDim Preserve can change only the last dimension, so the first bound is repeated
            ' unchanged. With point counts 3, 7 and 5, the bound becomes 3 and then 7, and stays
            ' 7.
            If kol_name_wp(p) > UBound(name_wp_name, 2) Then
                ReDim Preserve nomer_ps_ps_bl(kol_blokow_game, kol_name_wp(p)), razmer_ps_ps_bl(kol_blokow_game, kol_name_wp(p)), nomer_ps_ps_ps_bl(kol_blokow_game, kol_name_wp(p)), razmer_ps_ps_ps_bl(kol_blokow_game, kol_name_wp(p)), telo_ps_01(kol_blokow_game, kol_name_wp(p)), nomer_ps_01_ps(kol_blokow_game, kol_name_wp(p)), razmer_ps_01_ps(kol_blokow_game, kol_name_wp(p)), name_wp_name(kol_blokow_game, kol_name_wp(p)), koord_game_X(kol_blokow_game, kol_name_wp(p)), koord_game_Z(kol_blokow_game, kol_name_wp(p)), koord_game_Y(kol_blokow_game, kol_name_wp(p)), telo_ps_02(kol_blokow_game, kol_name_wp(p)), level_vertex_ps(kol_blokow_game, kol_name_wp(p)), id_ps(kol_blokow_game, kol_name_wp(p))
            End If
            For w = 0 To kol_name_wp(p) - 1
                ' The field order here is the one save_all_spawn writes for each point.
                nomer_ps_ps_bl(p, w) = binreader.ReadInt32() : razmer_ps_ps_bl(p, w) = binreader.ReadInt32()
                nomer_ps_ps_ps_bl(p, w) = binreader.ReadInt32() : razmer_ps_ps_ps_bl(p, w) = binreader.ReadInt32()
                telo_ps_01(p, w) = binreader.ReadInt32()
                nomer_ps_01_ps(p, w) = binreader.ReadInt32() : razmer_ps_01_ps(p, w) = binreader.ReadInt32()
                name_wp_name(p, w) = read_stringZ(binreader)
                koord_game_X(p, w) = binreader.ReadSingle()
                koord_game_Z(p, w) = binreader.ReadSingle()
                koord_game_Y(p, w) = binreader.ReadSingle()
                telo_ps_02(p, w) = binreader.ReadInt32()
                level_vertex_ps(p, w) = binreader.ReadInt32()
                id_ps(p, w) = binreader.ReadInt16()
            Next
            ' The links between the points, kept as read.
            telo_sekcii_2_bl_game(p) = binreader.ReadBytes(CInt(konec - binreader.BaseStream.Position))
        Next
        binreader.Close()

        ' The lists are filled only after the reader is closed and every array is complete.
        Call output_list()
        ListBoxGame.Items.Clear()
        For p = 0 To kol_blokow_game - 1
            ListBoxGame.Items.Add(name_game(p))
        Next
        ' The flag is set only when the whole file has been read. An exception earlier leaves it
        ' unchanged.
        spawn_open = 1
    End Sub

    ''' <summary>
    ''' Lists the objects by entity, or by name when RadioButtonNazv is checked.
    ''' </summary>
    Sub output_list()
        Dim ob As Integer
        ' The list positions equal the object indexes, which read_form and the other handlers rely
        ' on.
        ListBox1.Items.Clear()
        For ob = 0 To kol_blokow_spawn - 1
            If RadioButtonNazv.Checked = True Then ListBox1.Items.Add(nazvanie_sekt(ob)) Else ListBox1.Items.Add(entity(ob))
        Next
    End Sub

    ''' <summary>
    ''' Writes the four chunks back to the opened file, each object block as save_base writes a
    ''' library record.
    ''' </summary>
    Public Sub save_all_spawn()
        ' FileMode.Create truncates the file that was opened, so the whole file is rebuilt from
        ' the arrays in memory.
        Dim ObjectWriter As New BinaryWriter(File.Open(put_all_spawn, FileMode.Create))
        Dim ob As Integer, t As Integer, p As Integer, w As Integer

        ObjectWriter.Write(nomer_razdela(0)) : ObjectWriter.Write(dlina_razdela(0))
        For t = 0 To 8
            ObjectWriter.Write(telo_razdela_0(t))
        Next
        ' The object count is written from kol_blokow_spawn in both chunk 0 and chunk 1, so the
        ' two always agree.
        ObjectWriter.Write(kol_blokow_spawn)
        ObjectWriter.Write(telo_razdela_0(9))

        ObjectWriter.Write(nomer_razdela(1)) : ObjectWriter.Write(dlina_razdela(1))
        ObjectWriter.Write(telo_razdela_1(0)) : ObjectWriter.Write(telo_razdela_1(1))
        ObjectWriter.Write(kol_blokow_spawn)
        ObjectWriter.Write(telo_razdela_1(2)) : ObjectWriter.Write(razmer_bloka_spawn)

        For ob = 0 To kol_blokow_spawn - 1
            ObjectWriter.Write(nomer_bloka(ob))
            ObjectWriter.Write(razmer_bloka(ob))
            ObjectWriter.Write(razdelitel_bloka_1(ob))
            ObjectWriter.Write(nomer_bloka_int16(ob))
            ObjectWriter.Write(razdelitel_bloka_2(ob))
            ObjectWriter.Write(razmer_bloka_2(ob))
            ObjectWriter.Write(razdelitel_bloka_3(ob))
            ObjectWriter.Write(razmer_sekzii_1(ob))
            ObjectWriter.Write(razmer_sekzii_1_2(ob))
            ObjectWriter.Write(razdelitel_bloka_entity(ob))

            ' Each string is ASCII bytes followed by razdelitel_00, the byte at which read_stringZ
            ' stops when the file is read again.
            ObjectWriter.Write(System.Text.Encoding.ASCII.GetBytes(entity(ob))) : ObjectWriter.Write(razdelitel_00)
            ObjectWriter.Write(System.Text.Encoding.ASCII.GetBytes(nazvanie_sekt(ob))) : ObjectWriter.Write(razdelitel_00)

            ObjectWriter.Write(razdelitel_koordinat)
            ObjectWriter.Write(koordin_x(ob))
            ObjectWriter.Write(koordin_z(ob))
            ObjectWriter.Write(koordin_y(ob))
            ObjectWriter.Write(napravlen_x(ob))
            ObjectWriter.Write(napravlen_z(ob))
            ObjectWriter.Write(napravlen_y(ob))
            ObjectWriter.Write(razdelitel_bloka_1_2(ob))
            ObjectWriter.Write(razdelitel_bloka_1_3(ob))
            ObjectWriter.Write(nomer_versii)

            ObjectWriter.Write(nomer_bloka_int16(ob))
            ObjectWriter.Write(razmer_sekcii_0(ob))
            ObjectWriter.Write(level_id(ob))
            ' The bytes found by the scan in read_all_spawn are written back as they are, so the
            ' offsets after them stay the same.
            ObjectWriter.Write(CType(neizv_znach_1(ob), Byte()))

            ObjectWriter.Write(pered_scriptom(ob))
            ObjectWriter.Write(System.Text.Encoding.ASCII.GetBytes(script(ob))) : ObjectWriter.Write(razdelitel_00)
            ObjectWriter.Write(class_object(ob))
            ObjectWriter.Write(razdelitel_bloka_1_5(ob))

            ObjectWriter.Write(System.Text.Encoding.ASCII.GetBytes(put_object(ob)))
            If put_byte_end(ob) = 0 Then ObjectWriter.Write(razdelitel_00)
            If put_byte_end(ob) = 1 Then ObjectWriter.Write(razdelitel_01)
            ' The gap bytes keep their length. read_form adds every string length change to
            ' razmer_sekzii_1_2, so on rereading, nachalo + size - 2 - position again gives this
            ' length.
            ObjectWriter.Write(CType(neizv_sect(ob), Byte()))

            ObjectWriter.Write(nomer_sekt_01(ob))
            ObjectWriter.Write(razmer_sekt_01(ob))
            ObjectWriter.Write(razmer_sekt_01_int16(ob))
            ' As in save_base, the update packet carries the header's position and direction.
            If razmer_sekt_01_int16(ob) <= 13 Then
                ObjectWriter.Write(CType(telo_sekt_01(ob), Byte()))
            Else
                ObjectWriter.Write(CType(telo_sekt_01_01(ob), Byte()))
                ' Header coordinates go into the update packet, so an edit made in read_form
                ' reaches both copies.
                ObjectWriter.Write(koordin_x(ob))
                ObjectWriter.Write(koordin_z(ob))
                ObjectWriter.Write(koordin_y(ob))
                If razmer_sekt_01_int16(ob) >= 42 Then
                    ObjectWriter.Write(napravlen_x(ob))
                    ObjectWriter.Write(napravlen_z(ob))
                    ObjectWriter.Write(napravlen_y(ob))
                End If
                ObjectWriter.Write(CType(telo_sekt_01_02(ob), Byte()))
            End If
        Next
        ObjectWriter.Write(razdelitel_razdela_spawn)
        ' The links chunk body is written as read, after its Int64 header.
        ObjectWriter.Write(telo_razdela_1_2)

        ObjectWriter.Write(nomer_razdela(2)) : ObjectWriter.Write(dlina_razdela(2))
        ObjectWriter.Write(razdel_2)

        ObjectWriter.Write(nomer_razdela(3)) : ObjectWriter.Write(dlina_razdela(3))
        ObjectWriter.Write(nomer_sekcii_razdela_game(0)) : ObjectWriter.Write(razmer_sekcii_razdela_game(0))
        ObjectWriter.Write(kol_blokow_game)
        ObjectWriter.Write(nomer_sekcii_razdela_game(1)) : ObjectWriter.Write(razmer_sekcii_razdela_game(1))
        For p = 0 To kol_blokow_game - 1
            ' The path block lengths are written as read. Point edits change only fixed-size
            ' floats, so these lengths stay valid.
            ObjectWriter.Write(nomer_bloka_game(p)) : ObjectWriter.Write(razmer_bloka_game(p))
            ObjectWriter.Write(nomer_sekcii_bl_game(p, 0)) : ObjectWriter.Write(razmer_sekcii_bl_game(p, 0))
            ObjectWriter.Write(System.Text.Encoding.ASCII.GetBytes(name_game(p))) : ObjectWriter.Write(razdelitel_00)
            ObjectWriter.Write(nomer_sekcii_bl_game(p, 1)) : ObjectWriter.Write(razmer_sekcii_bl_game(p, 1))
            ObjectWriter.Write(nomer_sekcii_01_bl_game(p)) : ObjectWriter.Write(razmer_sekcii_01_bl_game(p))
            ObjectWriter.Write(kol_name_wp(p))
            ObjectWriter.Write(nomer_podsekc_bl_game(p)) : ObjectWriter.Write(razmer_podsekc_bl_game(p))
            For w = 0 To kol_name_wp(p) - 1
                ObjectWriter.Write(nomer_ps_ps_bl(p, w)) : ObjectWriter.Write(razmer_ps_ps_bl(p, w))
                ObjectWriter.Write(nomer_ps_ps_ps_bl(p, w)) : ObjectWriter.Write(razmer_ps_ps_ps_bl(p, w))
                ObjectWriter.Write(telo_ps_01(p, w))
                ObjectWriter.Write(nomer_ps_01_ps(p, w)) : ObjectWriter.Write(razmer_ps_01_ps(p, w))
                ObjectWriter.Write(System.Text.Encoding.ASCII.GetBytes(name_wp_name(p, w))) : ObjectWriter.Write(razdelitel_00)
                ObjectWriter.Write(koord_game_X(p, w))
                ObjectWriter.Write(koord_game_Z(p, w))
                ObjectWriter.Write(koord_game_Y(p, w))
                ObjectWriter.Write(telo_ps_02(p, w))
                ObjectWriter.Write(level_vertex_ps(p, w))
                ObjectWriter.Write(id_ps(p, w))
            Next
            ' These are the bytes between the last point and the end of the section, kept as read.
            ObjectWriter.Write(CType(telo_sekcii_2_bl_game(p), Byte()))
        Next
        ObjectWriter.Close()
    End Sub

    ''' <summary>
    ''' Writes the fields that output() shows back into the selected object. Entity and name stand
    ''' before the state size word, script and visual path after it, so only these two change
    ''' razmer_sekcii_0; every other size and the totals follow all four.
    ''' </summary>
    Sub read_form()
        ' k is the selected object index, shared with the other handlers that read k.
        k = ListBox1.SelectedIndex
        If k = -1 Then Exit Sub
        ' Length counts characters, and ASCII writes one byte per character, so these are byte
        ' deltas. Changing the script from "a" to "abc" and the entity from "x" to "xy" gives
        ' raznica_0 = 2 and raznica = 3.
        Dim raznica_0 As Integer = TextBoxScript.Text.Length - script(k).Length + TextBoxPut_object.Text.Length - put_object(k).Length
        Dim raznica As Integer = raznica_0 + TextBoxEntity.Text.Length - entity(k).Length + TextBoxNazv_sekt.Text.Length - nazvanie_sekt(k).Length
        ' Only the script and path change lies after the state size word, so only raznica_0 goes
        ' into razmer_sekcii_0.
        razmer_sekcii_0(k) = razmer_sekcii_0(k) + raznica_0
        ' Every enclosing size and the chunk 1 length grow by the same raznica, so the reader
        ' finds every boundary again after save_all_spawn.
        razmer_sekzii_1_2(k) = razmer_sekzii_1_2(k) + raznica
        razmer_sekzii_1(k) = razmer_sekzii_1(k) + raznica
        razmer_bloka_2(k) = razmer_bloka_2(k) + raznica
        razmer_bloka(k) = razmer_bloka(k) + raznica
        razmer_bloka_spawn = razmer_bloka_spawn + raznica
        dlina_razdela(1) = dlina_razdela(1) + raznica

        entity(k) = TextBoxEntity.Text
        nazvanie_sekt(k) = TextBoxNazv_sekt.Text
        script(k) = TextBoxScript.Text
        put_object(k) = TextBoxPut_object.Text
        ' CSng parses with the current culture and throws InvalidCastException on text it cannot
        ' read. The sizes above are already changed by then.
        koordin_x(k) = CSng(TextBoxX.Text)
        koordin_z(k) = CSng(TextBoxZ.Text)
        koordin_y(k) = CSng(TextBoxY.Text)
        ' quick_check decides whether the direction boxes show raw values or degrees.
        If quick_check = False Then
            napravlen_x(k) = CSng(TextBoxVectorX.Text)
            napravlen_z(k) = CSng(TextBoxVectorZ.Text)
            napravlen_y(k) = CSng(TextBoxVectorY.Text)
        Else
            ' Degrees back to radians.
            napravlen_x(k) = CSng(TextBoxVectorX.Text) * 0.017453292519943295
            napravlen_z(k) = CSng(TextBoxVectorZ.Text) * 0.017453292519943295
            napravlen_y(k) = CSng(TextBoxVectorY.Text) * 0.017453292519943295
        End If
        class_object(k) = CInt(TextBoxClass.Text)
        ' The typed level_id can be replaced by the call below when ComboBoxLevel_ID names a
        ' level.
        level_id(k) = CShort(TextBox5.Text)
        Call convert_level_id(k)

        Dim vybor As Integer = k
        ' Only the edited list entry is updated, using whichever of the two names the list is
        ' showing.
        If RadioButtonNazv.Checked = True Then ListBox1.Items(vybor) = nazvanie_sekt(vybor) Else ListBox1.Items(vybor) = entity(vybor)
        ListBox1.SetSelected(vybor, True)
        ' output() shows the stored values again, including any converted level id or direction.
        Call output()
    End Sub

    ''' <summary>
    ''' Sets level_id(j) to the first game vertex id of the level that ComboBoxLevel_ID shows, the
    ''' reverse of output()'s Select Case. Items(0), "Не изменять", leaves it as it is.
    ''' </summary>
    Sub convert_level_id(ByVal j As Integer)
        ' Entry uroven - 1 is used, so combo index 1 maps to pervye_id(0).
        Dim pervye_id() As Short = {0, 252, 416, 703, 811, 1109, 1168, 1308, 1545, 1438, 1529, 1862, 2661, 2117, 2273, 2517, 2467, 2402}
        ' IndexOf gives -1 for typed text that is not an item. Like index 0, it then leaves
        ' level_id unchanged.
        Dim uroven As Integer = ComboBoxLevel_ID.Items.IndexOf(ComboBoxLevel_ID.Text)
        If uroven > 0 Then level_id(j) = pervye_id(uroven - 1)
    End Sub

    ''' <summary>
    ''' Lists the points of the path selected in ListBoxGame and selects the first.
    ''' </summary>
    Sub output_wp()
        ' Point lists are indexed by path, so the index in ListBoxGame selects the row of
        ' name_wp_name.
        Dim p As Integer = ListBoxGame.SelectedIndex, w As Integer
        ListBoxWP.Items.Clear()
        If p = -1 Then Exit Sub
        For w = 0 To kol_name_wp(p) - 1
            ListBoxWP.Items.Add(name_wp_name(p, w))
        Next
        ' Selecting the first point fills the coordinate boxes through
        ' ListBoxWP_SelectedIndexChanged.
        If ListBoxWP.Items.Count > 0 Then ListBoxWP.SetSelected(0, True)
    End Sub

    Private Sub ListBox1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox1.SelectedIndexChanged
        If ListBox1.SelectedIndex = -1 Then Exit Sub
        Call output()
        ' Option Compare Text makes this comparison case-insensitive.
        ButtonOpc.Enabled = (entity(k) = "level_changer")
    End Sub

    Private Sub ListBoxGame_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBoxGame.SelectedIndexChanged
        Call output_wp()
    End Sub

    Private Sub ListBoxWP_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBoxWP.SelectedIndexChanged
        Dim p As Integer = ListBoxGame.SelectedIndex, w As Integer = ListBoxWP.SelectedIndex
        ' Either list can be empty or unselected, and then no point is shown.
        If p = -1 Or w = -1 Then Exit Sub
        TextBoxWP_X.Text = koord_game_X(p, w)
        TextBoxWP_Z.Text = koord_game_Z(p, w)
        TextBoxWP_Y.Text = koord_game_Y(p, w)
        ' The point number is shown so that it can be edited and used with Enter in
        ' TextBoxNomer_Game.
        TextBoxNomer_Game.Text = w
    End Sub

    Private Sub RadioButtonEntity_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButtonEntity.CheckedChanged
        ' The selection is saved first, because output_list clears the list and loses it.
        Dim vybor As Integer = ListBox1.SelectedIndex
        Call output_list()
        If vybor <> -1 Then ListBox1.SetSelected(vybor, True)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' FindString matches a prefix without regard to case. The search starts after the selected
        ' item and wraps to the top, so repeated clicks step through the matches, and with nothing
        ' selected it starts from the beginning.
        Dim nomer As Integer = ListBox1.FindString(TextBox1.Text, ListBox1.SelectedIndex)
        If nomer <> -1 Then ListBox1.SetSelected(nomer, True)
    End Sub

    ''' <summary>
    ''' The same search in ListBoxGame that TextBox1_TextChanged and Button1 make in ListBox1.
    ''' </summary>
    Private Sub TextBox_Search_Game_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox_Search_Game.TextChanged
        ' An empty box would match the first item, so the selection is left alone.
        If TextBox_Search_Game.Text = "" Then Exit Sub
        ' Starting after index 0 means item 0 is checked last, after the search wraps.
        Dim nomer As Integer = ListBoxGame.FindString(TextBox_Search_Game.Text, 0)
        If nomer <> -1 Then ListBoxGame.SetSelected(nomer, True)
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Dim nomer As Integer = ListBoxGame.FindString(TextBox_Search_Game.Text, ListBoxGame.SelectedIndex)
        If nomer <> -1 Then ListBoxGame.SetSelected(nomer, True)
    End Sub

    Private Sub TextBoxNomer_Object_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBoxNomer_Object.KeyPress
        ' Val reads the leading number and gives 0 for text without one, so "12abc" gives 12. The
        ' range check keeps SetSelected within the list.
        Dim nomer As Integer = CInt(Val(TextBoxNomer_Object.Text))
        If e.KeyChar = ControlChars.Cr And nomer >= 0 And nomer < ListBox1.Items.Count Then ListBox1.SetSelected(nomer, True)
    End Sub

    Private Sub TextBoxNomer_Game_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBoxNomer_Game.KeyPress
        Dim nomer As Integer = CInt(Val(TextBoxNomer_Game.Text))
        If e.KeyChar = ControlChars.Cr And nomer >= 0 And nomer < ListBoxWP.Items.Count Then ListBoxWP.SetSelected(nomer, True)
    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        Dim p As Integer = ListBoxGame.SelectedIndex, w As Integer = ListBoxWP.SelectedIndex
        If p = -1 Or w = -1 Then Exit Sub
        ' Only fixed-size floats change, so no size field needs updating before save_all_spawn.
        koord_game_X(p, w) = CSng(TextBoxWP_X.Text)
        koord_game_Z(p, w) = CSng(TextBoxWP_Z.Text)
        koord_game_Y(p, w) = CSng(TextBoxWP_Y.Text)
    End Sub

End Class
