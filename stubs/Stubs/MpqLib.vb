'Stand-in for the MpqLib map-archive library (a real MPQ reader and writer would outgrow its callers).
'An archive is a zip file whose entries are the archive's files, named as the callers write them
'(backslashes, e.g. "enUS.SC2Data\LocalizedData\GameStrings.txt") and matched case-insensitively.
Namespace MpqLib.Mpq
    Public Class CArchive
        Private ReadOnly archive As ZipArchive

        Public Sub New(ByVal path As String)
            archive = New ZipArchive(New FileStream(path, FileMode.OpenOrCreate, FileAccess.ReadWrite), ZipArchiveMode.Update)
        End Sub

        Private Function Find(ByVal name As String) As ZipArchiveEntry
            Return archive.Entries.FirstOrDefault(Function(entry) String.Equals(entry.FullName, name, StringComparison.OrdinalIgnoreCase))
        End Function

        Public Function FileExists(ByVal name As String) As Boolean
            Return Find(name) IsNot Nothing
        End Function

        Public Sub ExportFile(ByVal name As String, ByVal destination As String)
            Using source As Stream = Find(name).Open(), target As Stream = File.Create(destination)
                source.CopyTo(target)
            End Using
        End Sub

        'Adds the file, or replaces the one of that name.
        Public Sub ImportFile(ByVal name As String, ByVal source As String)
            Dim existing As ZipArchiveEntry = Find(name)
            If existing IsNot Nothing Then existing.Delete()
            Using input As Stream = File.OpenRead(source), target As Stream = archive.CreateEntry(name).Open()
                input.CopyTo(target)
            End Using
        End Sub

        'Saves the archive and releases its file.
        Public Sub Close()
            archive.Dispose()
        End Sub
    End Class
End Namespace
