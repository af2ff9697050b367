' Stands for ADODB.Connection (ActiveX Data Objects) as CreateObject("ADODB.Connection") gives
' it to an ADOX catalog: Open names a Jet file through its connection string's Data Source, and
' the catalog works on that file through SQLite (see ..\OleDb\JetFile.vb).
Imports System.Runtime.InteropServices
Imports Mono.Data.Sqlite

Namespace ADODB
    <ProgId("ADODB.Connection")>
    Public Class Connection
        Friend Sqlite As SqliteConnection

        Public Property ConnectionString As String

        Public Sub Open(Optional ByVal ConnectionString As String = "", Optional ByVal UserID As String = "", Optional ByVal Password As String = "", Optional ByVal Options As Integer = -1)
            If ConnectionString <> "" Then Me.ConnectionString = ConnectionString
            Sqlite = Global.System.Data.OleDb.JetFile.Connect(Me.ConnectionString, True)
        End Sub

        ''' <summary>adStateOpen (1) or adStateClosed (0).</summary>
        Public ReadOnly Property State As Integer
            Get
                Return If(Sqlite Is Nothing, 0, 1)
            End Get
        End Property

        Public Sub Close()
            If Sqlite IsNot Nothing Then Sqlite.Dispose()
            Sqlite = Nothing
        End Sub
    End Class
End Namespace
