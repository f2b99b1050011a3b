'Map details, Play enabled, Play, Restore, replays and the player setup.
Public Class MapTests
    Inherits Ground

    <Fact>
    Public Sub ChosenMapShowsItsDetails()
        Dim launcher As Main = Open()
        ' Setting SelectedItem raises the selection events that fill in the details, so no click
        ' is needed.
        launcher.cmb_maps.SelectedItem = "Four Winds.s2ma"

        Dim minimap As New Bitmap(launcher.PicView.Image)
        Assert.Equal(New Size(64, 64), minimap.Size)
        ' The sample map's colour is Orange (255, 165, 0). The ranges allow for small shifts in
        ' the decoded pixel.
        Assert.InRange(minimap.GetPixel(32, 32).R, 230, 255)
        Assert.InRange(minimap.GetPixel(32, 32).G, 150, 180)
        Assert.Equal({"Four Winds", "Jane Mapper", "Four Winds, a map for 4 players by Jane Mapper.", "4 players"}, {launcher.txtbox_mapname.Text, launcher.txtbox_authorsname.Text, launcher.label_mapdesc.Text, launcher.txtbox_quickdesc.Text})
        ' "Jane Mapper" is not Blizzard Entertainment, so the non-Blizzard icon shows.
        Assert.Equal({False, True}, {launcher.img_blizzard_ico.Visible, launcher.img_nonblizz_ico.Visible})
        ' A 4-player map enables four of the six rows.
        Assert.Equal({True, True, True, True, False, False}, launcher.panel_type.Controls.Cast(Of Control)().Select(Function(row) row.Enabled))
        ' The start choices are Random, then one slot for each player, counting from 0.
        Assert.Equal({"Random", "Slot: 0", "Slot: 1", "Slot: 2", "Slot: 3"}, launcher.ComboBox18.Items.Cast(Of String)())

        launcher.cmb_maps.SelectedItem = "Open Plains.s2ma"
        ' Open Plains holds no Minimap.tga, so the download picture stands in.
        Assert.Equal(My.Resources.MAPS_download.Size, launcher.PicView.Image.Size)

        launcher.cmb_maps.SelectedItem = "Twin Ridges.s2ma"
        Assert.Equal({True, False}, {launcher.img_blizzard_ico.Visible, launcher.img_nonblizz_ico.Visible})
        ' Twin Ridges has 2 players, so two rows are enabled.
        Assert.Equal({True, True, False, False, False, False}, launcher.panel_race.Controls.Cast(Of Control)().Select(Function(row) row.Enabled))

        launcher.cmb_maps.SelectedItem = "Unnamed.s2ma"
        ' Unnamed has no GameStrings.txt. It does hold a Minimap.tga, yet the expected picture is
        ' MAPS_missing.
        Assert.Equal({"Error while reading.", "", "", ""}, {launcher.txtbox_mapname.Text, launcher.txtbox_authorsname.Text, launcher.label_mapdesc.Text, launcher.txtbox_quickdesc.Text})
        Assert.Equal(My.Resources.MAPS_missing.Size, launcher.PicView.Image.Size)
        Assert.Empty(Said)
    End Sub

    <Fact>
    Public Sub PlayIsEnabledOnlyWithAMapAndAnAI()
        Dim launcher As Main = Open()
        Assert.False(launcher.btn_Play.Enabled)
        launcher.cmb_maps.SelectedItem = "Twin Ridges.s2ma"
        Assert.True(launcher.btn_Play.Enabled)
        ' Clearing the difficulty disables Play.
        launcher.cmb_diff.SelectedIndex = -1
        Assert.False(launcher.btn_Play.Enabled)
        launcher.cmb_diff.SelectedItem = "Easy"
        ' With an AI chosen again, index 0 still leaves Play disabled.
        launcher.cmb_maps.SelectedIndex = 0
        Assert.False(launcher.btn_Play.Enabled)
    End Sub

    <Fact>
    Public Sub PlayWritesThePlayersAndStartsTheGame()
        Dim launcher As Main = Open()
        For Each box As CheckBox In {launcher.chk_alttab, launcher.chk_confine, launcher.chk_debug, launcher.chk_fps, launcher.chk_texture, launcher.chk_window}
            box.Checked = True
        Next
        launcher.cmb_maps.SelectedItem = "Four Winds.s2ma"
        launcher.cmb_diff.SelectedItem = "Hard"
        Choose(launcher.panel_type, "Player", "Computer", "Neutral", "Hostile")
        Choose(launcher.panel_color, "Red", "Blue", "Brown", "Random")
        Choose(launcher.panel_race, "Zerg", "Protoss", "Terran", "Random")
        Choose(launcher.panel_start, "Slot: 2", "Slot: 3", "Random", "Slot: 0")
        ' This drops anything said during setup, so only Play's boxes are checked.
        Said.Clear()
        Click(launcher.btn_Play)

        ' Each ticked box adds its flag after Ground's " --". The map path is quoted and uses a
        ' backslash before the file name.
        Assert.Equal("""" & Game & "maps\Four Winds.s2ma"" -- -alttabdisabled=1 -confinecursor=2 -trigdebug=1 -showfps=1 -noTextureLoading=1 -winkeydisabled=1", Launched())
        ' Play copies the chosen difficulty's Base.SC2Data over the mod's copy.
        Assert.Equal("AI Hard", File.ReadAllText(Game & "Mods/Liberty.SC2Mod/Base.SC2Data"))
        Dim players() As Byte = Records(Game & "maps/Four Winds.s2ma", "FourWinds")
        ' The fields are player, type, colour, race and start. Players count up from 2; types are
        ' Player 1, Computer 2, Neutral 3, Hostile 4; Red is 1, Blue 2 and Brown 12; "Slot: 2" is
        ' stored as 2; a race keeps its first four letters.
        Assert.Equal({2, 1, 1, "Zerg", 2}, Record(players, 0))
        Assert.Equal({3, 2, 2, "Prot", 3}, Record(players, 1))
        Assert.Equal({4, 3, 12, "Terr"}, Record(players, 2).Take(4))
        ' A Random start is only required to fall in 1 to 5. Below, a Random colour must fall in 0
        ' to 12 and a Random race stays "Rand".
        Assert.InRange(CInt(Record(players, 2)(4)), 1, 5)
        Assert.Equal({5, 4}, Record(players, 3).Take(2))
        Assert.InRange(CInt(Record(players, 3)(2)), 0, 12)
        Assert.Equal("Rand", Record(players, 3)(3))
        Assert.False(launcher.Visible)
        Assert.Empty(Said)
    End Sub

    <Fact>
    Public Sub PlayLengthensAMapInfoThatEndsAtThePlayerCount()
        Dim archive As New MpqLib.Mpq.CArchive(Game & "maps/Twin Ridges.s2ma")
        archive.ExportFile("MapInfo", Root & "MapInfo")
        Dim info() As Byte = File.ReadAllBytes(Root & "MapInfo")
        ' This cuts MapInfo just after the player count. For example, if ".dds" starts at 40, the
        ' count is at 40 + 4 + 33 = 77, so the first 78 bytes are kept.
        File.WriteAllBytes(Root & "MapInfo", info.Take(Text.Encoding.ASCII.GetString(info).IndexOf(".dds") + 4 + 33 + 1).ToArray())
        archive.ImportFile("MapInfo", Root & "MapInfo")
        archive.Close()
        Dim launcher As Main = Open()
        launcher.cmb_maps.SelectedItem = "Twin Ridges.s2ma"
        Choose(launcher.panel_race, "Terran", "Zerg")
        Click(launcher.btn_Play)

        Dim players() As Byte = Records(Game & "maps/Twin Ridges.s2ma", "TwinRidges")
        ' Records begins at the first player record. Play must rebuild the missing tail to 46
        ' bytes, enough for Record to read both players' fields.
        Assert.Equal(27 + 19, players.Length)
        Assert.Equal({2, "Terr"}, {Record(players, 0)(0), Record(players, 0)(3)})
        Assert.Equal({3, "Zerg"}, {Record(players, 1)(0), Record(players, 1)(3)})
    End Sub

    <Fact>
    Public Sub RestorePutsTheOriginalAIBackAndLogsOut()
        ' The mod starts with a changed AI, so the restore is visible.
        File.WriteAllText(Game & "Mods/Liberty.SC2Mod/Base.SC2Data", "AI Hard")
        Dim launcher As Main = Open()
        launcher.cmb_maps.SelectedItem = "Twin Ridges.s2ma"
        Answer("OK")
        Click(launcher.btn_restore)

        Assert.Equal("AI original", File.ReadAllText(Game & "Mods/Liberty.SC2Mod/Base.SC2Data"))
        ' Restore clears the ladder name to "", which logs the user out.
        Assert.Equal("", Ladder)
        Assert.Equal({"All original files restored !"}, Said)
        Assert.False(launcher.Visible)
    End Sub

    <Fact>
    Public Sub PlayReplayStartsTheGameWithIt()
        Dim replay As String = Root & "duel one.SC2Replay"
        File.WriteAllText(replay, "replay")
        Dim launcher As Main = Open()
        ' The space in the replay's name checks that the path is quoted. The reply types the path
        ' into the file box and presses Open.
        Answer(replay & "|Open")
        Click(launcher.btn_playreplay)
        Assert.Equal("-r """ & replay & """ --", Launched())
    End Sub

    <Fact>
    Public Sub PlayerSetupPaintsColoursShowsRacesAndWarnsOfSharedStarts()
        Dim launcher As Main = Open()
        launcher.cmb_maps.SelectedItem = "Four Winds.s2ma"
        launcher.ComboBox11.SelectedItem = "Red"
        Assert.Equal(Color.Red.ToArgb(), launcher.PictureBox11.BackColor.ToArgb())
        Dim icon As Image = launcher.PictureBox1.Image
        launcher.ComboBox1.SelectedItem = "Zerg"
        Assert.NotSame(icon, launcher.PictureBox1.Image)

        Answer("OK")
        ' The warning's OK is queued before the second box picks the same slot as the first.
        launcher.ComboBox13.SelectedItem = "Slot: 1"
        launcher.ComboBox14.SelectedItem = "Slot: 1"
        Assert.Equal({"Start location conflict with slot: Slot: 1 !"}, Said)
    End Sub

    'Chooses in each row's box, the rows taken top down as they stand on the screen
    Private Shared Sub Choose(ByVal panel As Panel, ByVal ParamArray choices() As String)
        ' Controls order is not screen order, hence the sort by Top. Every control in the panel
        ' must be a ComboBox, or Cast throws.
        Dim rows() As ComboBox = panel.Controls.Cast(Of ComboBox)().OrderBy(Function(box) box.Top).ToArray()
        For row As Integer = 0 To choices.Length - 1
            rows(row).SelectedItem = choices(row)
        Next
    End Sub

    'The line the stand-in launcher logged, without its own name, once it has run
    Private Shared Function Launched() As String
        ' Single requires exactly one launch. Logged waits up to about ten seconds for the log to
        ' appear.
        Dim line As String = Logged("lazylaunch2.log").Single()
        ' Environment.CommandLine starts with the program's own path, which is cut off.
        Return line.Substring(line.IndexOf("lazylaunch2.exe ") + "lazylaunch2.exe ".Length)
    End Function

    'The player records of a map's MapInfo: they follow player 0's record, 26 bytes after the count
    Private Shared Function Records(ByVal map As String, ByVal texture As String) As Byte()
        Dim archive As New MpqLib.Mpq.CArchive(map)
        archive.ExportFile("MapInfo", Root & "MapInfo")
        Assert.True(archive.FileExists("Assets\Textures\" & texture & ".dds"))
        archive.Close()
        Dim info() As Byte = File.ReadAllBytes(Root & "MapInfo")
        ' This is the index of the player count, e.g. 77 when ".dds" starts at 40.
        Dim count As Integer = Text.Encoding.ASCII.GetString(info).IndexOf(".dds") + 4 + 33
        ' Play is expected to leave 3 at byte 4 of player 0's record, which GameInstall wrote as
        ' 0.
        Assert.Equal(3, info(count + 1 + 4))
        ' It skips the count byte and player 0's 25 bytes: 1 + 25 = 26.
        Return info.Skip(count + 26).ToArray()
    End Function

    'A record's player, type, colour, race and start
    Private Shared Function Record(ByVal players() As Byte, ByVal index As Integer) As Object()
        ' Records are 27 bytes each. The fields sit at offsets 1, 2, 6, 10 to 13 and 18, where
        ' GameInstall writes them.
        Dim at As Integer = index * 27
        Return {CInt(players(at + 1)), CInt(players(at + 2)), CInt(players(at + 6)), Text.Encoding.ASCII.GetString(players, at + 10, 4), CInt(players(at + 18))}
    End Function
End Class
