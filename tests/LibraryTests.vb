Imports System.IO

' The object library, Form2.
Public Class LibraryTests

    <Fact>
    Public Sub Objects_stored_under_a_group_are_read_back_after_a_restart_and_added()
        Dim f As Form1 = otkryt()
        ' Two objects go into one group: object 0 as "neutral" and the level changer, object 4, as
        ' "to_garbage".
        v_bazu(f, 0, "stalkers", "neutral")
        v_bazu(f, 4, "stalkers", "to_garbage")
        ' The second entry reuses the existing group, so the combobox is expected to hold
        ' "stalkers" once.
        Assert.Equal(New String() {"stalkers"}, f.ComboBoxAddGroup.Items.Cast(Of String)().ToArray())
        f.ComboBoxAddGroup.Text = "stalkers"
        Assert.Equal(New String() {"neutral", "to_garbage"}, f.ListBoxAdd.Items.Cast(Of String)().ToArray())

        ' A new window on the same folder checks that the stored library is read back from disk,
        ' not from the first window's memory.
        Dim g As Form1 = otkryt(glavnaya(f.put_xrSpawner))
        g.ComboBoxAddGroup.Text = "stalkers"
        Assert.Equal(New String() {"neutral", "to_garbage"}, g.ListBoxAdd.Items.Cast(Of String)().ToArray())
        g.ListBoxAdd.SetSelected(0, True)
        g.Button2.PerformClick()
        ' The added stalker is expected to get the section name esc_stalker_0001 and the stored
        ' script.
        Assert.Equal("esc_stalker_0001", g.TextBoxNazv_sekt.Text)
        Assert.Equal("[logic]" & vbCrLf & "active = walker", g.TextBoxScript.Text)
        g.ListBoxAdd.SetSelected(1, True)
        ' The menu item adds the selected library entry, as Button2 does.
        g.ДобавитьОбъектToolStripMenuItem.PerformClick()

        Dim h As Form1 = sohranit_i_otkryt(g)
        ' The file held 6 objects, and two were added, giving 8.
        Assert.Equal(8, h.kol_blokow_spawn)
        Assert.Equal(New String() {"stalker", "level_changer"}, New String() {h.entity(6), h.entity(7)})
        ' The added level changer's neizv_sect bytes are expected to equal those of object 4, from
        ' which its entry was stored.
        Assert.Equal(CType(h.neizv_sect(4), Byte()), CType(h.neizv_sect(7), Byte()))
        ' The added stalker's section body is expected to match object 0, the source of "neutral".
        Assert.Equal(CType(h.telo_sekt_01_02(0), Byte()), CType(h.telo_sekt_01_02(6), Byte()))
        ' game type and team, one value for all objects, are the file's own
        Assert.Equal(1S, h.razdelitel_koordinat)
    End Sub

    <Fact>
    Public Sub Cancel_stores_nothing_and_a_known_name_gets_the_message()
        Dim f As Form1 = otkryt()
        ' with no object selected nothing is asked or stored; the answer goes to the next Form2
        v_bazu(f, -1, "stalkers", "neutral")
        ' The count is expected to stay at 0 while the answer stays queued.
        Assert.Equal(0, f.kol_blokow_base)
        f.ListBox1.SetSelected(0, True)
        ' This Form2 takes the answer queued earlier, so "neutral" is stored and the file now
        ' exists.
        f.add_to_Base.PerformClick()
        Dim baza As Byte() = File.ReadAllBytes(Path.Combine(f.put_xrSpawner, "spawn.base"))
        otvetit(Sub(frm) CType(control(frm, "Cancel_Button"), Button).PerformClick())
        f.add_to_Base.PerformClick()
        ' Cancel is expected to leave spawn.base byte for byte the same and the count at 1.
        Assert.Equal(baza, File.ReadAllBytes(Path.Combine(f.put_xrSpawner, "spawn.base")))
        Assert.Equal(1, f.kol_blokow_base)

        Dim tekst As Func(Of String) = Nothing
        ' Inside the Form2 answer, the message box closer is queued before the answer for the next
        ' Form2. The queue is served in order, so the duplicate-name message is closed first and
        ' the retry gets "dog".
        otvetit(Sub(frm)
                    control(frm, "TextBoxNazv").Text = "neutral"
                    tekst = soobshchenie()
                    otvetit(Sub(frm2)
                                control(frm2, "TextBoxNazv").Text = "dog"
                                CType(control(frm2, "OK_Button"), Button).PerformClick()
                            End Sub)
                    CType(control(frm, "OK_Button"), Button).PerformClick()
                End Sub)
        f.ListBox1.SetSelected(1, True)
        f.add_to_Base.PerformClick()
        Assert.Equal("Объект с таким именем уже добавлен в базу - введите другое имя", tekst())
        ' Only the second name is expected to be stored after the duplicate is refused.
        Assert.Equal(New String() {"neutral", "dog"}, f.nazv_base.Take(f.kol_blokow_base).ToArray())
        ' "dog" was stored from object 1, so its entity is dog_weak.
        Assert.Equal("dog_weak", f.entity_base(1))
    End Sub

End Class
