' Stand-in for the Scripting.FileSystemObject COM class, made by CreateObject from this assembly.
Imports System.Runtime.InteropServices

<ProgId("Scripting.FileSystemObject")>
Public Class FileSystemObject

    Public Sub DeleteFolder(FolderSpec As String, Optional Force As Boolean = False)
        Directory.Delete(FolderSpec.Replace("\", "/"), True)
    End Sub

End Class
