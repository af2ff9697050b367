' Stands for Scripting.FileSystemObject (Microsoft Scripting Runtime, scrrun.dll), reached
' through CreateObject("Scripting.FileSystemObject"); only FileExists is used.
Imports System.Runtime.InteropServices

Namespace Scripting
    <ProgId("Scripting.FileSystemObject")>
    Public Class FileSystemObject
        Public Function FileExists(ByVal FileSpec As String) As Boolean
            Return IO.File.Exists(FileSpec)
        End Function
    End Class
End Namespace
