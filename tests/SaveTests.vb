Imports System.IO

' Coordinates from the quick save, and the F6 key.
Public Class SaveTests

    <Fact>
    Public Sub Objects_and_points_take_the_actor_position_from_the_quick_save()
        Dim f As Form1 = otkryt()
        ' A quick save is written with the actor at X 12.5, Z 3.25 and Y -40 at the path the form
        ' reads.
        Game.write_sav(f.put_quick_sav, 12.5F, 3.25F, -40.0F)
        f.Button5.PerformClick()
        Assert.Equal(New String() {"12.5", "3.25", "-40"}, New String() {f.TextBoxX.Text, f.TextBoxZ.Text, f.TextBoxY.Text})

        ' Добавить and Заменить with "Получать координаты из сохран."
        v_bazu(f, 1, "monsters", "dog")
        f.ComboBoxAddGroup.Text = "monsters"
        f.ListBoxAdd.SetSelected(0, True)
        ' With CheckBox1 on, the position comes from the quick save. A new position is written
        ' first, so both the added object 6 and the replaced object 5 should get -1, 2, 300.
        f.CheckBox1.Checked = True
        Game.write_sav(f.put_quick_sav, -1.0F, 2.0F, 300.0F)
        f.Button2.PerformClick()
        f.ListBox1.SetSelected(5, True)
        f.Button3.PerformClick()

        f.TabControl1.SelectedIndex = 1
        ' Button8 reads the same save into the point fields, and Button7 then applies them to the
        ' point.
        f.Button8.PerformClick()
        Assert.Equal(New String() {"-1", "2", "300"}, New String() {f.TextBoxWP_X.Text, f.TextBoxWP_Z.Text, f.TextBoxWP_Y.Text})
        f.Button7.PerformClick()

        Dim g As Form1 = sohranit_i_otkryt(f)
        For Each ob As Integer In {5, 6}
            Assert.Equal(New Single() {-1.0F, 2.0F, 300.0F}, New Single() {g.koordin_x(ob), g.koordin_z(ob), g.koordin_y(ob)})
        Next
        ' Object 0 is expected to keep the first save's position, since the second save was
        ' written only afterward.
        Assert.Equal(New Single() {12.5F, 3.25F, -40.0F}, New Single() {g.koordin_x(0), g.koordin_z(0), g.koordin_y(0)})
        Assert.Equal(New Single() {-1.0F, 2.0F, 300.0F}, New Single() {g.koord_game_X(0, 0), g.koord_game_Z(0, 0), g.koord_game_Y(0, 0)})
        ' the stalker's update packet carries the same position as its header
        Dim fail As String = BitConverter.ToString(File.ReadAllBytes(g.put_all_spawn))
        ' Each float gives 4 bytes, which BitConverter.ToString shows as 11 characters. Joined
        ' with "-", the three come to 35 characters, laid out as in the hex string of the whole
        ' file.
        Dim koord As String = BitConverter.ToString(BitConverter.GetBytes(12.5F)) & "-" & BitConverter.ToString(BitConverter.GetBytes(3.25F)) & "-" & BitConverter.ToString(BitConverter.GetBytes(-40.0F))
        ' Removing every match and dividing the lost length by the pattern length counts the
        ' matches. For example, 70 fewer characters means 2 matches.
        Assert.Equal(2, (fail.Length - fail.Replace(koord, "").Length) \ koord.Length)
    End Sub

    <Fact>
    Public Sub A_save_that_cant_be_read_gives_a_message_and_changes_nothing()
        Dim f As Form1 = otkryt()
        ' Neither path is a readable quick save: all.spawn is a spawn file and net.sav is never
        ' created.
        For Each put As String In {Path.Combine(f.put_xrSpawner, "all.spawn"), Path.Combine(f.put_xrSpawner, "net.sav")}
            f.put_quick_sav = put
            Dim tekst As Func(Of String) = soobshchenie()
            f.add_koord(0)
            Assert.StartsWith("Не удалось получить координаты из сохранения " & put, tekst())
            ' After the failure, object 0's X is expected to keep its value from the file, -205.5.
            Assert.Equal(-205.5F, f.koordin_x(0))
        Next
    End Sub

    <Fact>
    Public Sub F6_adds_the_library_object_once_a_press()
        Dim f As Form1 = otkryt()
        v_bazu(f, 2, "weapons", "ak")
        f.ComboBoxAddGroup.Text = "weapons"
        f.ListBoxAdd.SetSelected(0, True)
        ' CheckBox2 turns Timer1 on, which polls for F6.
        f.CheckBox2.Checked = True
        Assert.True(f.Timer1.Enabled)
        For nazhatie As Integer = 1 To 2
            Process.Start("xdotool", "keydown F6").WaitForExit()
            ' The key is held for 600 ms, long enough for several timer ticks, so one press must
            ' still add only one object.
            zhdat(600)
            Process.Start("xdotool", "keyup F6").WaitForExit()
            zhdat(300)
            ' After each press, exactly one object is expected to have been added, giving 7 and
            ' then 8.
            Assert.Equal(6 + nazhatie, f.kol_blokow_spawn)
        Next
        Assert.Equal("wpn_ak74", f.entity(7))
        f.CheckBox2.Checked = False
        Assert.False(f.Timer1.Enabled)
    End Sub

    ''' <summary>
    ''' This waits while pumping messages, so the form's timer and the key events are handled during
    ''' the wait. It checks every 10 ms.
    ''' </summary>
    Private Sub zhdat(ByVal ms As Integer)
        Dim konec As Date = Now.AddMilliseconds(ms)
        Do While Now < konec
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
    End Sub

End Class
