'Stand-in for the MagickNet image library: its calls handed on to Magick.NET (Magick.NET-Q8-AnyCPU).
'Images are read and written in the formats that the paths' extensions name, through managed streams.
Namespace MagickNet
    Public NotInheritable Class Magick
        Friend Shared ReadOnly Opened As New List(Of ImageMagick.MagickImage)

        'Magick.NET's native library carries a GLib of its own, which clashes with the system's one that
        'System.Drawing has loaded: Init loads it first, bound to its own symbols (RTLD_NOW Or RTLD_DEEPBIND).
        <Runtime.InteropServices.DllImport("libdl.so.2")>
        Private Shared Function dlopen(ByVal file As String, ByVal mode As Integer) As IntPtr
        End Function

        Public Shared Sub Init()
            Dim native As String = If(Runtime.InteropServices.RuntimeInformation.ProcessArchitecture = Runtime.InteropServices.Architecture.Arm64, "arm64", "x64")
            dlopen(AppDomain.CurrentDomain.BaseDirectory & "libMagick.Native-Q8-" & native & ".dll.so", 2 Or 8)
            ImageMagick.MagickNET.Initialize()
        End Sub

        'Releases the images read since Init.
        Public Shared Sub Term()
            For Each picture As ImageMagick.MagickImage In Opened
                picture.Dispose()
            Next
            Opened.Clear()
        End Sub
    End Class

    Public Class Image
        Private ReadOnly picture As ImageMagick.MagickImage

        Public Sub New(ByVal path As String)
            Using input As Stream = File.OpenRead(path)
                picture = New ImageMagick.MagickImage(input, FormatOf(path))
            End Using
            Magick.Opened.Add(picture)
        End Sub

        Public Sub Write(ByVal path As String)
            Using output As Stream = File.Create(path)
                picture.Write(output, FormatOf(path))
            End Using
        End Sub

        Private Shared Function FormatOf(ByVal path As String) As ImageMagick.MagickFormat
            Return [Enum].Parse(GetType(ImageMagick.MagickFormat), IO.Path.GetExtension(path).TrimStart("."c), True)
        End Function
    End Class
End Namespace
