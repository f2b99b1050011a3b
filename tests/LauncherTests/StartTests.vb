'The start, the ladder name, the options kept, the folders chosen, About, the portal link.
Public Class StartTests
    Inherits Ground

    <Fact>
    Public Sub StartListsMapsAIAndVersions()
        ' The TriggerLibs folder causes the warning asserted at the end of this test.
        Directory.CreateDirectory(Game & "TriggerLibs")
        Dim launcher As Main = Open()

        ' The Download entry comes first, and the maps follow in alphabetical order.
        Assert.Equal({"Download map from Server", "Four Winds.s2ma", "Open Plains.s2ma", "Sunken Isles.s2ma", "Twin Ridges.s2ma", "Unnamed.s2ma"}, Listed(launcher.cmb_maps))
        Assert.Equal({"Easy", "Hard", "Medium"}, Listed(launcher.cmb_diff))
        Assert.Equal({"Base16117", "Base16223"}, Listed(launcher.cmb_version))
        Assert.True(File.Exists(Bin & "Cache/loading.dds"))
        Assert.Equal({"TriggerLibs detected !" & vbNewLine & "Possible conflict between AI and Triggers. Use at your own risk."}, Said)
    End Sub

    <Fact>
    Public Sub StartWithoutLazyLaunchSaysSoAndCloses()
        ' An extra FPS=1 line is appended to the settings, and lazylaunch2.exe is renamed away;
        ' the Finally renames it back so the other tests still find it.
        Settings = ServerSettings & Offline & "FPS=1" & vbCrLf
        File.Move(Bin & "lazylaunch2.exe", Bin & "lazylaunch2.away")
        Try
            Dim launcher As Main = Open()
            Assert.Equal("Lazylaunch2.exe cannot be found!", Said.First())
            Assert.False(launcher.Visible)
            ' The launcher closes itself, yet settings.ini still holds the FPS=1 line.
            Assert.Contains("FPS=1", File.ReadAllLines(Bin & "settings.ini"))
        Finally
            File.Move(Bin & "lazylaunch2.away", Bin & "lazylaunch2.exe")
        End Try
    End Sub

    <Fact>
    Public Sub LadderNameIsAskedWhileNoneOrGuest()
        ' The ladder name is cleared, so the first start must ask for one; an empty reply with OK
        ' yields Guest.
        Ladder = Nothing
        Answer("|OK")
        Assert.Equal("Welcome, Guest", Open().txt_welcome.Text)
        Assert.Equal("Guest", Ladder)
        ' Main here is the form's default instance.
        Main.Close()

        ' Guest is asked again on the next start, and Rookie is kept.
        Answer("Rookie|OK")
        Assert.Equal("Welcome, Rookie", Open().txt_welcome.Text)
        Assert.Equal("Rookie", Ladder)
        Main.Close()

        Assert.Equal("Welcome, Rookie", Open().txt_welcome.Text)
        ' The third start asks nothing, so only the first two starts left messages, both starting
        ' with the registration notice.
        Assert.Equal(2, Said.Count)
        Assert.All(Said, Sub(text) Assert.StartsWith("Your game is not yet registered with our ladder.", text))
    End Sub

    <Fact>
    Public Sub OptionsAreKeptFromOneStartToTheNext()
        Dim launcher As Main = Open()
        launcher.chk_alttab.Checked = True
        launcher.chk_fps.Checked = True
        launcher.chk_window.Checked = True
        launcher.cmb_force.Text = "frFR"
        launcher.cmb_version.SelectedIndex = 1
        launcher.cmb_maps.SelectedItem = "Sunken Isles.s2ma"
        launcher.cmb_diff.SelectedItem = "Hard"
        Dim version As String = launcher.cmb_version.Text
        ' The internet option is turned on and then off, so the kept value is off.
        launcher.chk_internet.Checked = True
        Assert.True(launcher.btn_upload.Enabled)
        launcher.chk_internet.Checked = False
        Assert.False(launcher.btn_upload.Enabled)
        launcher.Close()

        launcher = Open()
        ' Confine, debug and texture were never set, so they must still be false after the
        ' restart.
        Assert.Equal({True, False, False, True, False, True, False}, {launcher.chk_alttab.Checked, launcher.chk_confine.Checked, launcher.chk_debug.Checked, launcher.chk_fps.Checked, launcher.chk_texture.Checked, launcher.chk_window.Checked, launcher.chk_internet.Checked})
        Assert.Equal({"frFR", version, "Sunken Isles.s2ma", "Hard"}, {launcher.cmb_force.Text, launcher.cmb_version.Text, launcher.cmb_maps.Text, launcher.cmb_diff.Text})
        launcher.chk_internet.Checked = True
        ' The internet option stays on but no map is selected, so the next start must find Upload
        ' disabled.
        launcher.cmb_maps.SelectedIndex = -1
        launcher.Close()

        Assert.False(Open().btn_upload.Enabled)
    End Sub

    <Fact>
    Public Sub ChosenFoldersAreKeptAndListed()
        Dim maps As String = Root & "more maps"
        Dim ai As String = Root & "more AI"
        Directory.CreateDirectory(maps)
        ' Overwrite is True so the copy does not fail if the file is already there.
        File.Copy(Game & "maps/Four Winds.s2ma", maps & "/Far Shore.s2ma", True)
        Directory.CreateDirectory(ai & "/Brutal")
        File.WriteAllText(ai & "/Brutal/Base.SC2Data", "AI Brutal")
        Dim launcher As Main = Open()
        launcher.chk_internet.Checked = True
        launcher.cmb_maps.SelectedItem = "Four Winds.s2ma"
        launcher.cmb_diff.SelectedItem = "Hard"

        launcher.FolderBrowserDialog1.SelectedPath = maps
        Answer("OK")
        Click(launcher.btn_selectmaps)
        ' The chosen folder replaces the map list, leaving only the Download entry and that
        ' folder's map; with no map selected, Play, restore and Upload are disabled.
        Assert.Equal({"Download map from Server", "Far Shore.s2ma"}, Listed(launcher.cmb_maps))
        Assert.Equal({False, False, False}, {launcher.btn_Play.Enabled, launcher.btn_restore.Enabled, launcher.btn_upload.Enabled})
        launcher.cmb_maps.SelectedItem = "Far Shore.s2ma"
        Assert.Equal({True, True, True}, {launcher.btn_Play.Enabled, launcher.btn_restore.Enabled, launcher.btn_upload.Enabled})
        launcher.FolderBrowserDialog1.SelectedPath = ai
        Answer("OK")
        ' Each subfolder of the chosen AI folder becomes a difficulty, and the previous selection
        ' is dropped, so Play and restore are disabled again.
        Click(launcher.btn_selectai)
        Assert.Equal({"Brutal"}, Listed(launcher.cmb_diff))
        Assert.Equal({False, False}, {launcher.btn_Play.Enabled, launcher.btn_restore.Enabled})
        launcher.Close()

        ' Reopening lists the same folders, so both choices were kept.
        launcher = Open()
        Assert.Equal({"Download map from Server", "Far Shore.s2ma"}, Listed(launcher.cmb_maps))
        Assert.Equal({"Brutal"}, Listed(launcher.cmb_diff))
    End Sub

    <Fact>
    Public Sub ReleaseLabelShowsContactsAndThanks()
        Dim launcher As Main = Open()
        Answer("OK")
        Click(launcher.label_release)
        ' Single also checks that the click showed exactly one message.
        Assert.StartsWith("Contact: ", Said.Single())
        Assert.Contains("Thanks to :", Said.Single())
    End Sub

    <Fact>
    Public Sub WelcomeLinkOpensThePortalPageForThisMachine()
        ' The browser log is deleted first, so Logged sees only this click.
        File.Delete(Bin & "browser.log")
        Dim launcher As Main = Open()
        Raise(launcher.txt_welcome, "OnLinkClicked", New LinkLabelLinkClickedEventArgs(launcher.txt_welcome.Links(0)))
        ' The expected address uses the first network interface's physical address, whose ToString
        ' gives the bytes as hex digits with no separators.
        Dim mac As String = Net.NetworkInformation.NetworkInterface.GetAllNetworkInterfaces()(0).GetPhysicalAddress().ToString()
        Assert.Equal({"http://portal.example/?mac=" & mac}, Logged("browser.log"))
        ' The launcher stays open after the link is followed.
        Assert.True(launcher.Visible)
    End Sub
End Class
