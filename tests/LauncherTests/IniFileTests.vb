'IniFile keeps the Windows INI rules that settings.ini rests on.
Public Class IniFileTests
    ''' <summary>
    ''' The file name is random, so a test's first read finds no file.
    ''' </summary>
    Private ReadOnly path As String = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName() & ".ini")

    <Fact>
    Public Sub ReadsMatchCaseInsensitivelyAndFallBackToTheDefault()
        Dim ini As New IniFile(path)
        Assert.Equal("none", ini.GetString("Options", "Internet", "none"))
        File.WriteAllText(path, "; settings" & vbCrLf & "[options]" & vbCrLf & " INTERNET = -1 " & vbCrLf & "Locale=enUS" & vbCrLf & "[Path]" & vbCrLf & "Maps=/games/maps/" & vbCrLf)

        Assert.Equal(-1, ini.GetInteger("Options", "internet", 0))
        Assert.Equal("/games/maps/", ini.GetString("PATH", "maps", Nothing))
        ' "enUS" doesn't parse, which gives 7. "Maps" belongs to [Path] rather than Options, which
        ' gives 3.
        Assert.Equal(7, ini.GetInteger("Options", "Locale", 7))
        Assert.Equal(3, ini.GetInteger("Options", "Maps", 3))
        Assert.Equal("x", ini.GetString("LastUsed", "Map", "x"))
    End Sub

    <Fact>
    Public Sub WritesCreateWhatIsMissingAndKeepTheRest()
        Dim ini As New IniFile(path)
        ini.WriteInteger("Options", "Internet", 1)
        ini.WriteString("Path", "Maps", "/games/maps/")
        ini.WriteInteger("options", "FPS", -1)
        ini.WriteInteger("Options", "internet", 0)

        ' FPS is inserted at the end of [Options], ahead of [Path]. The last write finds
        ' "Internet" case-insensitively and keeps that spelling.
        Assert.Equal({"[Options]", "Internet=0", "FPS=-1", "[Path]", "Maps=/games/maps/"}, File.ReadAllLines(path))
    End Sub
End Class
