Option Compare Text

Imports System.IO

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ' LZO library (lzo2.dll; under Mono the dllmap in xrSpawner.exe.config points it at liblzo2.so.2)
    Private Declare Function lzo1x_decompress_safe Lib "lzo2" (ByVal src As Byte(), ByVal src_len As IntPtr, ByVal dst As Byte(), ByRef dst_len As IntPtr, ByVal wrkmem As IntPtr) As Integer

    ''' <summary>
    ''' The actor's position in the quick save put_quick_sav: u32 FFFFFFFF, u32 version, u32 size
    ''' unpacked, LZO1X data holding the spawn packets. A save that can't be read is reported in a
    ''' message, and Nothing comes back.
    ''' </summary>
    Function koord_sav() As Single()
        Try
            Dim sav As Byte() = File.ReadAllBytes(put_quick_sav)
            If BitConverter.ToInt32(sav, 0) <> -1 Then Throw New InvalidDataException("не файл сохранения")
            Dim razmer As New IntPtr(BitConverter.ToInt32(sav, 8))
            Dim dannye As Byte() = New Byte(razmer.ToInt32() - 1) {}
            Dim szhatye As Byte() = New Byte(sav.Length - 13) {}
            Array.Copy(sav, 12, szhatye, 0, szhatye.Length)
            If lzo1x_decompress_safe(szhatye, New IntPtr(szhatye.Length), dannye, razmer, IntPtr.Zero) <> 0 Then Throw New InvalidDataException("ошибка LZO")
            ' The actor's spawn packet: M_SPAWN, "actor", its name, two bytes, then the position.
            Dim actor As Byte() = System.Text.Encoding.ASCII.GetBytes(ChrW(1) & ChrW(0) & "actor" & ChrW(0))
            Dim nomer As Integer, b As Integer
            For nomer = 0 To dannye.Length - actor.Length
                For b = 0 To actor.Length - 1
                    If dannye(nomer + b) <> actor(b) Then Exit For
                Next
                If b = actor.Length Then Exit For
            Next
            If nomer > dannye.Length - actor.Length Then Throw New InvalidDataException("нет actor")
            nomer = Array.IndexOf(dannye, CByte(0), nomer + actor.Length) + 3
            Return New Single() {BitConverter.ToSingle(dannye, nomer), BitConverter.ToSingle(dannye, nomer + 4), BitConverter.ToSingle(dannye, nomer + 8)}
        Catch ex As Exception
            MessageBox.Show("Не удалось получить координаты из сохранения " & put_quick_sav & vbCrLf & ex.Message, "xrSpawner", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Puts object j where the player stands in the quick save.
    ''' </summary>
    Sub add_koord(ByVal j As Integer)
        Dim koord As Single() = koord_sav()
        If koord Is Nothing Then Exit Sub
        koordin_x(j) = koord(0)
        koordin_z(j) = koord(1)
        koordin_y(j) = koord(2)
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        If ListBox1.SelectedIndex = -1 Then Exit Sub
        Call add_koord(ListBox1.SelectedIndex)
        Call output()
    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        Dim koord As Single() = koord_sav()
        If koord Is Nothing Then Exit Sub
        TextBoxWP_X.Text = koord(0)
        TextBoxWP_Z.Text = koord(1)
        TextBoxWP_Y.Text = koord(2)
    End Sub

    Private Sub CheckBox2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged
        Timer1.Enabled = CheckBox2.Checked
    End Sub

    ''' <summary>
    ''' F6 is read from the whole keyboard, so it works while the game has the focus. One press
    ''' adds one object, as Button2 does.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Static f6_byla As Boolean
        Dim f6 As Boolean = (GetAsyncKeyState(Keys.F6) And &H8000) <> 0
        If f6 And Not f6_byla Then Call add_object()
        f6_byla = f6
    End Sub

    Private Sub MAPToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MAPToolStripMenuItem.Click
        PictureBox1.Visible = True
        PictureBox1.Enabled = True
        ComboBox1.Enabled = True
        TabControl1.SelectedTab = TabPage3
        Call output_map()
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        ' l01_escape gives map_escape.jpg
        s_map = put_xrSpawner & "\map\map_" & Mid(ComboBox1.Text, InStr(ComboBox1.Text, "_") + 1) & ".jpg"
        ' The designer's Text sets the first level before any map is shown.
        If ComboBox1.Enabled = True Then Call output_map()
    End Sub

    ''' <summary>
    ''' Shows the map at s_map. Image.FromFile does not see MONO_IOMAP's mapping, so the file is
    ''' read through a stream; and libgdiplus draws nothing of a 24-bit colour JPEG, so the map
    ''' shown is its 32-bit copy.
    ''' </summary>
    Sub output_map()
        Dim staraya As Bitmap = image
        Dim karta As New Bitmap(New MemoryStream(File.ReadAllBytes(s_map)))
        image = New Bitmap(karta)
        karta.Dispose()
        PictureBox1.Image = image
        If staraya IsNot Nothing Then staraya.Dispose()
    End Sub

    ''' <summary>
    ''' Where a level changer's destination stands in its class data: after the shape type and its
    ''' floats (4 for a sphere, 12 for a box) and the restrictor type.
    ''' </summary>
    Private Function smesh_level_changer(ByVal j As Integer) As Integer
        If cub_sphere(j) = 0 Then Return 1 + 16 + 1 Else Return 1 + 48 + 1
    End Function

    ''' <summary>
    ''' Reads level changer j's destination from its class data.
    ''' </summary>
    Public Sub open_level_changer(ByVal j As Integer)
        ReDim Preserve cub_sphere(kol_blokow_spawn), level_id_to_change(kol_blokow_spawn), koord_level_to_x(kol_blokow_spawn), koord_level_to_z(kol_blokow_spawn), koord_level_to_y(kol_blokow_spawn), vector_level_to_x(kol_blokow_spawn), vector_level_to_z(kol_blokow_spawn), vector_level_to_y(kol_blokow_spawn)
        Dim dannye As Byte() = neizv_sect(j)
        cub_sphere(j) = dannye(0)
        Dim o As Integer = smesh_level_changer(j)
        level_id_to_change(j) = BitConverter.ToInt16(dannye, o)
        koord_level_to_x(j) = BitConverter.ToSingle(dannye, o + 6)
        koord_level_to_z(j) = BitConverter.ToSingle(dannye, o + 10)
        koord_level_to_y(j) = BitConverter.ToSingle(dannye, o + 14)
        vector_level_to_x(j) = BitConverter.ToSingle(dannye, o + 18)
        vector_level_to_z(j) = BitConverter.ToSingle(dannye, o + 22)
        vector_level_to_y(j) = BitConverter.ToSingle(dannye, o + 26)
    End Sub

    ''' <summary>
    ''' Writes level changer j's destination back into a copy of its class data (add_object shares
    ''' the library's array); no size changes.
    ''' </summary>
    Public Sub save_level_changer(ByVal j As Integer)
        Dim dannye As Byte() = CType(neizv_sect(j), Byte()).Clone()
        Dim o As Integer = smesh_level_changer(j)
        BitConverter.GetBytes(level_id_to_change(j)).CopyTo(dannye, o)
        BitConverter.GetBytes(koord_level_to_x(j)).CopyTo(dannye, o + 6)
        BitConverter.GetBytes(koord_level_to_z(j)).CopyTo(dannye, o + 10)
        BitConverter.GetBytes(koord_level_to_y(j)).CopyTo(dannye, o + 14)
        BitConverter.GetBytes(vector_level_to_x(j)).CopyTo(dannye, o + 18)
        BitConverter.GetBytes(vector_level_to_z(j)).CopyTo(dannye, o + 22)
        BitConverter.GetBytes(vector_level_to_y(j)).CopyTo(dannye, o + 26)
        neizv_sect(j) = dannye
    End Sub

    Private Sub ButtonOpc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonOpc.Click
        Dim ob As Integer = ListBox1.SelectedIndex
        If ob = -1 Then Exit Sub
        Call open_level_changer(ob)
        Form3.TextBoxLevel_ID.Text = level_id_to_change(ob)
        Form3.TextBoxX.Text = koord_level_to_x(ob)
        Form3.TextBoxZ.Text = koord_level_to_z(ob)
        Form3.TextBoxY.Text = koord_level_to_y(ob)
        Form3.TextBoxVectorX.Text = vector_level_to_x(ob)
        Form3.TextBoxVectorZ.Text = vector_level_to_z(ob)
        Form3.TextBoxVectorY.Text = vector_level_to_y(ob)
        If Form3.ShowDialog() <> DialogResult.OK Then Exit Sub
        level_id_to_change(ob) = CShort(Form3.TextBoxLevel_ID.Text)
        koord_level_to_x(ob) = CSng(Form3.TextBoxX.Text)
        koord_level_to_z(ob) = CSng(Form3.TextBoxZ.Text)
        koord_level_to_y(ob) = CSng(Form3.TextBoxY.Text)
        vector_level_to_x(ob) = CSng(Form3.TextBoxVectorX.Text)
        vector_level_to_z(ob) = CSng(Form3.TextBoxVectorZ.Text)
        vector_level_to_y(ob) = CSng(Form3.TextBoxVectorY.Text)
        Call save_level_changer(ob)
    End Sub

    Private Sub ОПрограммеToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ОПрограммеToolStripMenuItem.Click
        MessageBox.Show(Me.Text, "О программе")
    End Sub

End Class
