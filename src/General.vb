Imports System.IO
Imports System.Net
Imports ImageMagick
Imports MpqLib


    Module General

        'general variables

        'Public params, vars
        Public ConfigIni As New IniFile(App_Path() & "settings.ini")

        ''' <summary>
        ''' Module fields initialize in declaration order on first use, so ConfigIni must stay above
        ''' these server settings that read from it; each falls back to its built-in default when
        ''' its key is missing.
        ''' </summary>
        Public Server_IP As String = ConfigIni.GetString("Server", "Server_IP", "209.85.227.99")
        Public FTP_IP As String = ConfigIni.GetString("Server", "FTP_IP", "ftp://ftp.mapshare.example/www/")
        Public Web_URL As String = ConfigIni.GetString("Server", "Web_URL", "http://hub.example/")
        Public FTP_User As String = ConfigIni.GetString("Server", "FTP_User", "ftp_user")
        Public FTP_Password As String = ConfigIni.GetString("Server", "FTP_Password", "<FTP_PASSWORD>")

        'Param(s) to use -nobink -novoice ... and their withdrawal
        Public args As String = " --"
        Public ForceArgs As String = Nothing

        ''' <summary>
        ''' Declared with upper bound 3, so it holds four bytes; MyRace overwrites all four for each
        ''' race it recognises.
        ''' </summary>
        Public RaceArray(3) As Byte 'race array for sc2map

        ''' <summary>
        ''' Read by LoadSettings, which clears it when the server ping fails.
        ''' </summary>
        Public internet As Boolean ' is there internet or not?

        ''' <summary>
        ''' Holds a single double-quote character.
        ''' </summary>
        Public Const SEP_CHAR As Char = """"c 'shortcut for brackets comp reasons

        Public Sub Upload(ByVal http_folder As String, ByVal folder As String, ByVal file As String)
            ' The whole file is read into memory before the prompt, so its byte count can be shown
            ' and a missing file throws before any dialog; folder and file are joined directly, so
            ' folder must end in a separator.
            Dim bytes As Byte() = System.IO.File.ReadAllBytes(folder & file) 'filebuffer

            If MsgBox("Upload map" & vbCrLf & "Map file size: " & bytes.Length & " bytes" & vbCrLf & "The application will stop responding while uploading, please wait. Do you wish to upload your map?.", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then 'Length = file length
                ' The URL is FTP_IP, then http_folder, a slash and the file name, so FTP_IP is
                ' expected to end in a slash.
                Dim reQuest As FtpWebRequest = Net.WebRequest.Create(FTP_IP & http_folder & "/" & file)
                reQuest.Credentials = New Net.NetworkCredential(FTP_User, FTP_Password)
                reQuest.Method = Net.WebRequestMethods.Ftp.UploadFile
                ' The upload runs synchronously on the calling thread; the success message follows
                ' once the stream is written and disposed.
                Using targetStream As Stream = reQuest.GetRequestStream()
                    targetStream.Write(bytes, 0, bytes.Length)
                End Using
                MsgBox("Map has been uploaded.")
            End If

        End Sub

        'Verify map and AI Combobox Boxes
        Public Function VerifyMapAI() As Boolean

            ' Len(...) > Nothing compares with 0, so both texts must be non-empty; SelectedIndex >
            ' 0 also rejects the first map entry and no selection (-1). When any test fails the
            ' function returns its default False.
            If Main.cmb_diff.Enabled AndAlso Len(Main.cmb_diff.Text) > Nothing AndAlso Len(Main.cmb_maps.Text) > Nothing AndAlso Main.cmb_maps.Enabled AndAlso Main.cmb_maps.SelectedIndex > 0 Then
                Return True
            End If

        End Function

        ' MAP SETTING Functions, enums being a pain in the arse copy and paste
        'Get me the type
        Public Function MyType(ByVal src As String)

            ' No return type is declared, so the result is Object; an unlisted string returns
            ' Nothing.
            Select Case src
                Case "None"
                    MyType = 0
                Case "Player"
                    MyType = 1
                Case "Computer"
                    MyType = 2
                Case "Neutral"
                    MyType = 3
                Case "Hostile"
                    MyType = 4
                Case "Referee"
                    MyType = 5
                Case "Spectator"
                    MyType = 6
            End Select
        End Function

        'Get me the color
        Public Function MyColor(ByVal src As String)
            Dim rnd As New Random

            ' Random picks from 0 to 12, since the upper bound of Next is exclusive, matching the
            ' listed colours; an unlisted name returns Nothing.
            Select Case src
                Case "White"
                    MyColor = 0
                Case "Red"
                    MyColor = 1
                Case "Blue"
                    MyColor = 2
                Case "LightBlue"
                    MyColor = 3
                Case "Purple"
                    MyColor = 4
                Case "Yellow"
                    MyColor = 5
                Case "Orange"
                    MyColor = 6
                Case "Green"
                    MyColor = 7
                Case "Pink"
                    MyColor = 8
                Case "DarkBlue"
                    MyColor = 9
                Case "Gray"
                    MyColor = 10
                Case "DarkGreen"
                    MyColor = 11
                Case "Brown"
                    MyColor = 12
                Case "Random"
                    MyColor = rnd.Next(0, 13)
            End Select
        End Function

        'Get me where does he start?
        Public Function MyStart(ByVal src As String)
            Dim rnd As New Random

            ' Case Nothing also matches an empty string; both it and Random give 1 to 5, because
            ' Next excludes 6. An unlisted value returns Nothing.
            Select Case src
                Case "Slot: 1"
                    MyStart = 1
                Case "Slot: 2"
                    MyStart = 2
                Case "Slot: 3"
                    MyStart = 3
                Case "Slot: 4"
                    MyStart = 4
                Case "Slot: 5"
                    MyStart = 5
                Case "Slot: 6"
                    MyStart = 6
                Case Nothing
                    MyStart = rnd.Next(1, 6)
                Case "Random"
                    MyStart = rnd.Next(1, 6)
            End Select
        End Function

        'Get me the race 'ooh la la'
        Public Sub MyRace(ByVal src As String)

            ' Writes four fixed bytes into the shared RaceArray for the caller to read afterwards;
            ' an unlisted race leaves the previous bytes in place.
            Select Case src
                Case "Terran"
                    RaceArray(0) = &H54
                    RaceArray(1) = &H65
                    RaceArray(2) = &H72
                    RaceArray(3) = &H72
                Case "Protoss"
                    RaceArray(0) = &H50
                    RaceArray(1) = &H72
                    RaceArray(2) = &H6F
                    RaceArray(3) = &H74
                Case "Zerg"
                    RaceArray(0) = &H5A
                    RaceArray(1) = &H65
                    RaceArray(2) = &H72
                    RaceArray(3) = &H67
                Case "Random"
                    RaceArray(0) = &H52
                    RaceArray(1) = &H61
                    RaceArray(2) = &H6E
                    RaceArray(3) = &H64
            End Select
        End Sub

        'TEXT EXTRACTION REGEX
        'Get me the middle
        Public Function Between(ByRef src As String, ByRef start As String, ByRef ended As String, ByRef del As Boolean) As String
            Dim idx1 As Integer
            Dim idx2 As Integer
            Dim s As String = Nothing

            ' Searches for the first start, then for ended only after the end of start. For src
            ' "a[x]b", start "[" and ended "]": idx1 becomes 2, idx2 is 3, the result is "x", and
            ' with del src becomes "ab". If either marker is missing the result is Nothing and src
            ' is untouched.
            idx1 = src.IndexOf(start)
            If Not (idx1 = -1) Then
                idx1 += Len(start)
                idx2 = src.IndexOf(ended, idx1)
                If Not (idx2 = -1) Then
                    s = src.Substring(idx1, (idx2 - idx1))
                    If del = True Then
                        ' src is ByRef, so the caller's string changes; Replace removes every
                        ' occurrence of the full marked span, not only the first.
                        src = src.Replace(start & s & ended, Nothing)
                    End If
                End If
            End If

            Between = s
        End Function


        'Function, sub to 'test if there is a current instance of the application first and foremost.
        Public Sub CheckInstanceOfApp()

            ' Counts running processes with this executable's name; the current one is included,
            ' so more than one means another copy is running, and End stops the application at
            ' once.
            Dim moduleName As String = System.Diagnostics.Process.GetCurrentProcess().MainModule.ModuleName 'Use MainModule.ModuleName to get app name 
            Dim currentProcName As String = System.IO.Path.GetFileNameWithoutExtension(moduleName)
            Dim processes() As Process = Process.GetProcessesByName(currentProcName)

            If processes.Length > 1 Then 'Send an Array of Processes that can be in this instance.
                MessageBox.Show("There is an instance of this application already running.")
                End 'Your forced to Close.
            End If

        End Sub

        'Hard coded path to folder whether subfolder or not, instead of App.Path
        Public Function App_Path() As String
            ' The settings.ini path is appended to this value directly, relying on it ending with
            ' a separator.
            Return AppDomain.CurrentDomain.BaseDirectory
        End Function

    End Module
