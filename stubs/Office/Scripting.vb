' Stand-in for the Windows Script Runtime's COM class Scripting.FileSystemObject, which has no COM
' here: CreateObject("Scripting.FileSystemObject") finds this class by its ProgId.
Namespace Global.Scripting

    <Global.System.Runtime.InteropServices.ProgId("Scripting.FileSystemObject")>
    Public Class FileSystemObject

        Public Function FileExists(ByVal FileSpec As String) As Boolean
            Return Global.System.IO.File.Exists(FileSpec)
        End Function
    End Class
End Namespace
