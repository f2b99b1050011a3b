Imports System.IO
Imports ImageMagick
Imports MpqLib

''' <summary>
''' Fills combo boxes from the game folders, checks and copies AI data files, and moves settings
''' between the registry, the settings INI file and the main form. The folder fields are shared
''' state: FileList compares its folder argument against version_folder and maps_folder to choose
''' its filtering, and builds AI paths from ai_folder, so these must be set before it runs.
''' LoadSettings restores map and AI indexes only when they fit the current item counts, so those
''' combos should be filled first; SaveSettings writes the same option keys back. MPQRead and
''' MPQWrite open an archive, export or import one entry, and close it even when the operation
''' throws.
''' </summary>
Module FileIO
    'Folders
    Public main_folder, maps_folder, ai_folder, version_folder, mods_folder, mods_folder_m As String

    'File List : high risk warning
    'http://www.homeandlearn.co.uk/net/vbnet3p7.html
    'http://www.daniweb.com/software-development/vbnet/threads/111104/3-listing-example-of-files-and-directories-and-fileattributes-under-a-directory

    Public Sub FileList(ByVal folder As String, ByVal cmb As Object, ByVal args As String)
        ' cmb is late bound, so any object whose Items collection supports Add and Remove works;
        ' nothing is cleared first, so repeated calls append the same names again.
        Dim maps() As FileInfo = Nothing ' only files *.s2ma
        Dim versions() As DirectoryInfo = Nothing 'only directories
        Dim directory As DirectoryInfo = Nothing
        Dim file As FileInfo = Nothing
        Dim dir As New DirectoryInfo(folder)

        'taking care of retrieving correct folder/file
        Select Case args
            ' Lists only files matching *.s2ma directly inside folder, adding each name with its
            ' extension.
            Case "GetFiles"
                maps = dir.GetFiles("*.s2ma")
                For Each file In maps
                    cmb.Items.Add(file.Name)
                Next

            Case "GetDirectories"
                ' The folder is compared as an exact string; only the version folder is narrowed
                ' to subfolders whose names start with Base.
                If folder = version_folder Then
                    versions = dir.GetDirectories("Base*")
                Else
                    versions = dir.GetDirectories
                End If

                For Each directory In versions
                    cmb.Items.Add(directory.Name)
                    ' For the maps folder each subfolder needs a matching Base.SC2Data under
                    ' ai_folder; the name is appended to ai_folder with no separator, so ai_folder
                    ' must end in one. A subfolder that fails is added, reported, then removed
                    ' again.
                    If folder = maps_folder Then
                        If Not FileExists(ai_folder & directory.Name & "\Base.SC2Data") Then
                            MsgBox("Bad format\missing for AI: " & directory.Name & "." & vbCrLf & "Should be: \AI\" & directory.Name & "\Base.SC2Data")
                            cmb.Items.Remove(directory.Name)
                        End If
                    End If
                Next
            ' Any other args value leaves the combo unchanged.
            Case Else
                'nada
        End Select

    End Sub

    '-------------------------------------Exists Functions(s)-------------------------------------

    Public Function FolderExists(ByVal sFullPath As String) As Boolean

        ' Both checks late-bind the Scripting.FileSystemObject COM component, creating a new
        ' instance on each call.
        FolderExists = CreateObject("Scripting.FileSystemObject").FolderExists(sFullPath)

    End Function

    Public Function FileExists(ByVal sFullPath As String) As Boolean

        FileExists = CreateObject("Scripting.FileSystemObject").FileExists(sFullPath)

    End Function

    ''' <summary>
    ''' Copies base_file from the AI subfolder named by file to folder\Base.SC2Data; the True
    ''' argument lets it replace an existing file.
    ''' </summary>
    Public Sub CopyFile(ByVal file As String, ByVal base_file As String, ByVal folder As String)
        'folder name base, CHANGE DATE MODIFIER BEFORE SAVING AS PROMPTING GAME CONSTANTLY UPDATES THE VERSION MODIFIER.
        CreateObject("Scripting.FileSystemObject").CopyFile(ai_folder & "\" & file & "\" & base_file, folder & "\Base.SC2Data", True) ' defined by AI, Map and their respective folders, Base.SC2Data from version base folder
    End Sub

    '------------------------------Important shit I might actually stuff up------------------------------

    'LOAD STARTING players Setting
    Public Sub LoadSettings()

        ' Or evaluates both registry reads. A missing Ladder value or the Guest placeholder
        ' prompts for a name, so a guest is asked again on every load.
        If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\Blizzard Entertainment\StarCraft II", "Ladder", Nothing) = Nothing Or _
            My.Computer.Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\Blizzard Entertainment\StarCraft II", "Ladder", Nothing) = "Guest" Then
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Blizzard Entertainment\StarCraft II", "Ladder", InputBox("Your game is not yet registered with our ladder." & vbCrLf & "Please type your username.", "Registering to Ladder", ""))
            ' A cancelled or blank prompt stores an empty string, which compares equal to Nothing
            ' here, so the value falls back to Guest.
            If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\Blizzard Entertainment\StarCraft II", "Ladder", Nothing) = Nothing Then
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Blizzard Entertainment\StarCraft II", "Ladder", "Guest")
            End If
        End If

        '*.ini 'settings.ini'
        Main.txt_welcome.Text &= My.Computer.Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\Blizzard Entertainment\StarCraft II", "Ladder", Nothing)
        ' The INI integer becomes Checked by numeric conversion: zero is unchecked, any other
        ' value, including the True default of -1, is checked.
        Main.chk_internet.Checked = ConfigIni.GetInteger("Options", "internet", True)

        'check internet here
        If internet AndAlso Not My.Computer.Network.Ping(Server_IP) Then
            ' The ping runs only when the shared internet flag is already set; on failure the
            ' flag, the checkbox and both network buttons are switched off together.
            MsgBox("No internet connection detected, some functions may have been disabled.", MsgBoxStyle.Exclamation)
            internet = False
            Main.chk_internet.Checked = False
            Main.btn_download.Enabled = False
            Main.btn_upload.Enabled = False
        End If

        'load settings with specific object
        With Main
            .chk_alttab.Checked = ConfigIni.GetInteger("Options", "AltTab", 0)
            .chk_confine.Checked = ConfigIni.GetInteger("Options", "Confine", 0)
            .chk_debug.Checked = ConfigIni.GetInteger("Options", "Debug", 0)
            .chk_fps.Checked = ConfigIni.GetInteger("Options", "FPS", 0)
            .chk_texture.Checked = ConfigIni.GetInteger("Options", "Texture", 0)
            .chk_window.Checked = ConfigIni.GetInteger("Options", "WinKey", 0)

            ' These two indexes are applied without comparing against the item count, unlike the
            ' map and AI indexes below.
            .cmb_force.SelectedIndex = ConfigIni.GetInteger("Options", "ForceAs", 1)
            .cmb_version.SelectedIndex = ConfigIni.GetInteger("Options", "Version", 0)

            'comboboxes that relied on value
            If ConfigIni.GetInteger("LastUsed", "Map", 0) < Main.cmb_maps.Items.Count Then
                ' The saved map index is used only when it is below the current item count, so a
                ' list that shrank since saving keeps its current selection; a stored 5 with 4
                ' maps is skipped.
                .cmb_maps.SelectedIndex = ConfigIni.GetInteger("LastUsed", "Map", 0)
            End If

            If ConfigIni.GetInteger("LastUsed", "AI", 0) < Main.cmb_diff.Items.Count Then
                .cmb_diff.SelectedIndex = ConfigIni.GetInteger("LastUsed", "AI", 0)
            End If
            ' The map change handler is called directly so its dependent updates run once after
            ' both selections are restored.
            .cmb_maps_SelectedIndexChanged()
        End With
    End Sub

    ''' <summary>
    ''' Checked is a Boolean, so VB writes True as -1 and False as 0; LoadSettings reads any nonzero
    ''' value back as checked.
    ''' </summary>
    Public Sub SaveSettings()

        'save onto config with specific object (main form)
        With Main
            ConfigIni.WriteInteger("Options", "AltTab", .chk_alttab.Checked)
            ConfigIni.WriteInteger("Options", "Confine", .chk_confine.Checked)
            ConfigIni.WriteInteger("Options", "Debug", .chk_debug.Checked)
            ConfigIni.WriteInteger("Options", "FPS", .chk_fps.Checked)
            ConfigIni.WriteInteger("Options", "Texture", .chk_texture.Checked)
            ConfigIni.WriteInteger("Options", "WinKey", .chk_window.Checked)

            ConfigIni.WriteInteger("Options", "ForceAs", .cmb_force.SelectedIndex)
            ConfigIni.WriteInteger("Options", "Version", .cmb_version.SelectedIndex)
            ConfigIni.WriteInteger("Options", "Internet", .chk_internet.Checked)

            'Extra, shortcut for map AI Data
            ConfigIni.WriteInteger("LastUsed", "Map", .cmb_maps.SelectedIndex)
            ' A SelectedIndex of -1 for no selection is saved as is, and restoring it clears the
            ' selection.
            ConfigIni.WriteInteger("LastUsed", "AI", .cmb_diff.SelectedIndex)

            'Finality ^^! (misc)
        End With
    End Sub

    '-------------------------------- MPQ Regions for *.s2ma and *.SC2data extraction/insertion (Unpacking) ----------------------------------------

    'unpack *.s2ma (aka mpq) for extraction of base *.SC2data
    Public Sub MPQRead(ByVal file As String, ByVal import As String, ByVal export As String)
        ' The archive is opened before the Try, so a failure to open propagates without a Close
        ' call.
        Dim mpqArchive As New MpqLib.Mpq.CArchive(file)

        Try
            ' A missing entry is skipped silently; export happens only when import names an entry
            ' in the archive.
            If mpqArchive.FileExists(import) Then
                mpqArchive.ExportFile(import, export)
            End If
        Finally
            mpqArchive.Close()
        End Try
    End Sub

    Public Sub MPQWrite(ByVal map As String, ByVal file As String, ByVal import As String)
        Dim mpqArchive As New MpqLib.Mpq.CArchive(map)

        Try
            ' Adds the file at path file to the map archive under the entry name import; Close
            ' runs in Finally even if the import throws.
            mpqArchive.ImportFile(file, import)
        Finally
            mpqArchive.Close()
        End Try
    End Sub

End Module
