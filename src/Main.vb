Imports System.ComponentModel
Imports System.IO
Imports System.IO.Directory
Imports System.IO.File
Imports MagickNet
Imports System.Net

Public Class Main

#Region "Form1.vb"
    ''' <summary>
    ''' playerCount holds the player count read from MapInfo, capped at the slot panel count plus
    ''' one. next_cursor is a byte offset into MapInfo that ReadingMapInfo sets and btn_Play_Click
    ''' advances while rewriting the player block, so Play always works from the last map
    ''' selection's parse.
    ''' </summary>
    Private playerCount, next_cursor As Integer
    Private minimap_name As String
    ''' <summary>
    ''' Start-location texts currently chosen across panel_start, rebuilt on every start combobox
    ''' change and used to detect two slots picking the same location.
    ''' </summary>
    Private ReadOnly Slot As New ArrayList
    ''' <summary>
    ''' HTML keeps the last server response; mac keeps the physical address captured at load, later
    ''' sent with the launch report and the portal link.
    ''' </summary>
    Private HTML, mac As String
    ''' <summary>
    ''' Set only after LoadSettings finishes during load, so a close that happens earlier (such as
    ''' the missing launcher case) skips SaveSettings instead of writing unloaded values.
    ''' </summary>
    Private settings_loaded As Boolean

    ''' <summary>
    ''' Load runs its steps in order: folder paths are set before MapsLoad and AILoad, because both
    ''' call cmb_maps_SelectedIndexChanged, which reads those paths. Settings load last and only
    ''' then is settings_loaded raised.
    ''' </summary>
    Public Sub Form1_Load() Handles MyBase.Load
        Me.Show() 'Fix random crash
        Application.DoEvents()

        Dim theCombobox As ComboBox
        Dim nics() As System.Net.NetworkInformation.NetworkInterface = System.Net.NetworkInformation.NetworkInterface.GetAllNetworkInterfaces()
        ' Only the first interface returned is used, because of Exit For. On Windows, where
        ' Environment.NewLine is CR LF, the Replace strips the leading newline so mac holds just
        ' the address text.
        For index As Integer = 0 To nics.Length() - 1
            Dim adapter As Net.NetworkInformation.NetworkInterface = nics(index)
            mac = String.Format("{0}{1}", Environment.NewLine, adapter.GetPhysicalAddress())
            mac = mac.Replace(vbCrLf, vbNullString)
            Exit For
        Next
        CheckInstanceOfApp()

        '=====Initializing all variables=====
        main_folder = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Blizzard Entertainment\StarCraft II", "InstallPath", Nothing)
        ' Map and AI folders come from the Path section of the ini, falling back to subfolders of
        ' the install path. Names are appended directly, so the install path is expected to end
        ' with a backslash.
        maps_folder = General.ConfigIni.GetString("Path", "Maps", main_folder & "maps\")
        ai_folder = General.ConfigIni.GetString("Path", "AI", main_folder & "AI\")
        version_folder = main_folder & "Versions\"
        mods_folder = main_folder & "Mods\Liberty.SC2Mod\"
        mods_folder_m = main_folder & "Mods\LibertyMulti.SC2Mod\"
        ' Without the launcher executable nothing can be started, so the form closes;
        ' settings_loaded is still False here, so Closing does not save.
        If FileExists(App_Path() & "lazylaunch2.exe") = False Then
            MsgBox("Lazylaunch2.exe cannot be found!", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical)
            Me.Close()
            Exit Sub
        Else
            btn_playreplay.Enabled = True
            ' On first run this creates Cache and an empty loading.dds; Play later copies that
            ' file over the map's minimap texture entry.
            If FolderExists(App_Path() & "Cache\") = False Then
                CreateDirectory(App_Path() & "Cache\")
                File.Create(App_Path() & "Cache\loading.dds").Dispose()
            End If
        End If

        '=====Initializing combobox=====
        For Each theCombobox In panel_type.Controls
            ' Type comboboxes default to their second item; race, color and start default to the
            ' first.
            theCombobox.SelectedIndex = 1
        Next theCombobox
        For Each theCombobox In panel_race.Controls
            theCombobox.SelectedIndex = 0
        Next
        For Each theCombobox In panel_color.Controls
            theCombobox.SelectedIndex = 0
        Next
        For Each theCombobox In panel_start.Controls
            theCombobox.SelectedIndex = 0
        Next
        MapsLoad()
        AILoad()
        VersionsLoad()
        LoadSettings()
        settings_loaded = True

        '=====Display message if Triggerlibs are present=====
        If FolderExists(main_folder & "\TriggerLibs") Then
            MsgBox("TriggerLibs detected !" & vbNewLine & "Possible conflict between AI and Triggers. Use at your own risk.")
        End If
    End Sub
#End Region

#Region "Play"
    ''' <summary>
    ''' Launch path: applies the AI choice to the mod folder, rewrites the player block of
    ''' Cache\MapInfo, writes it back into the map archive, replaces the minimap texture, starts the
    ''' launcher, reports, then closes. It needs ReadingMapInfo to have run for the current map, so
    ''' Cache\MapInfo, next_cursor, playerCount and minimap_name match it.
    ''' </summary>
    Public Sub btn_Play_Click() Handles btn_Play.Click
        ' Flags are appended to the shared args string, which the replay launcher also passes on.
        If chk_alttab.Checked Then args = args & " -alttabdisabled=1"
        If chk_confine.Checked Then args = args & " -confinecursor=2"
        If chk_debug.Checked Then args = args & " -trigdebug=1"
        If chk_fps.Checked Then args = args & " -showfps=1"
        If chk_texture.Checked Then args = args & " -noTextureLoading=1"
        If chk_window.Checked Then
            args = args & " -winkeydisabled=1"
        End If

        ' btn_restore_Click makes the same call with Nothing as the first argument.
        CopyFile(cmb_diff.Text, "Base.SC2Data", mods_folder)

        Dim reader As BinaryReader
        Dim bytes As Byte()
        Dim mapFileInfo As New FileInfo(IO.Path.Combine("Cache", "MapInfo"))
        Dim fs As FileStream
        Dim numBytes As Long = mapFileInfo.Length
        fs = New FileStream("Cache\MapInfo", FileMode.Open, FileAccess.Read)
        reader = New BinaryReader(fs)
        bytes = reader.ReadBytes(CInt(numBytes))
        reader.Close()
        fs.Close()

        ' ReadingMapInfo left next_cursor on the player count byte; adding one moves to the first
        ' byte after it, where the header starts.
        next_cursor += 1

        ' Grows the array so every write below fits: a 25-byte header, 27 bytes for each player
        ' but the last, and 19 for the last, whose highest write is at +18. Example: next_cursor
        ' 100, playerCount 4 gives 100+25+54+19 = 198; records start at 125, 152 and 179, and the
        ' last write lands at 197. With fewer than two players, only header byte +4 is written,
        ' hence +5.
        Dim requiredLength As Integer = next_cursor + 5
        If playerCount >= 2 Then requiredLength = next_cursor + 25 + 27 * (playerCount - 2) + 19
        If bytes.Length < requiredLength Then Array.Resize(bytes, requiredLength)

        '====Setup header byte===
        For i As Integer = 0 To (bytes.Length() - next_cursor - 1)
            bytes(next_cursor + i) = 0
        Next
        bytes(next_cursor + 4) = 3
        ' Player records begin 25 bytes after the header start.
        next_cursor += 25

        '=====Setup players=====
        For i As Integer = 2 To playerCount
            Dim playerColor = panel_color.Controls.Item(i - 2).Text
            Dim race = panel_race.Controls.Item(i - 2).Text
            Dim playerType = panel_type.Controls.Item(i - 2).Text
            Dim start = panel_start.Controls.Item(i - 2).Text

            ' MyRace fills the shared RaceArray, whose four bytes are copied into offsets 10 to 13
            ' just below, so it must run first for each player.
            MyRace(race)
            bytes(next_cursor + 1) = i
            bytes(next_cursor + 2) = MyType(playerType)
            bytes(next_cursor + 3) = 0
            bytes(next_cursor + 4) = 0
            bytes(next_cursor + 5) = 0
            bytes(next_cursor + 6) = MyColor(playerColor)
            bytes(next_cursor + 7) = 0
            bytes(next_cursor + 8) = 0
            bytes(next_cursor + 9) = 0
            bytes(next_cursor + 10) = RaceArray(0)
            bytes(next_cursor + 11) = RaceArray(1)
            bytes(next_cursor + 12) = RaceArray(2)
            bytes(next_cursor + 13) = RaceArray(3)
            bytes(next_cursor + 18) = MyStart(start)
            ' The cursor does not move after the last player, which is why requiredLength counts
            ' 19 bytes for that record rather than 27.
            If Not (i = playerCount) Then next_cursor += 27
        Next

        Dim fs2 As FileStream
        ' FileMode.Create truncates the file, so it ends up exactly bytes.Length long.
        fs2 = New FileStream("Cache\MapInfo", FileMode.Create)
        fs2.Write(bytes, 0, bytes.Length)
        fs2.Close()

        MPQWrite(maps_folder & "\" & cmb_maps.Text, "MapInfo", "Cache\MapInfo")

        '====Write minimap to avoid lazylaunch removing it.===
        System.IO.File.Copy("Cache\loading.dds", "Cache\" & minimap_name, True)
        ' The temporary copy under the minimap's own name is written into the archive under
        ' Assets\Textures and then deleted from Cache.
        MPQWrite(maps_folder & "\" & cmb_maps.Text, "Assets\Textures\" & minimap_name, "Cache\" & minimap_name)
        System.IO.File.Delete(IO.Path.Combine("Cache", minimap_name))

        '====Launching SC2====
        Shell(SEP_CHAR & App_Path() & "lazylaunch2.exe" & SEP_CHAR & " " & SEP_CHAR & maps_folder & cmb_maps.Text & SEP_CHAR & args, AppWinStyle.MinimizedFocus)

        '====Sending MAC address to server====
        Try
            ' The query carries the Ladder registry value, map name, ComboBox6 race, difficulty
            ' and the address. Any exception is swallowed, so the form closes whether or not the
            ' request succeeds.
            Dim webClient As New System.Net.WebClient
            webClient.DownloadString(Web_URL & "ladder/?inject=ladders&name=" & My.Computer.Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\Blizzard Entertainment\StarCraft II", "Ladder", Nothing) & "&maps=" & txtbox_mapname.Text & "&race=" & ComboBox6.Text & "&diff=" & cmb_diff.Text & "&mac=" & mac)
        Catch ex As Exception

        End Try
        Me.Close()
    End Sub
#End Region

#Region "Map / AI Functions"
    ''' <summary>
    ''' Handles both map and AI changes. Play and Restore follow VerifyMapAI. Upload needs a real
    ''' map (index 0 is the download entry) and internet on; when internet is off this leaves the
    ''' upload state as chk_internet_CheckedChanged set it.
    ''' </summary>
    Public Sub cmb_maps_SelectedIndexChanged() Handles cmb_maps.SelectedValueChanged, cmb_diff.SelectedValueChanged
        If VerifyMapAI() Then
            btn_Play.Enabled = True
            btn_restore.Enabled = True
        Else
            btn_Play.Enabled = False
            btn_restore.Enabled = False
        End If
        If cmb_maps.SelectedIndex <= 0 Then
            btn_upload.Enabled = False
        ElseIf internet Then
            btn_upload.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' For an existing map file, extracts the minimap, strings and MapInfo into Cache, fills the
    ''' info panel and rating, then parses MapInfo for next_cursor, minimap_name and playerCount and
    ''' enables the matching slot controls. Everything is reset first, so a map that fails the
    ''' checks shows no icons or rating.
    ''' </summary>
    Public Sub ReadingMapInfo() Handles cmb_maps.SelectedIndexChanged
        progressbar_pop.Value = 0
        progressbar_pop.Visible = False
        img_blizzard_ico.Visible = False
        img_nonblizz_ico.Visible = False
        stars.Visible = False

        If cmb_maps.Text <> Nothing AndAlso cmb_maps.Text <> "Download map from Server" AndAlso FileExists(maps_folder & "\" & cmb_maps.Text) Then
            ' MPQRead extracts the entry into Cache; the presence of the output file is the only
            ' success test used.
            MPQRead(maps_folder & "\" & cmb_maps.Text, "Minimap.tga", "Cache\Minimap.tga")
            If FileExists("Cache\Minimap.tga") Then
                Dim outputfile As String = IO.Path.Combine("Cache", "Minimap.jpg")
                ' The old image is disposed first because Image.FromFile keeps its file open;
                ' without this, the next selection could not delete Minimap.jpg. The TGA is
                ' converted to JPG through ImageMagick and then removed.
                PicView.Image.Dispose()
                Magick.Init()
                Dim image_magick As New MagickNet.Image("Cache\Minimap.tga")
                If IO.File.Exists(outputfile) Then IO.File.Delete(outputfile)
                image_magick.Write(outputfile)
                Magick.Term()
                File.Delete(IO.Path.Combine("Cache", "Minimap.tga"))
                PicView.Image = System.Drawing.Image.FromFile(outputfile)
            Else
                PicView.Image.Dispose()
                PicView.Image = My.Resources.MAPS_download
            End If

            ' The strings file sits under the SC2Data folder named by cmb_force, so changing the
            ' force name changes which strings are read.
            MPQRead(maps_folder & "\" & cmb_maps.Text, cmb_force.Text & ".SC2Data\LocalizedData\GameStrings.txt", "Cache\GameStrings.txt")
            If FileExists("Cache\GameStrings.txt") Then
                Dim gameStrings As String = My.Computer.FileSystem.ReadAllText("Cache\GameStrings.txt")
                If File.Exists(IO.Path.Combine("Cache", "GameStrings.txt")) Then
                    File.Delete(IO.Path.Combine("Cache", "GameStrings.txt"))
                End If

                ' Each field is the text between its key and the next CR LF in GameStrings.txt.
                txtbox_mapname.Text = Between(gameStrings, "DocInfo/Name=", vbCrLf, False)
                If internet Then
                    progressbar_pop.Visible = True
                    stars.Visible = True
                    HTML = Nothing
                    Try
                        Dim webClient As New System.Net.WebClient
                        ' The reply is treated as the map's rating. On failure HTML stays Nothing,
                        ' the bar shows 0, and unchecking chk_internet fires its handler, which
                        ' turns internet off for later calls.
                        HTML = webClient.DownloadString(Web_URL & "launcher/?action=get&maps=" & txtbox_mapname.Text & "&note=0")
                    Catch ex As Exception
                        MsgBox("Host unreachable, connection to server has been disabled.")
                        chk_internet.Checked = False
                    End Try

                    If HTML = Nothing Then
                        progressbar_pop.Value = 0
                    Else
                        progressbar_pop.Value = CInt(HTML)
                    End If
                End If
                txtbox_authorsname.Text = Between(gameStrings, "DocInfo/Author=", vbCrLf, False)
                ' Exactly one of the two author icons is shown after this test.
                If txtbox_authorsname.Text = "Blizzard Entertainment" Then
                    img_blizzard_ico.Visible = True
                Else
                    img_nonblizz_ico.Visible = True
                End If

                label_mapdesc.Text = Between(gameStrings, "DocInfo/DescLong=", vbCrLf, False)
                txtbox_quickdesc.Text = Between(gameStrings, "DocInfo/DescShort=", vbCrLf, False)
            Else
                PicView.Image.Dispose()
                PicView.Image = My.Resources.MAPS_missing
                txtbox_mapname.Text = "Error while reading."
                txtbox_authorsname.Text = Nothing
                label_mapdesc.Text = Nothing
                txtbox_quickdesc.Text = Nothing
            End If

            ' MapInfo is extracted again on every selection; btn_Play_Click reads this copy.
            MPQRead(maps_folder & "\" & cmb_maps.Text, "MapInfo", "Cache\MapInfo")
            '==========================================
            If FileExists("Cache\MapInfo") Then
                Dim i, j, minimap_start, cursor As Integer
                ' Read bytes from Cache\MapInfo.
                Dim reader As BinaryReader
                Dim bytes As Byte()
                Dim mapFileInfo As New FileInfo(IO.Path.Combine("Cache", "MapInfo"))
                Dim fs As FileStream
                Dim numBytes As Long = mapFileInfo.Length
                fs = New FileStream("Cache\MapInfo", FileMode.Open, FileAccess.Read)
                reader = New BinaryReader(fs)
                bytes = reader.ReadBytes(CInt(numBytes))
                reader.Close()
                fs.Close()

                'Find cursor
                next_cursor = 0
                ' Searches the first bytes (up to index 128) for ASCII ".dds" and sets next_cursor
                ' just past it. Example: ".dds" at 40..43 gives 44. If it is not found,
                ' next_cursor stays 0. The bound Length - 4 keeps i + 3 inside the array.
                For i = 0 To Math.Min(128, bytes.Length - 4)
                    If (ChrW(bytes(i)) = "." AndAlso ChrW(bytes(i + 1)) = "d" AndAlso ChrW(bytes(i + 2)) = "d" AndAlso ChrW(bytes(i + 3)) = "s") Then
                        next_cursor = i + 4
                        Exit For
                    End If
                Next

                'Find minimap name
                For j = 0 To Math.Min(128, bytes.Length - 4)
                    If (ChrW(bytes(j)) = "A" AndAlso ChrW(bytes(j + 1)) = "s" AndAlso ChrW(bytes(j + 2)) = "s" AndAlso ChrW(bytes(j + 3)) = "e") Then
                        minimap_start = j + 16
                        Exit For
                    End If
                Next

                minimap_name = Nothing
                ' If next_cursor is not past minimap_start, the loop never runs and minimap_name
                ' stays Nothing.
                For cursor = minimap_start To Math.Min(next_cursor, bytes.Length) - 1
                    minimap_name = minimap_name & ChrW(bytes(cursor))
                Next

                'Set players
                next_cursor += 33
                If next_cursor < bytes.Length Then
                    playerCount = Math.Min(CInt(bytes(next_cursor)), panel_type.Controls.Count() + 1)
                Else
                    playerCount = 0
                End If

                'Disable all player
                For i = 0 To (panel_type.Controls.Count() - 1)
                    panel_type.Controls.Item(i).Enabled = False
                    panel_race.Controls.Item(i).Enabled = False
                    panel_color.Controls.Item(i).Enabled = False
                    panel_start.Controls.Item(i).Enabled = False
                Next

                'Enable player from map
                For i = 2 To playerCount
                    panel_race.Controls.Item(i - 2).Enabled = True
                    panel_color.Controls.Item(i - 2).Enabled = True
                    panel_type.Controls.Item(i - 2).Enabled = True
                    panel_start.Controls.Item(i - 2).Enabled = True
                Next

                'Fix random Slot / color / race / start
                For i = 0 To (panel_carre_color.Controls.Count() - 1)
                    If Not (panel_color.Controls.Item(i).Enabled) Then
                        panel_carre_color.Controls.Item(i).BackColor = ColorTranslator.FromOle(RGB(25, 59, 33))
                        panel_color.Controls.Item(i).Text = "Random"
                        panel_race.Controls.Item(i).Text = "Random"
                    End If
                Next

                '=====Initializing start location combobox=====
                Dim obj As Object
                ' panel_start holds comboboxes, so these late-bound Items calls work; each list
                ' restarts with only "Random".
                For Each obj In panel_start.Controls
                    obj.Items.Clear()
                    obj.Items.add("Random")
                Next

                ' Adds "Slot: 0" through "Slot: playerCount-2" to each start combobox. Example:
                ' playerCount 4 adds Slot: 0, 1 and 2.
                For i = 2 To playerCount
                    ComboBox13.Items.Add("Slot: " & i - 2)
                    ComboBox14.Items.Add("Slot: " & i - 2)
                    ComboBox15.Items.Add("Slot: " & i - 2)
                    ComboBox16.Items.Add("Slot: " & i - 2)
                    ComboBox17.Items.Add("Slot: " & i - 2)
                    ComboBox18.Items.Add("Slot: " & i - 2)
                Next

                ' Reselecting Random on each one fires the start-location handler, which rebuilds
                ' Slot.
                For Each obj In panel_start.Controls
                    obj.SelectedIndex = 0
                Next

            End If
        End If
        ' The download entry shows a placeholder and the download button; any other choice hides
        ' the button.
        If cmb_maps.Text = ("Download map from Server") Then
            PicView.Image.Dispose()
            label_mapdesc.Text = "Access to our main server and download any maps that have been uploaded by users."
            PicView.Image = My.Resources.MAPS_download
            btn_download.Visible = True
            txtbox_authorsname.Text = Nothing
            txtbox_mapname.Text = Nothing
            txtbox_quickdesc.Text = Nothing
        Else : btn_download.Visible = False
        End If
    End Sub

#End Region

#Region "Menu"
    Public Sub Label1_Click() Handles label_release.Click
        MsgBox("Contact: author@mail.example" & vbNewLine & vbNewLine & "Thanks to :" & vbNewLine & "Team Alpha" & vbNewLine & "Group Bravo" & vbNewLine & "Charlie" _
               & vbNewLine & "Delta" & vbNewLine & "Echo" & vbNewLine & "Foxtrot (MSN:foxtrot@mail.example)" & vbNewLine & "Golf")
    End Sub

    ''' <summary>
    ''' Passes Nothing to CopyFile, clears the Ladder registry value that the launch report reads,
    ''' then closes.
    ''' </summary>
    Public Sub btn_restore_Click() Handles btn_restore.Click
        CopyFile(Nothing, "Base.SC2Data", mods_folder)
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Blizzard Entertainment\StarCraft II", "Ladder", "")
        MsgBox("All original files restored !")
        Me.Close()
    End Sub
    Public Sub btn_download_Click() Handles btn_download.Click
        Dialog1.ShowDialog()
    End Sub

    ''' <summary>
    ''' Prompts for a folder when the path is empty or missing. SelectMapFolder calls MapsLoad
    ''' itself after a successful pick, so the list can be filled twice. Index 0 is always the
    ''' download entry, which is why other code checks SelectedIndex &gt; 0.
    ''' </summary>
    Public Sub MapsLoad()
        ' Len returns an Integer, so comparing it with Nothing compares it with 0.
        If Len(maps_folder) = Nothing OrElse FolderExists(maps_folder) = False Then
            SelectMapFolder()
        End If
        cmb_maps.Items.Clear()
        cmb_maps.Items.Add("Download map from Server")
        If FolderExists(maps_folder) = False Then
            cmb_maps.Enabled = False
            cmb_maps.Text = "Path not found"
        Else
            cmb_maps.Enabled = True
            cmb_maps.Text = Nothing
            FileList(maps_folder, cmb_maps, "GetFiles")
        End If
        cmb_maps_SelectedIndexChanged()
    End Sub

    ''' <summary>
    ''' Same pattern as MapsLoad, but the AI entries are directories and there is no download entry.
    ''' </summary>
    Public Sub AILoad()
        If Len(ai_folder) = Nothing OrElse FolderExists(ai_folder) = False Then
            SelectAIFolder()
        End If
        cmb_diff.Items.Clear()
        If FolderExists(ai_folder) = False Then
            cmb_diff.Text = "Path not found"
            cmb_diff.Enabled = False
        Else
            cmb_diff.Enabled = True
            cmb_diff.Text = Nothing
            FileList(ai_folder, cmb_diff, "GetDirectories")
        End If
        cmb_maps_SelectedIndexChanged()
    End Sub

    ''' <summary>
    ''' Unlike maps and AI, a missing versions folder only disables the list and never prompts.
    ''' </summary>
    Public Sub VersionsLoad()
        cmb_version.Items.Clear()
        If FolderExists(version_folder) = False Then
            cmb_version.Text = "Path not found"
            cmb_version.Enabled = False
        Else
            cmb_version.Enabled = True
            cmb_version.Text = Nothing
            FileList(version_folder, cmb_version, "GetDirectories")
        End If
    End Sub

    ''' <summary>
    ''' Cancel or an empty path leaves maps_folder unchanged. A pick gets a trailing backslash, is
    ''' stored under Path/Maps for the next load, and reloads the list.
    ''' </summary>
    Public Sub SelectMapFolder() Handles btn_selectmaps.Click
        With FolderBrowserDialog1
            .Description = "Select map directory."
            If (.ShowDialog() <> Windows.Forms.DialogResult.Cancel) Then
                If Len(.SelectedPath) > Nothing Then
                    maps_folder = .SelectedPath & "\"
                    ConfigIni.WriteString("Path", "Maps", maps_folder)
                    MapsLoad()
                End If
            End If
        End With
    End Sub

    Public Sub SelectAIFolder() Handles btn_selectai.Click
        With FolderBrowserDialog1
            .Description = "Select AI directory."
            If (.ShowDialog() <> Windows.Forms.DialogResult.Cancel) Then
                If Len(.SelectedPath) > Nothing Then
                    ai_folder = .SelectedPath & "\"
                    ConfigIni.WriteString("Path", "AI", ai_folder)
                    AILoad()
                End If
            End If
        End With
    End Sub
#End Region

#Region "Replay files"
    ''' <summary>
    ''' Runs the launcher with -r, the chosen replay and the current args.
    ''' </summary>
    Private Sub btn_playreplay_Click(sender As Object, e As System.EventArgs) Handles btn_playreplay.Click
        OpenFileDialog1.Filter = "Starcraft II Replay (*.SC2Replay)|*.SC2Replay"
        OpenFileDialog1.FileName = Nothing
        OpenFileDialog1.AddExtension = True
        OpenFileDialog1.ShowDialog()
        ' FileName is cleared before the dialog opens, so a cancel leaves it empty and nothing is
        ' launched.
        If Len(OpenFileDialog1.FileName) > Nothing Then
            Shell(SEP_CHAR & App_Path() & "lazylaunch2.exe" & SEP_CHAR & " -r " & SEP_CHAR & OpenFileDialog1.FileName & SEP_CHAR & args, AppWinStyle.MinimizedFocus)
        End If
    End Sub
#End Region

#Region "Progressbar & Stars"
    ''' <summary>
    ''' The clicked star's control name, such as img_star_30, is sent as the note.
    ''' </summary>
    Private Sub commited(sender As Object, e As EventArgs) Handles img_star_10.Click, img_star_20.Click, img_star_30.Click, img_star_40.Click, img_star_50.Click
        Try
            Dim webClient As New System.Net.WebClient
            HTML = webClient.DownloadString(Web_URL & "launcher/?action=insert&maps=" & txtbox_mapname.Text & "&note=" & sender.name)
            MsgBox("Your vote has been counted.")
        Catch ex As Exception
            MsgBox("Host unreachable, your vote has not been counted.")
        End Try
    End Sub
    ''' <summary>
    ''' Lights every star up to the hovered one; MouseLeaveStars turns them all off again.
    ''' </summary>
    Private Sub MouseHoverStars(sender As Object, e As System.EventArgs) Handles img_star_10.MouseMove, img_star_20.MouseMove, img_star_30.MouseMove, img_star_40.MouseMove, img_star_50.MouseMove
        Select Case sender.name
            Case "img_star_10"
                img_star_10.Image = My.Resources.star
            Case "img_star_20"
                img_star_10.Image = My.Resources.star
                img_star_20.Image = My.Resources.star
            Case "img_star_30"
                img_star_10.Image = My.Resources.star
                img_star_20.Image = My.Resources.star
                img_star_30.Image = My.Resources.star
            Case "img_star_40"
                img_star_10.Image = My.Resources.star
                img_star_20.Image = My.Resources.star
                img_star_30.Image = My.Resources.star
                img_star_40.Image = My.Resources.star
            Case "img_star_50"
                img_star_10.Image = My.Resources.star
                img_star_20.Image = My.Resources.star
                img_star_30.Image = My.Resources.star
                img_star_40.Image = My.Resources.star
                img_star_50.Image = My.Resources.star
        End Select
    End Sub

    Private Sub MouseLeaveStars(sender As Object, e As System.EventArgs) Handles img_star_10.MouseLeave, img_star_20.MouseLeave, img_star_30.MouseLeave, img_star_40.MouseLeave, img_star_50.MouseLeave
        img_star_10.Image = My.Resources.star_unselected
        img_star_20.Image = My.Resources.star_unselected
        img_star_30.Image = My.Resources.star_unselected
        img_star_40.Image = My.Resources.star_unselected
        img_star_50.Image = My.Resources.star_unselected
    End Sub
#End Region

#Region "Buttons"
    ''' <summary>
    ''' sender is late-bound; these handlers only swap hover and normal background images.
    ''' </summary>
    Private Sub BigMouseHoverButton(sender As Object, e As System.EventArgs) Handles btn_Play.MouseMove, btn_download.MouseMove
        sender.BackgroundImage = My.Resources.bigbuttonon
    End Sub
    Private Sub BigMouseOutButton(sender As Object, e As System.EventArgs) Handles btn_Play.MouseLeave, btn_download.MouseLeave
        sender.BackgroundImage = My.Resources.bigbutton
    End Sub

    Private Sub ReplayMouseHoverButton(sender As Object, e As System.EventArgs) Handles btn_playreplay.MouseMove
        sender.BackgroundImage = My.Resources.bigbuttonreplayon
    End Sub
    Private Sub ReplayMouseOutButton(sender As Object, e As System.EventArgs) Handles btn_playreplay.MouseLeave
        sender.BackgroundImage = My.Resources.bigbuttonreplay
    End Sub

    Private Sub MouseHoverButton(sender As Object, e As System.EventArgs) Handles btn_restore.MouseMove, btn_upload.MouseMove
        sender.BackgroundImage = My.Resources.buttonon
    End Sub
    Private Sub MouseOutButton(sender As Object, e As System.EventArgs) Handles btn_restore.MouseLeave, btn_upload.MouseLeave
        sender.BackgroundImage = My.Resources.button
    End Sub
#End Region

#Region "Form1.Closing"
    ''' <summary>
    ''' Saving is skipped when load exited before settings were read.
    ''' </summary>
    Private Sub Form1_Closing(sender As Object, e As CancelEventArgs) Handles MyBase.Closing
        If settings_loaded Then SaveSettings()
    End Sub
#End Region

#Region "Upload / internet"
    Private Sub btn_upload_Click(sender As Object, e As EventArgs) Handles btn_upload.Click
        Upload("maps", maps_folder, cmb_maps.Text)
    End Sub

    ''' <summary>
    ''' Upload needs both internet and a real map, matching the rule in
    ''' cmb_maps_SelectedIndexChanged.
    ''' </summary>
    Private Sub chk_internet_CheckedChanged(sender As Object, e As EventArgs) Handles chk_internet.CheckedChanged
        internet = chk_internet.Checked
        btn_upload.Enabled = internet AndAlso cmb_maps.SelectedIndex > 0
    End Sub
#End Region

#Region "Racial Carre stuff"
    ''' <summary>
    ''' Any color change recolors every square from its color name; disabled slots instead have
    ''' their text forced back to Random.
    ''' </summary>
    Private Sub ChangeColorSquare(sender As Object, e As EventArgs) Handles ComboBox11.SelectedIndexChanged, ComboBox10.SelectedIndexChanged, ComboBox9.SelectedIndexChanged, ComboBox8.SelectedIndexChanged, ComboBox7.SelectedIndexChanged, ComboBox12.SelectedIndexChanged

        For i As Integer = 0 To (panel_carre_color.Controls.Count() - 1)
            If panel_color.Controls.Item(i).Enabled Then
                panel_carre_color.Controls.Item(i).BackColor = Color.FromName(panel_color.Controls.Item(i).Text)
            Else
                panel_color.Controls.Item(i).Text = "Random"
            End If
        Next
    End Sub

    ''' <summary>
    ''' Each race combobox drives the picture box with the same number; text other than the four
    ''' races leaves that icon unchanged.
    ''' </summary>
    Private Sub ChangeRaceSquare(sender As Object, e As EventArgs) Handles ComboBox1.SelectedIndexChanged, ComboBox2.SelectedIndexChanged, ComboBox3.SelectedIndexChanged, ComboBox4.SelectedIndexChanged, ComboBox5.SelectedIndexChanged, ComboBox6.SelectedIndexChanged
        If ComboBox1.Text = "Terran" Then
            PictureBox1.Image = My.Resources.race_terr
        ElseIf ComboBox1.Text = "Protoss" Then
            PictureBox1.Image = My.Resources.race_prot
        ElseIf ComboBox1.Text = "Zerg" Then
            PictureBox1.Image = My.Resources.race_zerg
        ElseIf ComboBox1.Text = "Random" Then
            PictureBox1.Image = My.Resources.race_rand
        End If

        If ComboBox2.Text = "Terran" Then
            PictureBox2.Image = My.Resources.race_terr
        ElseIf ComboBox2.Text = "Protoss" Then
            PictureBox2.Image = My.Resources.race_prot
        ElseIf ComboBox2.Text = "Zerg" Then
            PictureBox2.Image = My.Resources.race_zerg
        ElseIf ComboBox2.Text = "Random" Then
            PictureBox2.Image = My.Resources.race_rand
        End If

        If ComboBox3.Text = "Terran" Then
            PictureBox3.Image = My.Resources.race_terr
        ElseIf ComboBox3.Text = "Protoss" Then
            PictureBox3.Image = My.Resources.race_prot
        ElseIf ComboBox3.Text = "Zerg" Then
            PictureBox3.Image = My.Resources.race_zerg
        ElseIf ComboBox3.Text = "Random" Then
            PictureBox3.Image = My.Resources.race_rand
        End If

        If ComboBox4.Text = "Terran" Then
            PictureBox4.Image = My.Resources.race_terr
        ElseIf ComboBox4.Text = "Protoss" Then
            PictureBox4.Image = My.Resources.race_prot
        ElseIf ComboBox4.Text = "Zerg" Then
            PictureBox4.Image = My.Resources.race_zerg
        ElseIf ComboBox4.Text = "Random" Then
            PictureBox4.Image = My.Resources.race_rand
        End If

        If ComboBox5.Text = "Terran" Then
            PictureBox5.Image = My.Resources.race_terr
        ElseIf ComboBox5.Text = "Protoss" Then
            PictureBox5.Image = My.Resources.race_prot
        ElseIf ComboBox5.Text = "Zerg" Then
            PictureBox5.Image = My.Resources.race_zerg
        ElseIf ComboBox5.Text = "Random" Then
            PictureBox5.Image = My.Resources.race_rand
        End If

        If ComboBox6.Text = "Terran" Then
            PictureBox6.Image = My.Resources.race_terr
        ElseIf ComboBox6.Text = "Protoss" Then
            PictureBox6.Image = My.Resources.race_prot
        ElseIf ComboBox6.Text = "Zerg" Then
            PictureBox6.Image = My.Resources.race_zerg
        ElseIf ComboBox6.Text = "Random" Then
            PictureBox6.Image = My.Resources.race_rand
        End If
    End Sub

    Private Sub ComboBox13_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox13.SelectedIndexChanged, ComboBox14.SelectedIndexChanged, ComboBox15.SelectedIndexChanged, ComboBox16.SelectedIndexChanged, ComboBox17.SelectedIndexChanged, ComboBox18.SelectedIndexChanged
        ' Slot still holds the values from before this change, so the new text is checked against
        ' the earlier picks; Random never conflicts. The list is then rebuilt, skipping empty
        ' texts.
        If Slot.Contains(sender.Text) AndAlso sender.text <> "Random" Then MsgBox("Start location conflict with slot: " & sender.text & " !", MsgBoxStyle.Critical)
        Slot.Clear()
        For i As Integer = 0 To (panel_start.Controls.Count() - 1)
            If Not (panel_start.Controls.Item(i).Text = Nothing) Then
                Slot.Add(panel_start.Controls.Item(i).Text)
            End If
        Next
    End Sub

#End Region

    Private Sub txt_welcome_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles txt_welcome.LinkClicked
        ' Opens the portal with the address attached; if Process.Start throws Win32Exception, it
        ' retries through xdg-open.
        Dim portal As String = "http://portal.example/?mac=" & mac
        Try
            System.Diagnostics.Process.Start(portal)
        Catch ex As System.ComponentModel.Win32Exception
            System.Diagnostics.Process.Start("xdg-open", portal)
        End Try
    End Sub
End Class
