' Stand-in for Scripting.FileSystemObject (the Windows Scripting runtime), made by
' CreateObject("Scripting.FileSystemObject"): FileExists checks the file system for real.
Imports System.Runtime.InteropServices

<ProgId("Scripting.FileSystemObject")>
Public Class FileSystemObject

    Public Function FileExists(FileSpec As String) As Boolean
        Return System.IO.File.Exists(FileSpec)
    End Function

End Class
