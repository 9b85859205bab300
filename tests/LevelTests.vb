Imports System.IO

' MAP, a level changer's parameters, and About.
Public Class LevelTests

    <Fact>
    Public Sub A_level_changer_destination_is_shown_changed_and_saved()
        Dim f As Form1 = otkryt()
        ' Object 4 is the level changer, and ButtonOpc opens its parameters in Form3.
        f.ListBox1.SetSelected(4, True)
        Dim pokazano As String() = Nothing
        ' The answer is queued before the click because Form3 is modal, and the click does not
        ' return until OK closes it.
        otvetit(Sub(frm)
                    Dim d As Form3 = frm
                    pokazano = {d.TextBoxLevel_ID.Text, d.TextBoxX.Text, d.TextBoxZ.Text, d.TextBoxY.Text, d.TextBoxVectorZ.Text}
                    d.TextBoxLevel_ID.Text = "416"
                    d.TextBoxY.Text = "-12.5"
                    CType(control(frm, "OK_Button"), Button).PerformClick()
                End Sub)
        f.ButtonOpc.PerformClick()
        ' These are the values Form3 showed before the edit: level id, X, Z, Y and the Z direction
        ' as the text of π.
        Assert.Equal(New String() {"252", "110", "1", "30", CSng(Math.PI).ToString()}, pokazano)
        ' The byte length of object 4's neizv_sect is kept, so that changing the destination must
        ' not change its size.
        Dim dlina As Integer = CType(f.neizv_sect(4), Byte()).Length

        Dim g As Form1 = sohranit_i_otkryt(f)
        ' The reopened window's destination arrays are read only after open_level_changer(4).
        g.open_level_changer(4)
        Assert.Equal(416S, g.level_id_to_change(4))
        ' X and Z are expected unchanged, with Y taking the edited -12.5.
        Assert.Equal(New Single() {110.0F, 1.0F, -12.5F}, New Single() {g.koord_level_to_x(4), g.koord_level_to_z(4), g.koord_level_to_y(4)})
        Assert.Equal(Math.PI, g.vector_level_to_z(4), 5)
        Assert.Equal(dlina, CType(g.neizv_sect(4), Byte()).Length)
        ' The next object still reads as physic_object, so the block boundaries after the level
        ' changer held.
        Assert.Equal("physic_object", g.entity(5))
    End Sub

    <Fact>
    Public Sub MAP_shows_the_map_and_the_combobox_switches_it()
        Dim f As Form1 = otkryt()
        ' Two JPEGs of different sizes tell which map file is loaded: 10×10 for escape and 20×30
        ' for agr_underground.
        Directory.CreateDirectory(Path.Combine(f.put_xrSpawner, "map"))
        Call New Bitmap(10, 10).Save(Path.Combine(f.put_xrSpawner, "map", "map_escape.jpg"), Imaging.ImageFormat.Jpeg)
        Call New Bitmap(20, 30).Save(Path.Combine(f.put_xrSpawner, "map", "map_agr_underground.jpg"), Imaging.ImageFormat.Jpeg)
        ' MAP is expected to open the escape map first and enable the level combobox.
        f.MAPToolStripMenuItem.PerformClick()
        Assert.True(f.PictureBox1.Visible And f.ComboBox1.Enabled)
        Assert.Equal(New Size(10, 10), f.PictureBox1.Image.Size)
        f.ComboBox1.Text = "l03u_agr_underground"
        ' The expected path is built with a backslash after put_xrSpawner, as s_map holds it.
        Assert.Equal(f.put_xrSpawner & "\map\map_agr_underground.jpg", f.s_map)
        Assert.Equal(New Size(20, 30), f.PictureBox1.Image.Size)
        ' a colour JPEG is 24-bit, which libgdiplus would draw as nothing
        Assert.Equal(Imaging.PixelFormat.Format32bppArgb, f.PictureBox1.Image.PixelFormat)
    End Sub

    <Fact>
    Public Sub About_shows_the_title()
        Dim f As Form1 = glavnaya()
        ' The message box closer is queued before the click that opens it.
        Dim tekst As Func(Of String) = soobshchenie()
        f.ОПрограммеToolStripMenuItem.PerformClick()
        Assert.Equal(f.Text, tekst())
    End Sub

End Class
