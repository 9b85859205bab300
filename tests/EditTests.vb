Imports System.IO

' Edit objects and save all.spawn.
Public Class EditTests

    <Fact>
    Public Sub Saving_without_a_change_gives_the_same_bytes()
        Dim f As Form1 = otkryt()
        Dim put As String = Path.Combine(f.put_xrSpawner, "all.spawn")
        Dim do_ As Byte() = File.ReadAllBytes(put)
        f.save_spawn.PerformClick()
        Assert.Equal(do_, File.ReadAllBytes(put))
    End Sub

    ''' <summary>
    ''' Each edit below has its own check after one save and reopen. The name, X and class changes
    ''' must leave the size difference between the two header sections as it was, and the block
    ''' sizes must still add up.
    ''' </summary>
    <Fact>
    Public Sub Accepted_name_script_and_position_are_saved_with_sizes_that_agree()
        Dim f As Form1 = otkryt()
        ' This is the gap between the two section sizes before any edit, kept so the later check
        ' can compare against it.
        Dim do_ As Integer = f.razmer_sekzii_1_2(0) - f.razmer_sekcii_0(0)
        f.TextBoxNazv_sekt.Text = "esc_stalker_petrenko"
        f.TextBoxScript.Text = "[logic]" & vbCrLf & "active = camper@esc" & vbCrLf
        f.TextBoxX.Text = "1.5"
        f.TextBoxClass.Text = "77"
        f.Button4.PerformClick()
        ' Until RadioButtonNazv is checked, the list shows entity types; checking it switches the
        ' same row to section names.
        Assert.Equal("stalker", f.ListBox1.Items(0))
        f.RadioButtonNazv.Checked = True
        Assert.Equal("esc_stalker_petrenko", f.ListBox1.Items(0))

        ' The edits are applied by Button4 into the arrays. They reach the file only through
        ' save_spawn, so the checks read a freshly opened window.
        Dim g As Form1 = sohranit_i_otkryt(f)
        Assert.Equal("esc_stalker_petrenko", g.nazvanie_sekt(0))
        Assert.Equal("[logic]" & vbCrLf & "active = camper@esc" & vbCrLf, g.script(0))
        Assert.Equal(1.5F, g.koordin_x(0))
        Assert.Equal(77, g.class_object(0))
        ' the next object still stands where its block begins, and the state size followed the script only
        Assert.Equal("dog_weak", g.entity(1))
        ' The gap is expected to grow by exactly four bytes.
        Assert.Equal(do_ + 4, g.razmer_sekzii_1_2(0) - g.razmer_sekcii_0(0))
        ' The spawn block's size is expected to equal the six blocks' own sizes plus eight bytes
        ' for each block. For example, blocks of 100 bytes each would give 648.
        Assert.Equal(g.razmer_bloka_spawn, g.razmer_bloka.Take(6).Sum() + 6 * 8)
        ' The second section's length is compared with the window before saving, so an edit to
        ' object 0 must not change it.
        Assert.Equal(f.dlina_razdela(1), g.dlina_razdela(1))
    End Sub

    <Fact>
    Public Sub Directions_in_degrees_go_back_in_radians()
        Dim f As Form1 = otkryt()
        f.quick_check = True
        f.output()
        ' Format uses the current culture, so the expected text has the same decimal separator the
        ' form shows.
        Assert.Equal(Format(90.0, "0.0"), f.TextBoxVectorZ.Text)
        f.TextBoxVectorX.Text = Format(180.0, "0.0")
        f.Button4.PerformClick()
        ' The direction is typed as 180 degrees and kept in radians, so π is expected, checked to
        ' 5 decimal places.
        Assert.Equal(CSng(Math.PI), f.napravlen_x(0), 5)
        ' Z was shown as 90 degrees and not retyped, so it is expected back as π/2.
        Assert.Equal(CSng(Math.PI / 2), f.napravlen_z(0), 5)
    End Sub

    <Fact>
    Public Sub The_level_chosen_in_the_combobox_sets_the_level_id()
        Dim f As Form1 = otkryt()
        f.ComboBoxLevel_ID.Text = "l05_bar"
        f.Button4.PerformClick()
        ' The level chosen by name is expected to become the level id 1168 on Button4.
        Assert.Equal(1168S, f.level_id(0))
        ' "Не изменять" keeps the number typed in TextBox5
        f.ComboBoxLevel_ID.Text = f.ComboBoxLevel_ID.Items(0)
        f.TextBox5.Text = "300"
        ' The level id is then taken from TextBox5, and the check runs after a save and reopen.
        f.Button4.PerformClick()
        Assert.Equal(300S, sohranit_i_otkryt(f).level_id(0))
    End Sub

    <Fact>
    Public Sub A_moved_point_is_saved()
        Dim f As Form1 = otkryt()
        ' Page 1 of TabControl1 holds the game and point lists used below.
        f.TabControl1.SelectedIndex = 1
        f.ListBoxGame.SetSelected(1, True)
        f.ListBoxWP.SetSelected(1, True)
        f.TextBoxWP_X.Text = "7.5"
        f.TextBoxWP_Y.Text = "-3"
        f.Button7.PerformClick()
        Dim g As Form1 = sohranit_i_otkryt(f)
        ' The values are listed in the order X, Z, Y. Z was not typed, so it is expected to stay
        ' 0.5 while X and Y take the typed values.
        Assert.Equal(New Single() {7.5F, 0.5F, -3.0F}, New Single() {g.koord_game_X(1, 1), g.koord_game_Z(1, 1), g.koord_game_Y(1, 1)})
    End Sub

    <Fact>
    Public Sub Added_replaced_and_deleted_objects_are_saved()
        Dim f As Form1 = otkryt()
        ' Library entries are made from existing objects: "ak" from object 2 under weapons, and
        ' "dog" from object 1 under monsters.
        v_bazu(f, 2, "weapons", "ak")
        v_bazu(f, 1, "monsters", "dog")
        f.ComboBoxAddGroup.Text = "weapons"
        f.ListBoxAdd.SetSelected(0, True)
        f.ComboBoxLevel_ID.Text = "l01_escape"
        f.Button2.PerformClick()
        ' The file holds objects 0 to 5, so the added one is expected at index 6 and selected.
        ' With l01_escape chosen, its level id is expected to be 0.
        Assert.Equal(6, f.ListBox1.SelectedIndex)
        Assert.Equal("wpn_ak74", f.TextBoxEntity.Text)
        Assert.Equal(0S, f.level_id(6))

        f.ComboBoxAddGroup.Text = "monsters"
        f.ListBoxAdd.SetSelected(0, True)
        f.ListBox1.SetSelected(5, True)
        ' Button3 replaces the selected object 5 with the selected library entry.
        f.Button3.PerformClick()
        Assert.Equal("dog_weak", f.ListBox1.Items(5))

        f.ListBox1.SetSelected(0, True)
        f.УдалитьОбъектToolStripMenuItem.PerformClick()
        ' After object 0 is deleted, the fields show the object that moved into its place, the
        ' former object 1.
        Assert.Equal("dog_weak", f.TextBoxEntity.Text)

        Dim g As Form1 = sohranit_i_otkryt(f)
        ' Six objects remain: old 1 and 2, then 3 and 4, the replaced 5, and the added object,
        ' which has moved from 6 to 5.
        Assert.Equal(New String() {"dog_weak", "wpn_ak74", "space_restrictor", "level_changer", "dog_weak", "wpn_ak74"}, g.entity.Take(g.kol_blokow_spawn).ToArray())
        ' The block numbers are expected to be renumbered 0 to 5 with no gap left by the deletion.
        Assert.Equal(New Integer() {0, 1, 2, 3, 4, 5}, g.nomer_bloka.Take(g.kol_blokow_spawn).ToArray())
        Assert.Equal(g.razmer_bloka_spawn, g.razmer_bloka.Take(6).Sum() + 6 * 8)
        Assert.Equal("gar_wpn_ak74_0001", g.nazvanie_sekt(5))
    End Sub

End Class
