' Stands for the Jet database engine's file handling, shared by the OleDb replacement and the
' ADOX/ADODB stand-ins: a Jet connection string names the file (Data Source=); the file is a
' SQLite database opened through Mono.Data.Sqlite. Jet ignored the case of file names, so the
' path is matched to the existing file whatever its case. The other Jet keywords (Provider,
' Jet OLEDB:Database Password, Jet OLEDB:System Database, User ID, Mode ...) are accepted and
' have nothing to do here. Also holds the table rebuild that SQLite needs where Jet could alter
' a column or add a primary key in place.
Imports System.Collections.Generic
Imports System.Text
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Friend Class JetColumn
        Public Name As String
        Public Decl As String
        Public DefaultSql As String
        Public NotNull As Boolean
        Public PkOrder As Integer
    End Class

    Friend NotInheritable Class JetFile

        Public Shared Function ConnectionKeys(ByVal ConnectionString As String) As Dictionary(Of String, String)
            Dim keys As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
            For Each part As String In If(ConnectionString, "").Split(";"c)
                Dim i As Integer = part.IndexOf("="c)
                If i > 0 Then
                    Dim value As String = part.Substring(i + 1).Trim()
                    If value.Length >= 2 AndAlso (value(0) = """"c OrElse value(0) = "'"c) AndAlso value(value.Length - 1) = value(0) Then value = value.Substring(1, value.Length - 2)
                    keys(part.Substring(0, i).Trim()) = value
                End If
            Next
            Return keys
        End Function

        Public Shared Function DataSource(ByVal ConnectionString As String) As String
            Dim value As String = Nothing
            ConnectionKeys(ConnectionString).TryGetValue("Data Source", value)
            Return value
        End Function

        ''' <summary>The path of the file as it exists on disk, matching each part whatever its
        ''' case; parts that do not exist are kept as written.</summary>
        Public Shared Function ResolvePath(ByVal Path As String) As String
            If IO.Path.DirectorySeparatorChar = "/"c Then Path = Path.Replace("\"c, "/"c)
            Path = IO.Path.GetFullPath(Path)
            If IO.File.Exists(Path) OrElse IO.Directory.Exists(Path) Then Return Path
            Dim parent As String = IO.Path.GetDirectoryName(Path)
            If parent Is Nothing Then Return Path
            parent = ResolvePath(parent)
            Dim name As String = IO.Path.GetFileName(Path)
            If IO.Directory.Exists(parent) Then
                For Each entry As String In IO.Directory.GetFileSystemEntries(parent)
                    If String.Equals(IO.Path.GetFileName(entry), name, StringComparison.OrdinalIgnoreCase) Then Return entry
                Next
            End If
            Return IO.Path.Combine(parent, name)
        End Function

        ''' <summary>Opens the file the connection string names; MustExist as Jet's open (a
        ''' missing file is an error), not as ADOX's Create.</summary>
        Public Shared Function Connect(ByVal ConnectionString As String, ByVal MustExist As Boolean) As SqliteConnection
            Dim source As String = DataSource(ConnectionString)
            If String.IsNullOrEmpty(source) Then Throw New InvalidOperationException("The connection string names no Data Source.")
            Dim path As String = ResolvePath(source)
            If MustExist AndAlso Not IO.File.Exists(path) Then Throw New IO.FileNotFoundException("Could not find file '" & source & "'.", source)
            If Not MustExist AndAlso IO.File.Exists(path) Then Throw New InvalidOperationException("Database already exists.")
            Dim cn As New SqliteConnection("Data Source=" & path & ";Version=3;Default Timeout=30")
            cn.Open()
            Return cn
        End Function

        Public Shared Function Quote(ByVal Name As String) As String
            Return "[" & Name & "]"
        End Function

        Public Shared Function Execute(ByVal Cn As SqliteConnection, ByVal Sql As String) As Integer
            Using cmd As New SqliteCommand(Sql, Cn)
                Return cmd.ExecuteNonQuery()
            End Using
        End Function

        Public Shared Function TableColumns(ByVal Cn As SqliteConnection, ByVal Table As String) As List(Of JetColumn)
            Dim cols As New List(Of JetColumn)
            Using cmd As New SqliteCommand("PRAGMA table_info(" & Quote(Table) & ")", Cn), rd As SqliteDataReader = cmd.ExecuteReader()
                While rd.Read()
                    cols.Add(New JetColumn With {.Name = CStr(rd("name")), .Decl = If(IsDBNull(rd("type")), "", CStr(rd("type"))),
                        .NotNull = Convert.ToInt32(rd("notnull")) <> 0, .DefaultSql = If(IsDBNull(rd("dflt_value")), Nothing, CStr(rd("dflt_value"))),
                        .PkOrder = Convert.ToInt32(rd("pk"))})
                End While
            End Using
            Return cols
        End Function

        ''' <summary>The table's name as stored, found whatever its case; Nothing if none.</summary>
        Public Shared Function TableName(ByVal Cn As SqliteConnection, ByVal Table As String) As String
            Using cmd As New SqliteCommand("SELECT name FROM sqlite_master WHERE type IN ('table','view') AND name = @n COLLATE NOCASE", Cn)
                cmd.Parameters.Add(New SqliteParameter("@n", Table))
                Return TryCast(cmd.ExecuteScalar(), String)
            End Using
        End Function

        Public Shared Function ColumnSql(ByVal Col As JetColumn, ByVal RowId As Boolean) As String
            If RowId Then Return Quote(Col.Name) & " INTEGER PRIMARY KEY AUTOINCREMENT"
            Dim sql As String = Quote(Col.Name) & If(Col.Decl <> "", " " & Col.Decl, "")
            If Col.NotNull Then sql &= " NOT NULL"
            If Col.DefaultSql IsNot Nothing Then sql &= " DEFAULT " & Col.DefaultSql
            Return sql
        End Function

        ''' <summary>The CREATE TABLE for these columns; a counter that is the whole primary key
        ''' (or the only counter of a table with no key) numbers rows as Jet's did.</summary>
        Public Shared Function CreateSql(ByVal Table As String, ByVal Cols As List(Of JetColumn)) As String
            Dim pk As List(Of JetColumn) = Cols.FindAll(Function(c) c.PkOrder > 0)
            pk.Sort(Function(a, b) a.PkOrder.CompareTo(b.PkOrder))
            Dim counters As List(Of JetColumn) = Cols.FindAll(Function(c) IsCounter(c.Decl))
            Dim rowId As JetColumn = Nothing
            If pk.Count = 1 AndAlso IsCounter(pk(0).Decl) Then rowId = pk(0)
            If pk.Count = 0 AndAlso counters.Count = 1 Then rowId = counters(0)
            Dim sb As New StringBuilder("CREATE TABLE " & Quote(Table) & " (")
            For i As Integer = 0 To Cols.Count - 1
                If i > 0 Then sb.Append(", ")
                sb.Append(ColumnSql(Cols(i), Cols(i) Is rowId))
            Next
            If pk.Count > 0 AndAlso rowId Is Nothing Then
                sb.Append(", PRIMARY KEY (")
                For i As Integer = 0 To pk.Count - 1
                    sb.Append(If(i > 0, ", ", "") & Quote(pk(i).Name))
                Next
                sb.Append(")")
            End If
            Return sb.Append(")").ToString()
        End Function

        ''' <summary>A counter: Jet's COUNTER/AUTOINCREMENT, or SQLite's own autoincrement key as
        ''' table_info reports it (INTEGER).</summary>
        Public Shared Function IsCounter(ByVal Decl As String) As Boolean
            Return Decl.Equals("COUNTER", StringComparison.OrdinalIgnoreCase) OrElse Decl.Equals("AUTOINCREMENT", StringComparison.OrdinalIgnoreCase)
        End Function

        ''' <summary>Rebuilds the table with new column definitions, keeping its rows and indexes.</summary>
        Public Shared Sub Rebuild(ByVal Cn As SqliteConnection, ByVal Table As String, ByVal Cols As List(Of JetColumn))
            Dim indexes As New List(Of String)
            Using cmd As New SqliteCommand("SELECT sql FROM sqlite_master WHERE type = 'index' AND sql IS NOT NULL AND tbl_name = @t", Cn)
                cmd.Parameters.Add(New SqliteParameter("@t", Table))
                Using rd As SqliteDataReader = cmd.ExecuteReader()
                    While rd.Read()
                        indexes.Add(rd.GetString(0))
                    End While
                End Using
            End Using
            ' SQLite reports its autoincrement key as INTEGER: keep it a counter.
            If TableSql(Cn, Table).IndexOf("AUTOINCREMENT", StringComparison.OrdinalIgnoreCase) >= 0 Then
                For Each c As JetColumn In Cols
                    If c.PkOrder > 0 AndAlso c.Decl.Equals("INTEGER", StringComparison.OrdinalIgnoreCase) Then c.Decl = "COUNTER"
                Next
            End If
            Dim oldCols As List(Of JetColumn) = TableColumns(Cn, Table)
            Dim names As New StringBuilder
            For Each c As JetColumn In Cols
                If oldCols.Exists(Function(o) o.Name.Equals(c.Name, StringComparison.OrdinalIgnoreCase)) Then names.Append(If(names.Length > 0, ", ", "") & Quote(c.Name))
            Next
            Dim temp As String = Table & "__rebuild"
            Execute(Cn, "PRAGMA legacy_alter_table = ON")
            Execute(Cn, "SAVEPOINT jet_rebuild")
            Try
                Execute(Cn, CreateSql(temp, Cols))
                If names.Length > 0 Then Execute(Cn, "INSERT INTO " & Quote(temp) & " (" & names.ToString() & ") SELECT " & names.ToString() & " FROM " & Quote(Table))
                Execute(Cn, "DROP TABLE " & Quote(Table))
                Execute(Cn, "ALTER TABLE " & Quote(temp) & " RENAME TO " & Quote(Table))
                For Each sql As String In indexes
                    Execute(Cn, sql)
                Next
                Execute(Cn, "RELEASE jet_rebuild")
            Catch
                Execute(Cn, "ROLLBACK TO jet_rebuild")
                Execute(Cn, "RELEASE jet_rebuild")
                Throw
            Finally
                Execute(Cn, "PRAGMA legacy_alter_table = OFF")
            End Try
        End Sub

        Public Shared Function TableSql(ByVal Cn As SqliteConnection, ByVal Table As String) As String
            Using cmd As New SqliteCommand("SELECT sql FROM sqlite_master WHERE type = 'table' AND name = @t", Cn)
                cmd.Parameters.Add(New SqliteParameter("@t", Table))
                Return If(TryCast(cmd.ExecuteScalar(), String), "")
            End Using
        End Function
    End Class
End Namespace
