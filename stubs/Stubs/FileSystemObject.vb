'Stand-in for the Windows scripting component's FileSystemObject, which FileIO.vb makes through CreateObject.
'Relative paths are taken from the working folder, as the component does (Mono's File.Exists and
'Directory.Exists miss a relative path with backslashes, even with MONO_IOMAP).
Namespace Scripting
    Public Class FileSystemObject
        Public Function FolderExists(ByVal path As String) As Boolean
            Return Directory.Exists(IO.Path.GetFullPath(path))
        End Function

        Public Function FileExists(ByVal path As String) As Boolean
            Return File.Exists(IO.Path.GetFullPath(path))
        End Function

        Public Sub CopyFile(ByVal source As String, ByVal destination As String, ByVal overwrite As Boolean)
            File.Copy(source, destination, overwrite)
        End Sub
    End Class
End Namespace
