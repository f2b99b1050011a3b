'Stand-in for the rating and ladder web service, on 127.0.0.1.   Usage: WebService.exe <port> <folder>
'  launcher/?action=get&maps=NAME&note=0             answers NAME's rating: the whole-number mean of its votes, 0 without
'  launcher/?action=insert&maps=NAME&note=img_star_NN  records a vote of NN for NAME
'  ladder/?inject=ladders&name=..&maps=..&race=..&diff=..&mac=..   keeps the play as one line of <folder>/ladder.log
Module WebService
    ''' <summary>
    ''' Keys are map names compared case-sensitively. Votes live only in memory for as long as the
    ''' process runs.
    ''' </summary>
    Private ReadOnly Votes As New Dictionary(Of String, List(Of Integer))

    Sub Main(ByVal args() As String)
        Dim listener As New HttpListener()
        ' The server listens only on the loopback address. args(0) is the port and args(1) is the
        ' log folder.
        listener.Prefixes.Add("http://127.0.0.1:" & args(0) & "/")
        listener.Start()
        ' It serves one request at a time, without end.
        Do
            Dim context As HttpListenerContext = listener.GetContext()
            Dim query As Specialized.NameValueCollection = context.Request.QueryString
            Dim answer As String = Nothing
            Select Case context.Request.Url.AbsolutePath
                Case "/launcher/"
                    If query("action") = "get" Then
                        ' The mean is rounded half away from zero, so votes 3 and 4 give 3.5,
                        ' answered "4". A map with no votes answers "0".
                        answer = If(Votes.ContainsKey(query("maps")), Math.Round(Votes(query("maps")).Average(), MidpointRounding.AwayFromZero), 0).ToString()
                    ElseIf query("action") = "insert" AndAlso query("note").StartsWith("img_star_") Then
                        If Not Votes.ContainsKey(query("maps")) Then Votes(query("maps")) = New List(Of Integer)
                        Votes(query("maps")).Add(Integer.Parse(query("note").Substring("img_star_".Length)))
                        answer = "OK"
                    End If
                Case "/ladder/"
                    If query("inject") = "ladders" Then
                        ' Each play is appended as one line, and the file is created if missing.
                        File.AppendAllText(Path.Combine(args(1), "ladder.log"), String.Format("name={0} maps={1} race={2} diff={3} mac={4}", query("name"), query("maps"), query("race"), query("diff"), query("mac")) & Environment.NewLine)
                        answer = "OK"
                    End If
            End Select
            ' An unknown path, action or inject value, or an insert whose note lacks the prefix,
            ' gets 404 with "not found".
            context.Response.StatusCode = If(answer Is Nothing, 404, 200)
            Dim body() As Byte = Text.Encoding.UTF8.GetBytes(If(answer, "not found"))
            context.Response.OutputStream.Write(body, 0, body.Length)
            context.Response.Close()
        Loop
    End Sub
End Module
