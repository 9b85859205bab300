Imports System.IO
Imports System.Reflection

' The forms share one screen and the program's default instances, so the tests run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Module Helpers

    ''' <summary>
    ''' A fresh default instance of Form1 (the one Dialog1 and Form2 write to), shown. Its working
    ''' folder is papka, or a new temporary folder that holds the stand-in's all.spawn.
    ''' </summary>
    Public Function glavnaya(Optional ByVal papka As String = Nothing) As Form1
        Global.xrSpawner.My.MyProject.Forms.Form1 = Nothing
        Dim f As Form1 = Global.xrSpawner.My.MyProject.Forms.Form1
        f.Show()
        If papka Is Nothing Then
            papka = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
            Directory.CreateDirectory(papka)
            Game.write_all_spawn(Path.Combine(papka, "all.spawn"))
            File.WriteAllLines(Path.Combine(papka, "xrSpawner.ini"), {Path.Combine(papka, "quick.sav"), "False"})
        End If
        f.put_xrSpawner = papka
        Return f
    End Function

    ''' <summary>
    ''' Файл → Открыть "all.spawn" from the working folder, the file dialog answered with knopka.
    ''' </summary>
    Public Function otkryt(Optional ByVal f As Form1 = Nothing, Optional ByVal knopka As String = "Open") As Form1
        If f Is Nothing Then f = glavnaya()
        Directory.SetCurrentDirectory(f.put_xrSpawner)
        otvetit(Sub(frm)
                    frm.Controls.OfType(Of ComboBox)().Last(Function(c) c.GetType() Is GetType(ComboBox)).Text = Path.Combine(f.put_xrSpawner, "all.spawn")
                    frm.Controls.OfType(Of Button)().First(Function(b) b.Text = knopka).PerformClick()
                End Sub)
        f.open_all_spawn.PerformClick()
        Return f
    End Function

    ''' <summary>
    ''' Saves, then opens the file again in a new window.
    ''' </summary>
    Public Function sohranit_i_otkryt(ByVal f As Form1) As Form1
        f.save_spawn.PerformClick()
        Return otkryt(glavnaya(f.put_xrSpawner))
    End Function

    ''' <summary>
    ''' A typed key: WM_CHAR to the text box, which raises KeyPress and then puts the character in Text.
    ''' </summary>
    Public Sub nazhat(ByVal tb As TextBox, ByVal klavisha As Char)
        GetType(Control).GetMethod("WndProc", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(tb, New Object() {Message.Create(tb.Handle, &H102, New IntPtr(AscW(klavisha)), IntPtr.Zero)})
    End Sub

    ' The answers not given yet, in the order they were asked. Each timer waits for its turn: a timer
    ' that ticked while no dialog was open is due later than one started after it.
    Private otvety As New List(Of Action(Of Form))

    ''' <summary>
    ''' Answers the next dialog or message box that opens (while a modal loop runs) with deistvie.
    ''' </summary>
    Public Sub otvetit(ByVal deistvie As Action(Of Form))
        otvety.Add(deistvie)
        Dim t As New Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               If otvety(0) IsNot deistvie Then Exit Sub
                               For Each frm As Form In Application.OpenForms.Cast(Of Form)().ToArray()
                                   If Not TypeOf frm Is Form1 AndAlso frm.Visible Then
                                       t.Stop()
                                       otvety.RemoveAt(0)
                                       deistvie(frm)
                                       Exit For
                                   End If
                               Next
                           End Sub
        t.Start()
    End Sub

    ''' <summary>
    ''' Редактирование → "Добавить объект в базу..." for object ob (-1: none), answered in Form2 with OK.
    ''' </summary>
    Public Sub v_bazu(ByVal f As Form1, ByVal ob As Integer, ByVal gruppa As String, ByVal nazv As String)
        f.ListBox1.SelectedIndex = ob
        otvetit(Sub(frm)
                    CType(frm, Form2).ComboBoxAddGroup.Text = gruppa
                    control(frm, "TextBoxNazv").Text = nazv
                    CType(control(frm, "OK_Button"), Button).PerformClick()
                End Sub)
        f.add_to_Base.PerformClick()
    End Sub

    ''' <summary>
    ''' Closes the next message box, and gives its text (Mono's MessageBoxForm keeps it in msgbox_text).
    ''' </summary>
    Public Function soobshchenie() As Func(Of String)
        Dim tekst As String = Nothing
        otvetit(Sub(frm)
                    tekst = frm.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(frm)
                    frm.Close()
                End Sub)
        Return Function() tekst
    End Function

    Public Function control(ByVal frm As Form, ByVal name As String) As Control
        Return frm.Controls.Find(name, True)(0)
    End Function

End Module
