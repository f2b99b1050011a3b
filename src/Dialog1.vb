''' <summary>
''' Lets the user fetch a map from the FTP map server. On load it lists the server's "maps/" folder
''' into lst_maps; OK downloads the selected name into maps_folder and has Main reload its maps.
''' Both requests go through MapServer, which builds the request from FTP_IP, FTP_User and
''' FTP_Password; the listing passes an empty file name. Any failure goes to Unreachable, which
''' unticks Main.chk_internet and closes the dialog.
''' </summary>
Public Class Dialog1

    'List the maps on the map server, in the folder Upload sends them to
    Private Sub Dialog1_Load() Handles MyBase.Load
        lst_maps.Items.Clear()
        Try
            ' ListDirectory answers one name per line, and Peek gives -1 at the end of the stream,
            ' which ends the loop.
            Using reader As New StreamReader(MapServer("", WebRequestMethods.Ftp.ListDirectory).GetResponseStream())
                Do While reader.Peek() >= 0
                    lst_maps.Items.Add(reader.ReadLine())
                Loop
            End Using
        Catch ex As Exception
            Unreachable()
        End Try
    End Sub

    'Save the chosen map into the maps folder and show it in the main list
    Private Sub OK_Button_Click() Handles OK_Button.Click
        If lst_maps.SelectedIndex >= 0 Then
            Try
                ' File.Create overwrites a map of the same name. Both streams close before
                ' MapsLoad, so the folder is re-read only after the file is complete.
                Using source As Stream = MapServer(lst_maps.Text, WebRequestMethods.Ftp.DownloadFile).GetResponseStream(), target As Stream = File.Create(maps_folder & lst_maps.Text)
                    source.CopyTo(target)
                End Using
                Main.MapsLoad()
            Catch ex As Exception
                Unreachable()
            End Try
        End If
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click() Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Function MapServer(ByVal file As String, ByVal method As String) As WebResponse
        ' The file name is appended as given. FTP_IP must end with "/" for "maps/" to form a path.
        Dim reQuest As FtpWebRequest = WebRequest.Create(FTP_IP & "maps/" & file)
        reQuest.Credentials = New NetworkCredential(FTP_User, FTP_Password)
        reQuest.Method = method
        Return reQuest.GetResponse()
    End Function

    Private Sub Unreachable()
        MsgBox("Host unreachable, connection to server has been disabled.")
        Main.chk_internet.Checked = False
        Me.Close()
    End Sub

End Class
