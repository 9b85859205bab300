' The game's plain stand-in. S.T.A.L.K.E.R. Shadow of Chernobyl writes all.spawn and the quick
' saves; it can't be had here, so this program writes a small all.spawn and a quick save in the
' formats of shared/spawn-format.md, for trying xrSpawner and for its tests.
' Use: game.exe <all.spawn> <quick.sav> <x> <z> <y>   (the actor's position in the save)
Imports System.IO
Imports System.Text

Public Module Game

    Private Declare Function lzo1x_1_compress Lib "lzo2" (ByVal src As Byte(), ByVal src_len As IntPtr, ByVal dst As Byte(), ByRef dst_len As IntPtr, ByVal wrkmem As Byte()) As Integer

    Sub Main(ByVal args As String())
        write_all_spawn(args(0))
        write_sav(args(1), CSng(Val(args(2))), CSng(Val(args(3))), CSng(Val(args(4))))
    End Sub

    Private Function chunk(ByVal id As Integer, ByVal body As Byte()) As Byte()
        Dim ms As New MemoryStream
        Dim w As New BinaryWriter(ms)
        w.Write(id) : w.Write(body.Length) : w.Write(body)
        Return ms.ToArray()
    End Function

    Private Function stringZ(ByVal s As String) As Byte()
        Return Encoding.ASCII.GetBytes(s & Chr(0))
    End Function

    Private Function floats(ByVal ParamArray f As Single()) As Byte()
        Dim ms As New MemoryStream
        Dim w As New BinaryWriter(ms)
        For Each v As Single In f
            w.Write(v)
        Next
        Return ms.ToArray()
    End Function

    Private Function concat(ByVal ParamArray parts As Byte()()) As Byte()
        Dim ms As New MemoryStream
        For Each p As Byte() In parts
            ms.Write(p, 0, p.Length)
        Next
        Return ms.ToArray()
    End Function

    ''' <summary>A spawn packet from M_SPAWN on, as the game keeps it in all.spawn and in a save.</summary>
    Private Function spawn_packet(ByVal index As Short, ByVal section As String, ByVal name As String, ByVal pos As Single(), ByVal dir As Single(),
                                  ByVal level As Short, ByVal custom As String, ByVal story As Integer, ByVal visual As String, ByVal class_data As Byte()) As Byte()
        Dim ms As New MemoryStream
        Dim w As New BinaryWriter(ms)
        w.Write(CShort(1)) : w.Write(stringZ(section)) : w.Write(stringZ(name))
        w.Write(CByte(1)) : w.Write(CByte(0))
        w.Write(floats(pos)) : w.Write(floats(dir))
        w.Write(CShort(-1)) : w.Write(CShort(-1)) : w.Write(CShort(-1)) : w.Write(CShort(-1))
        w.Write(CShort(33)) : w.Write(CShort(124))
        w.Write(CShort(6)) : w.Write(CShort(0))
        w.Write(index)
        Dim state As Byte() = concat(BitConverter.GetBytes(level), floats(0.0F), BitConverter.GetBytes(1), BitConverter.GetBytes(1000 + CInt(index)),
                                     BitConverter.GetBytes(-1), stringZ(custom), BitConverter.GetBytes(story), BitConverter.GetBytes(-1),
                                     If(visual Is Nothing, New Byte() {}, stringZ(visual)), class_data)
        w.Write(CShort(state.Length + 2)) : w.Write(state)
        Return ms.ToArray()
    End Function

    ''' <summary>One object block: index chunk, then the spawn and update packets.</summary>
    Private Function object_block(ByVal index As Short, ByVal spawn As Byte(), ByVal update As Byte()) As Byte()
        Dim sp As Byte() = concat(BitConverter.GetBytes(CShort(spawn.Length)), spawn)
        Dim up As Byte() = concat(BitConverter.GetBytes(CShort(update.Length)), update)
        Return chunk(index, concat(chunk(0, BitConverter.GetBytes(index)), chunk(1, concat(chunk(0, sp), chunk(1, up)))))
    End Function

    Private Function update_packet(ByVal head As Byte(), ByVal pos As Single(), ByVal dir As Single(), ByVal tail As Byte()) As Byte()
        Return concat(New Byte() {0, 0}, head, floats(pos), If(dir Is Nothing, New Byte() {}, floats(dir)), tail)
    End Function

    Public Sub write_all_spawn(ByVal path As String)
        Dim objects As New List(Of Byte())
        Dim p0 As Single() = {-205.5F, -20.25F, -145.75F}, d0 As Single() = {0.0F, 1.5707964F, 0.0F}
        ' update packet of 42 bytes or more: head, position, direction, tail
        objects.Add(object_block(0, spawn_packet(0, "stalker", "esc_stalker_0001", p0, d0, 0, "[logic]" & vbCrLf & "active = walker", -1, "actors\stalker_neutral\stalker_neutral_1", New Byte() {1, 2, 3, 4}),
                                 update_packet(New Byte() {0, 0, 128, 63, 0, 0, 0, 0, 0}, p0, d0, New Byte() {9, 9, 9, 9, 9, 9, 9, 9})))
        Dim p1 As Single() = {-190.0F, -21.5F, -140.0F}, d1 As Single() = {0.0F, 0.0F, 0.0F}
        ' update packet of 25 bytes: a 3-byte head
        objects.Add(object_block(1, spawn_packet(1, "dog_weak", "esc_dog_0001", p1, d1, 79, "", -1, "monsters\dog\dog_red", New Byte() {5, 6}),
                                 update_packet(New Byte() {2}, p1, Nothing, New Byte() {7, 7, 7, 7, 7, 7, 7, 7, 7, 7})))
        Dim p2 As Single() = {120.0F, 0.5F, 33.25F}
        ' update packet of 13 bytes or less: kept whole
        objects.Add(object_block(2, spawn_packet(2, "wpn_ak74", "gar_wpn_ak74_0001", p2, d1, 252, "", 4501, "weapons\ak74\wpn_ak74", New Byte() {30, 0, 0, 0}),
                                 New Byte() {0, 0, 1, 2, 3, 4, 5, 6, 7, 8, 9, 10}))
        ' a restrictor: no visual, its next byte is the shape count
        Dim sphere As Byte() = concat(New Byte() {1, 0}, floats(0.0F, 0.0F, 0.0F, 5.0F), New Byte() {0})
        objects.Add(object_block(3, spawn_packet(3, "space_restrictor", "esc_restrictor_0001", {-180.0F, -22.0F, -130.0F}, d1, 4, "", -1, Nothing, sphere),
                                 New Byte() {0, 0}))
        ' a level changer to the garbage
        Dim box As Byte() = concat(New Byte() {1, 1}, floats(1, 0, 0, 0, 2, 0, 0, 0, 3, 0, 0, 0), New Byte() {0},
                                   BitConverter.GetBytes(CShort(252)), BitConverter.GetBytes(38000), floats(110.0F, 1.0F, 30.0F), floats(0.0F, 3.1415927F, 0.0F),
                                   stringZ("l02_garbage"), stringZ("gar_start"), New Byte() {1})
        objects.Add(object_block(4, spawn_packet(4, "level_changer", "esc_level_changer_0000", {-150.0F, -19.0F, 400.0F}, d1, 0, "", -1, Nothing, box),
                                 New Byte() {0, 0}))
        Dim p5 As Single() = {130.5F, 0.25F, 40.0F}
        ' update packet between 14 and 41 bytes: head, position, tail
        objects.Add(object_block(5, spawn_packet(5, "physic_object", "gar_barrel_0001", p5, d1, 252, "", -1, "physics\barrel\barrel", New Byte() {0, 0, 0, 0}),
                                 update_packet(New Byte() {0, 0, 128, 63, 0, 0, 0, 0, 0}, p5, Nothing, New Byte() {1, 2, 3, 4, 5, 6, 7})))

        Dim blocks As New MemoryStream
        For Each b As Byte() In objects
            blocks.Write(b, 0, b.Length)
        Next
        Dim header As Byte() = concat(BitConverter.GetBytes(6), New Byte(31) {}, BitConverter.GetBytes(objects.Count), BitConverter.GetBytes(2))
        Dim spawn As Byte() = concat(chunk(0, BitConverter.GetBytes(objects.Count)), chunk(1, blocks.ToArray()), chunk(2, New Byte() {0, 0, 1, 0, 0, 0, 128, 63}))
        Dim artefacts As Byte() = {1, 0, 0, 0, 0, 0, 160, 64}
        Dim paths As New List(Of Byte())
        paths.Add(game_path("esc_stalker_0001_walk", {"wp00", "wp01", "wp02"}, -205.0F, 0))
        paths.Add(game_path("gar_dog_0001_home", {"home", "home_2"}, 125.0F, 252))
        Dim games As New MemoryStream
        For n As Integer = 0 To paths.Count - 1
            Dim c As Byte() = chunk(n, paths(n))
            games.Write(c, 0, c.Length)
        Next
        Dim game As Byte() = concat(chunk(0, BitConverter.GetBytes(paths.Count)), chunk(1, games.ToArray()))
        File.WriteAllBytes(path, concat(chunk(0, header), chunk(1, spawn), chunk(2, artefacts), chunk(3, game)))
    End Sub

    ''' <summary>A patrol path whose points stand 2 apart along the first axis from x.</summary>
    Private Function game_path(ByVal name As String, ByVal points As String(), ByVal x As Single, ByVal level As Short) As Byte()
        Dim ms As New MemoryStream
        For n As Integer = 0 To points.Length - 1
            Dim body As Byte() = concat(stringZ(points(n)), floats(x + 2 * n, 0.5F, -10.0F * n), BitConverter.GetBytes(1), BitConverter.GetBytes(500 + n), BitConverter.GetBytes(level))
            Dim c As Byte() = chunk(n, concat(chunk(0, BitConverter.GetBytes(n)), chunk(1, body)))
            ms.Write(c, 0, c.Length)
        Next
        Dim links As Byte() = chunk(2, concat(BitConverter.GetBytes(0), BitConverter.GetBytes(1), BitConverter.GetBytes(1), BitConverter.GetBytes(1.0F)))
        Return concat(chunk(0, stringZ(name)), chunk(1, concat(chunk(0, BitConverter.GetBytes(points.Length)), chunk(1, ms.ToArray()), links)))
    End Function

    ''' <summary>A quick save: header, then the objects' spawn packets packed with LZO1X.</summary>
    Public Sub write_sav(ByVal path As String, ByVal x As Single, ByVal z As Single, ByVal y As Single)
        Dim d As Single() = {0.0F, 0.0F, 0.0F}
        Dim dog As Byte() = spawn_packet(1, "dog_weak", "esc_dog_0001", {-190.0F, -21.5F, -140.0F}, d, 0, "", -1, "monsters\dog\dog_red", New Byte() {5, 6})
        Dim actor As Byte() = spawn_packet(0, "actor", "single_player", {x, z, y}, d, 0, "", -1, "actors\stalker_hero\stalker_hero_1", New Byte() {0, 0, 0, 0})
        Dim data As Byte() = concat(New Byte(63) {}, BitConverter.GetBytes(CShort(dog.Length)), dog, BitConverter.GetBytes(CShort(actor.Length)), actor, New Byte(31) {})
        Dim packed As Byte() = New Byte(data.Length + data.Length \ 16 + 64 + 3 - 1) {}
        Dim packed_len As IntPtr
        lzo1x_1_compress(data, New IntPtr(data.Length), packed, packed_len, New Byte(65535) {})
        Dim w As New BinaryWriter(File.Create(path))
        w.Write(-1) : w.Write(6) : w.Write(data.Length)
        w.Write(packed, 0, packed_len.ToInt32())
        w.Close()
    End Sub

End Module
