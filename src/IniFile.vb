'settings.ini, read and written by the Windows INI rules: sections and keys match case-insensitively,
'a missing file, section or key gives the default, and a write creates what is missing and keeps the rest.
Public Class IniFile
    Private ReadOnly path As String

    Public Sub New(ByVal path As String)
        Me.path = path
    End Sub

    ''' <summary>
    ''' A missing section or key gives the default. The value is everything after the first "=",
    ''' trimmed, so " Maps = a=b " gives "a=b".
    ''' </summary>
    Public Function GetString(ByVal section As String, ByVal key As String, ByVal defaultValue As String) As String
        Dim lines As List(Of String) = ReadLines()
        Dim header, found, ending As Integer
        Locate(lines, section, key, header, found, ending)
        If found < 0 Then Return defaultValue
        Return lines(found).Substring(lines(found).IndexOf("="c) + 1).Trim()
    End Function

    Public Function GetInteger(ByVal section As String, ByVal key As String, ByVal defaultValue As Integer) As Integer
        Dim value As Integer
        ' A missing key gives Nothing, which TryParse rejects, so it returns the default, as does
        ' text like "enUS".
        If Integer.TryParse(GetString(section, key, Nothing), value) Then Return value
        Return defaultValue
    End Function

    Public Sub WriteString(ByVal section As String, ByVal key As String, ByVal value As String)
        Dim lines As List(Of String) = ReadLines()
        Dim header, found, ending As Integer
        Locate(lines, section, key, header, found, ending)
        If found >= 0 Then
            ' Keeps the key's own spelling, trimmed, and replaces only the value: " INTERNET = -1
            ' " written as internet=0 becomes "INTERNET=0".
            lines(found) = lines(found).Substring(0, lines(found).IndexOf("="c)).Trim() & "=" & value
        ElseIf header >= 0 Then
            ' ending is the next header's index, or lines.Count when the section is last, so the
            ' key goes after everything already in the section.
            lines.Insert(ending, key & "=" & value)
        Else
            ' With no such section, a new one is appended at the end of the file.
            lines.Add("[" & section & "]")
            lines.Add(key & "=" & value)
        End If
        IO.File.WriteAllLines(path, lines)
    End Sub

    Public Sub WriteInteger(ByVal section As String, ByVal key As String, ByVal value As Integer)
        WriteString(section, key, value.ToString())
    End Sub

    Private Function ReadLines() As List(Of String)
        ' A missing file reads as no lines, so the first write creates it.
        If Not IO.File.Exists(path) Then Return New List(Of String)
        Return New List(Of String)(IO.File.ReadAllLines(path))
    End Function

    'Finds the section's header, the key's line in it and the line after its last entry; -1 where missing.
    Private Shared Sub Locate(ByVal lines As List(Of String), ByVal section As String, ByVal key As String, ByRef header As Integer, ByRef found As Integer, ByRef ending As Integer)
        header = -1 : found = -1 : ending = lines.Count
        For i As Integer = 0 To lines.Count - 1
            Dim line As String = lines(i).Trim()
            If line.StartsWith("[") AndAlso line.EndsWith("]") Then
                ' The first header after the matched one ends the search. A later header with the
                ' same section name is never read.
                If header >= 0 Then
                    ending = i
                    Exit For
                End If
                If String.Equals(line.Substring(1, line.Length - 2).Trim(), section, StringComparison.OrdinalIgnoreCase) Then header = i
            ElseIf header >= 0 AndAlso found < 0 AndAlso line.Contains("=") AndAlso Not line.StartsWith(";") Then
                If String.Equals(line.Substring(0, line.IndexOf("="c)).Trim(), key, StringComparison.OrdinalIgnoreCase) Then found = i
            End If
        Next
    End Sub
End Class
