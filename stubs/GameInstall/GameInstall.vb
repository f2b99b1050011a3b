'Stand-in for the game's installer: lays out a game folder as the launcher reads it (maps, AI difficulties
'with the original AI\Base.SC2Data, Versions\Base<number>, Mods\Liberty.SC2Mod) with sample maps made with
'the stand-in archive, and records InstallPath under the game's registry key (Mono's registry, found at
'MONO_REGISTRY_PATH), leaving a ladder name already there alone.   Usage: GameInstall.exe <folder>
Public Module GameInstall
    Public Const GameKey As String = "HKEY_LOCAL_MACHINE\SOFTWARE\Blizzard Entertainment\StarCraft II"

    Sub Main(ByVal args() As String)
        Lay(args(0))
    End Sub

    Public Sub Lay(ByVal folder As String)
        Dim root As String = Path.GetFullPath(folder).TrimEnd("/"c) & "/"
        For Each difficulty As String In {"Easy", "Medium", "Hard"}
            Directory.CreateDirectory(root & "AI/" & difficulty)
            File.WriteAllText(root & "AI/" & difficulty & "/Base.SC2Data", "AI " & difficulty)
        Next
        File.WriteAllText(root & "AI/Base.SC2Data", "AI original")
        Directory.CreateDirectory(root & "Versions/Base16117")
        Directory.CreateDirectory(root & "Versions/Base16223")
        Directory.CreateDirectory(root & "Mods/Liberty.SC2Mod")
        File.Copy(root & "AI/Base.SC2Data", root & "Mods/Liberty.SC2Mod/Base.SC2Data", True)

        Directory.CreateDirectory(root & "maps")
        MakeMap(root & "maps/Twin Ridges.s2ma", "Twin Ridges", "Blizzard Entertainment", 2, "Green")
        MakeMap(root & "maps/Four Winds.s2ma", "Four Winds", "Jane Mapper", 4, "Orange")
        MakeMap(root & "maps/Sunken Isles.s2ma", "Sunken Isles", "Isle Crafter", 3, "Blue")
        MakeMap(root & "maps/Unnamed.s2ma", Nothing, Nothing, 2, "Gray")
        MakeMap(root & "maps/Open Plains.s2ma", "Open Plains", "Plain Builder", 5, Nothing)

        Microsoft.Win32.Registry.SetValue(GameKey, "InstallPath", root)
    End Sub

    'A map holds its MapInfo, minimap texture name and player records, where a colour is given a
    'Minimap.tga and, where a name is given, the enUS GameStrings.txt with its DocInfo lines.
    Private Sub MakeMap(ByVal map As String, ByVal name As String, ByVal author As String, ByVal players As Integer, ByVal color As String)
        Dim work As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(work)
        File.Delete(map)
        Dim archive As New MpqLib.Mpq.CArchive(map)

        'MapInfo: header, "Assets\Textures\<name>.dds", 33 bytes on to the player count (player 0 and the
        'players), then player 0's record of 25 bytes and one of 27 bytes per player
        Dim info As New List(Of Byte)(Encoding.ASCII.GetBytes("IpaM"))
        info.AddRange({&H17, 0, 0, 0})
        info.AddRange(Encoding.ASCII.GetBytes("Assets\Textures\" & Path.GetFileNameWithoutExtension(map).Replace(" ", "") & ".dds"))
        info.AddRange(New Byte(33) {})
        info(info.Count - 1) = players + 1
        info.AddRange(New Byte(24) {})
        For player As Integer = 1 To players
            Dim record(26) As Byte
            record(1) = player : record(2) = 1 : record(6) = player
            Encoding.ASCII.GetBytes("Rand").CopyTo(record, 10)
            record(18) = player
            info.AddRange(record)
        Next
        File.WriteAllBytes(work & "/MapInfo", info.ToArray())
        archive.ImportFile("MapInfo", work & "/MapInfo")

        'Minimap.tga: an uncompressed 64 x 64 true-colour TGA in one colour
        If color IsNot Nothing Then
            Dim tone As Drawing.Color = Drawing.Color.FromName(color)
            Dim tga As New List(Of Byte)({0, 0, 2, 0, 0, 0, 0, 0, 0, 0, 0, 0, 64, 0, 64, 0, 24, 0})
            For pixel As Integer = 1 To 64 * 64
                tga.AddRange({tone.B, tone.G, tone.R})
            Next
            File.WriteAllBytes(work & "/Minimap.tga", tga.ToArray())
            archive.ImportFile("Minimap.tga", work & "/Minimap.tga")
        End If

        If name IsNot Nothing Then
            File.WriteAllText(work & "/GameStrings.txt", "DocInfo/Name=" & name & vbCrLf & "DocInfo/Author=" & author & vbCrLf & _
                              "DocInfo/DescLong=" & name & ", a map for " & players & " players by " & author & "." & vbCrLf & _
                              "DocInfo/DescShort=" & players & " players" & vbCrLf)
            archive.ImportFile("enUS.SC2Data\LocalizedData\GameStrings.txt", work & "/GameStrings.txt")
        End If
        archive.Close()
        Directory.Delete(work, True)
    End Sub
End Module
