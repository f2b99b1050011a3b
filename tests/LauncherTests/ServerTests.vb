'With the stand-in servers: the internet check, rating and votes, upload, download and Play's ladder report.
Public Class ServerTests
    Inherits Ground

    ''' <summary>
    ''' Folder under the served root where uploads land and downloads are listed from; the
    ''' constructor empties it so each test starts with no server maps.
    ''' </summary>
    Private ReadOnly ServerMaps As String = Served & "ftp/www/maps/"

    ''' <summary>
    ''' xUnit builds a new instance for every test, so this runs before each one: it switches to the
    ''' server settings and clears ladder.log and the server maps, which keeps the single-line and
    ''' empty-folder assertions below true.
    ''' </summary>
    Public Sub New()
        Settings = ServerSettings
        File.Delete(Served & "ladder.log")
        For Each map As String In Directory.GetFiles(ServerMaps)
            File.Delete(map)
        Next
    End Sub

    <Fact>
    Public Sub InternetCheckKeepsTheServersOnOrOff()
        Dim launcher As Main = Open()
        launcher.cmb_maps.SelectedItem = "Sunken Isles.s2ma"
        ' With the internet option on, choosing a map enables Upload, shows the popularity bar and
        ' brings up no message.
        Assert.Equal({True, True, True}, {launcher.chk_internet.Checked, launcher.btn_upload.Enabled, launcher.progressbar_pop.Visible})
        Assert.Empty(Said)

        ' The web address is saved and pointed at port 1 on loopback, so the next map lookup
        ' fails; the Finally restores it even if the selection throws, so later tests keep the
        ' working address.
        Dim service As String = Web_URL
        Web_URL = "http://127.0.0.1:1/"
        Answer("OK")
        Try
            launcher.cmb_maps.SelectedItem = "Four Winds.s2ma"
        Finally
            Web_URL = service
        End Try
        Assert.Equal({"Host unreachable, connection to server has been disabled."}, Said)
        Assert.Equal({False, False}, {launcher.chk_internet.Checked, launcher.btn_upload.Enabled})
        launcher.Close()

        ' Reopening shows the failure was kept: the internet option is still off, the bar stays
        ' hidden, and Said still holds only the earlier message.
        launcher = Open()
        launcher.cmb_maps.SelectedItem = "Sunken Isles.s2ma"
        Assert.Equal({False, False, False}, {launcher.chk_internet.Checked, launcher.btn_upload.Enabled, launcher.progressbar_pop.Visible})
        Assert.Single(Said)
    End Sub

    <Fact>
    Public Sub VoteIsCountedAndRated()
        Dim launcher As Main = Open()
        launcher.cmb_maps.SelectedItem = "Twin Ridges.s2ma"
        ' A map nobody has voted on yet starts at 0.
        Assert.Equal(0, launcher.progressbar_pop.Value)
        Dim stars() As PictureBox = {launcher.img_star_10, launcher.img_star_20, launcher.img_star_30, launcher.img_star_40, launcher.img_star_50}
        ' Images are compared by reference with Is, so the originals are captured before hovering.
        Dim unlit() As Image = stars.Select(Function(star) star.Image).ToArray()
        Raise(launcher.img_star_30, "OnMouseMove", New MouseEventArgs(MouseButtons.None, 0, 5, 5, 0))
        ' Hovering the third star replaces the images of stars one to three and leaves stars four
        ' and five as they were.
        Assert.Equal({False, False, False, True, True}, stars.Select(Function(star, index) star.Image Is unlit(index)))
        Dim lit() As Image = stars.Select(Function(star) star.Image).ToArray()
        Raise(launcher.img_star_30, "OnMouseLeave", EventArgs.Empty)
        Assert.All(stars.Select(Function(star, index) star.Image Is lit(index)), Sub(same) Assert.False(same))

        Answer("OK")
        ' The star fields run from 10 to 50, so the fourth star is a vote of 40.
        Click(launcher.img_star_40)
        Assert.Equal({"Your vote has been counted."}, Said)
        ' Switching away and back reloads the rating, and 40 shows the one vote became the whole
        ' rating.
        launcher.cmb_maps.SelectedItem = "Four Winds.s2ma"
        launcher.cmb_maps.SelectedItem = "Twin Ridges.s2ma"
        Assert.Equal(40, launcher.progressbar_pop.Value)
    End Sub

    <Fact>
    Public Sub UploadSendsTheMapOnlyAfterYes()
        Dim launcher As Main = Open()
        'Internet off and on: Upload only with a map chosen, not with nothing or the Download entry
        For Each entry As Integer In {-1, 0, launcher.cmb_maps.Items.IndexOf("Four Winds.s2ma")}
            launcher.cmb_maps.SelectedIndex = entry
            launcher.chk_internet.Checked = False
            launcher.chk_internet.Checked = True
            Assert.Equal(entry > 0, launcher.btn_upload.Enabled)
        Next
        Answer("No")
        Click(launcher.btn_upload)
        Assert.Empty(Directory.GetFiles(ServerMaps))

        ' Two replies this time: Yes to confirm the upload, then OK for the messages that follow.
        Answer("Yes", "OK")
        Click(launcher.btn_upload)
        Dim map() As Byte = File.ReadAllBytes(Game & "maps/Four Winds.s2ma")
        Assert.Equal(map, File.ReadAllBytes(ServerMaps & "Four Winds.s2ma"))
        ' Index 0 holds the message from the declined upload, so the size and success messages are
        ' at 1 and 2.
        Assert.Contains("Map file size: " & map.Length & " bytes", Said(1))
        Assert.Equal("Map has been uploaded.", Said(2))
    End Sub

    <Fact>
    Public Sub DownloadSavesTheChosenServerMap()
        ' Copying a local map to the server under a new name makes it exist only on the server.
        File.Copy(Game & "maps/Sunken Isles.s2ma", ServerMaps & "Coral Reef.s2ma")
        Dim launcher As Main = Open()
        ' The reply names the server file and then the button; Cancel must leave the game's maps
        ' folder untouched.
        Answer("Coral Reef.s2ma|Cancel")
        Click(launcher.btn_download)
        Assert.False(File.Exists(Game & "maps/Coral Reef.s2ma"))

        Answer("Coral Reef.s2ma|OK")
        Click(launcher.btn_download)
        Assert.Equal(File.ReadAllBytes(ServerMaps & "Coral Reef.s2ma"), File.ReadAllBytes(Game & "maps/Coral Reef.s2ma"))
        Assert.Contains("Coral Reef.s2ma", Listed(launcher.cmb_maps))

        Dim server As String = FTP_IP
        ' Port 1 on loopback makes the FTP connection fail; Last is used because Said still holds
        ' the earlier messages.
        FTP_IP = "ftp://127.0.0.1:1/www/"
        Answer("OK")
        Try
            Click(launcher.btn_download)
        Finally
            FTP_IP = server
        End Try
        Assert.Equal("Host unreachable, connection to server has been disabled.", Said.Last())
    End Sub

    <Fact>
    Public Sub PlayIsReportedToTheLadder()
        Dim launcher As Main = Open()
        launcher.cmb_maps.SelectedItem = "Four Winds.s2ma"
        launcher.cmb_diff.SelectedItem = "Medium"
        Click(launcher.btn_Play)
        ' The ladder line carries the map name without its extension; \S* also accepts an empty
        ' mac value.
        Assert.Matches("^name=Tester maps=Four Winds race=Random diff=Medium mac=\S*$", File.ReadAllLines(Served & "ladder.log").Single())
    End Sub
End Class
