' Stands for the help viewer Mono's Help.ShowHelp starts (MONO_HELP_VIEWER, chmsee by default):
' shows the text of the help file it is given ("file#topic" or a file: URL) in a window.
Imports System.IO
Imports System.Windows.Forms

Public Module Viewer

    Public Sub Main(ByVal args() As String)
        Dim sFile As String = String.Join(" ", args)
        If sFile.StartsWith("file://") Then sFile = New Uri(sFile).LocalPath
        If sFile.Contains("#") Then sFile = sFile.Substring(0, sFile.IndexOf("#"))
        Dim sText As String = If(File.Exists(sFile), File.ReadAllText(sFile), "Help file not found: " & sFile)
        Dim frmHelp As New Form With {.Text = "Help - " & Path.GetFileName(sFile), .Width = 640, .Height = 480}
        frmHelp.Controls.Add(New TextBox With {.Multiline = True, .ReadOnly = True, .ScrollBars = ScrollBars.Vertical, .Dock = DockStyle.Fill, .Text = sText})
        Application.Run(frmHelp)
    End Sub

End Module
