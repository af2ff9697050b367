' Stands for System.Data.OleDb with the Jet OLE DB provider (Microsoft.Jet.OLEDB.4.0), which Mono
' does not have: the classes the program uses, handing the work to SQLite through Mono.Data.Sqlite.
' The Jet file named by Data Source is a SQLite database (JetFile.vb); Jet SQL is translated on
' the way (JetSql.vb). This source is compiled into each part that uses OleDb (see the repository's
' Directory.Build.targets), where it takes the place of the framework's classes of the same names.
Imports System.Collections.Generic
Imports System.ComponentModel
Imports System.Data.Common
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    ''' <summary>
    ''' Only eight OleDbType members exist here, each with the framework's number. The framework's
    ''' enum also has BigInt, SmallInt, Double, Decimal, Single and more, so those types cannot be
    ''' named in this code.
    ''' </summary>
    Public Enum OleDbType
        [Integer] = 3
        Currency = 6
        [Date] = 7
        [Boolean] = 11
        DBDate = 133
        DBTimeStamp = 135
        VarChar = 200
        VarWChar = 202
    End Enum

    Public NotInheritable Class OleDbSchemaGuid
        Public Shared ReadOnly Tables As New Guid("c8b52229-5cf3-11ce-ade5-00aa0044773d")
    End Class

    Public Class OleDbException
        Inherits DbException

        Friend Sub New(ByVal Inner As Exception)
            MyBase.New(Inner.Message, Inner)
        End Sub
    End Class

    Public Class OleDbConnection
        Inherits DbConnection
        Implements ICloneable

        Private m_ConnectionString As String = ""
        Friend Sqlite As SqliteConnection

        Public Sub New()
        End Sub

        Public Sub New(ByVal ConnectionString As String)
            m_ConnectionString = ConnectionString
        End Sub

        Public Overrides Property ConnectionString As String
            Get
                Return m_ConnectionString
            End Get
            Set(ByVal value As String)
                ' The string is replaced even while the connection is open. The framework's
                ' OleDbConnection throws InvalidOperationException for that.
                m_ConnectionString = If(value, "")
            End Set
        End Property

        Public Overrides ReadOnly Property Database As String
            Get
                Return ""
            End Get
        End Property

        Public Overrides ReadOnly Property DataSource As String
            Get
                Return If(JetFile.DataSource(m_ConnectionString), "")
            End Get
        End Property

        Public Overrides ReadOnly Property ServerVersion As String
            Get
                ' This is a fixed string, and it is returned even when the connection is closed.
                ' The framework's version asks the provider and throws InvalidOperationException
                ' while the connection is closed.
                Return "04.00.0000"
            End Get
        End Property

        Public Overrides ReadOnly Property State As ConnectionState
            Get
                Return If(Sqlite Is Nothing, ConnectionState.Closed, ConnectionState.Open)
            End Get
        End Property

        Public Overrides Sub Open()
            If Sqlite IsNot Nothing Then Throw New InvalidOperationException("The connection was not closed. The connection's current state is open.")
            Try
                Sqlite = JetFile.Connect(m_ConnectionString, True)
            Catch ex As Exception When Not TypeOf ex Is InvalidOperationException
                Throw New OleDbException(ex)
            End Try
        End Sub

        Public Overrides Sub Close()
            If Sqlite IsNot Nothing Then Sqlite.Dispose()
            Sqlite = Nothing
        End Sub

        Public Overrides Sub ChangeDatabase(ByVal databaseName As String)
            ' This always throws here, whereas the framework's OleDbConnection hands the change to
            ' the provider.
            Throw New NotSupportedException()
        End Sub

        Protected Overrides Function BeginDbTransaction(ByVal isolationLevel As IsolationLevel) As DbTransaction
            ' Transactions are refused, so BeginTransaction always throws here. The framework's
            ' version starts an OleDbTransaction on the provider.
            Throw New NotSupportedException()
        End Function

        Protected Overrides Function CreateDbCommand() As DbCommand
            Return New OleDbCommand With {.Connection = Me}
        End Function

        Public Function Clone() As Object Implements ICloneable.Clone
            Return New OleDbConnection(m_ConnectionString)
        End Function

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then Close()
            MyBase.Dispose(disposing)
        End Sub

        ''' <summary>The OLE DB TABLES rowset: TABLE_CATALOG, TABLE_SCHEMA, TABLE_NAME, TABLE_TYPE
        ''' ("TABLE" or "VIEW"), restricted by any of those four given.</summary>
        Public Function GetOleDbSchemaTable(ByVal schema As Guid, ByVal restrictions As Object()) As DataTable
            ' Only the Tables rowset is served, and it has five columns listing SQLite tables and
            ' views. The framework's Jet rowset also carries TABLE_GUID, TABLE_PROPID,
            ' DATE_CREATED and DATE_MODIFIED, and it lists system tables as well.
            If schema <> OleDbSchemaGuid.Tables Then Throw New ArgumentException("The schema is not supported.")
            If Sqlite Is Nothing Then Throw New InvalidOperationException("The connection is closed.")
            Dim dt As New DataTable("Tables")
            For Each name As String In {"TABLE_CATALOG", "TABLE_SCHEMA", "TABLE_NAME", "TABLE_TYPE"}
                dt.Columns.Add(name, GetType(String))
            Next
            dt.Columns.Add("DESCRIPTION", GetType(String))
            Using cmd As New SqliteCommand("SELECT name, type FROM sqlite_master WHERE type IN ('table','view') AND name NOT LIKE 'sqlite_%' ORDER BY name", Sqlite), rd As SqliteDataReader = cmd.ExecuteReader()
                While rd.Read()
                    Dim row As Object() = {DBNull.Value, DBNull.Value, rd.GetString(0), rd.GetString(1).ToUpperInvariant(), DBNull.Value}
                    Dim keep As Boolean = True
                    For k As Integer = 0 To Math.Min(If(restrictions Is Nothing, 0, restrictions.Length), 4) - 1
                        If restrictions(k) IsNot Nothing AndAlso Not String.Equals(CStr(restrictions(k)), TryCast(row(k), String), StringComparison.OrdinalIgnoreCase) Then keep = False
                    Next
                    If keep Then dt.Rows.Add(row)
                End While
            End Using
            Return dt
        End Function
    End Class

    Public Class OleDbParameter
        Inherits DbParameter
        Implements ICloneable

        Private m_Type As OleDbType = OleDbType.VarWChar
        Private m_DbType As DbType = DbType.String

        Public Sub New()
        End Sub

        Public Sub New(ByVal name As String, ByVal value As Object)
            ParameterName = name
            ' Setting the value leaves OleDbType at VarWChar. The framework infers OleDbType from
            ' the value's type when none was set, but here JetSql.ToStored converts only by the
            ' value's own runtime type.
            Me.Value = value
        End Sub

        Public Sub New(ByVal name As String, ByVal dataType As OleDbType)
            ParameterName = name
            OleDbType = dataType
        End Sub

        Public Sub New(ByVal name As String, ByVal dataType As OleDbType, ByVal size As Integer)
            Me.New(name, dataType)
            Me.Size = size
        End Sub

        Public Sub New(ByVal name As String, ByVal dataType As OleDbType, ByVal size As Integer, ByVal srcColumn As String)
            Me.New(name, dataType, size)
            SourceColumn = srcColumn
        End Sub

        Public Sub New(ByVal parameterName As String, ByVal dbType As OleDbType, ByVal size As Integer, ByVal direction As ParameterDirection, ByVal isNullable As Boolean, ByVal precision As Byte, ByVal scale As Byte, ByVal srcColumn As String, ByVal srcVersion As DataRowVersion, ByVal value As Object)
            Me.New(parameterName, dbType, size, srcColumn)
            Me.Direction = direction
            Me.IsNullable = isNullable
            Me.Precision = precision
            Me.Scale = scale
            SourceVersion = srcVersion
            Me.Value = value
        End Sub

        Public Property OleDbType As OleDbType
            Get
                Return m_Type
            End Get
            Set(ByVal value As OleDbType)
                m_Type = value
                Select Case value
                    Case OleDbType.Integer : m_DbType = DbType.Int32
                    Case OleDbType.Currency : m_DbType = DbType.Currency
                    Case OleDbType.Boolean : m_DbType = DbType.Boolean
                    Case OleDbType.Date, OleDbType.DBTimeStamp : m_DbType = DbType.DateTime
                    Case OleDbType.DBDate : m_DbType = DbType.Date
                    Case OleDbType.VarChar : m_DbType = DbType.AnsiString
                    Case Else : m_DbType = DbType.String
                End Select
            End Set
        End Property

        Public Overrides Property DbType As DbType
            Get
                Return m_DbType
            End Get
            Set(ByVal value As DbType)
                m_DbType = value
                Select Case value
                    ' Int16, Int64 and Byte fall to Integer, and Decimal, Double and Single fall
                    ' to Currency, because this enum lacks the framework's SmallInt, BigInt,
                    ' UnsignedTinyInt, Decimal, Double and Single. The framework's parameter maps
                    ' each of these to its own type.
                    Case DbType.Int16, DbType.Int32, DbType.Int64, DbType.Byte : m_Type = OleDbType.Integer
                    Case DbType.Currency, DbType.Decimal, DbType.Double, DbType.Single : m_Type = OleDbType.Currency
                    Case DbType.Boolean : m_Type = OleDbType.Boolean
                    Case DbType.Date : m_Type = OleDbType.DBDate
                    Case DbType.DateTime, DbType.DateTime2, DbType.Time : m_Type = OleDbType.Date
                    Case DbType.AnsiString, DbType.AnsiStringFixedLength : m_Type = OleDbType.VarChar
                    Case Else : m_Type = OleDbType.VarWChar
                End Select
            End Set
        End Property

        Public Overrides Sub ResetDbType()
            OleDbType = OleDbType.VarWChar
        End Sub

        Public Overrides Property Direction As ParameterDirection = ParameterDirection.Input
        Public Overrides Property IsNullable As Boolean
        Public Overrides Property ParameterName As String = ""
        Public Overrides Property Size As Integer
        Public Overrides Property SourceColumn As String = ""
        Public Overrides Property SourceColumnNullMapping As Boolean
        Public Overrides Property SourceVersion As DataRowVersion = DataRowVersion.Current
        Public Overrides Property Value As Object
        Public Shadows Property Precision As Byte
        Public Shadows Property Scale As Byte

        Public Function Clone() As Object Implements ICloneable.Clone
            Return MemberwiseClone()
        End Function
    End Class

    Public Class OleDbParameterCollection
        Inherits DbParameterCollection

        Private ReadOnly m_Items As New List(Of OleDbParameter)

        Public Overloads Function Add(ByVal value As OleDbParameter) As OleDbParameter
            ' Null, or a parameter already held by this or another collection, is stored as it is.
            ' The framework's collection throws for both.
            m_Items.Add(value)
            Return value
        End Function

        Public Overloads Overrides Function Add(ByVal value As Object) As Integer
            m_Items.Add(DirectCast(value, OleDbParameter))
            Return m_Items.Count - 1
        End Function

        Public Overloads Function Add(ByVal parameterName As String, ByVal oleDbType As OleDbType) As OleDbParameter
            Return Add(New OleDbParameter(parameterName, oleDbType))
        End Function

        Public Overloads Function Add(ByVal parameterName As String, ByVal oleDbType As OleDbType, ByVal size As Integer) As OleDbParameter
            Return Add(New OleDbParameter(parameterName, oleDbType, size))
        End Function

        Public Overloads Function Add(ByVal parameterName As String, ByVal oleDbType As OleDbType, ByVal size As Integer, ByVal sourceColumn As String) As OleDbParameter
            Return Add(New OleDbParameter(parameterName, oleDbType, size, sourceColumn))
        End Function

        Public Function AddWithValue(ByVal parameterName As String, ByVal value As Object) As OleDbParameter
            Return Add(New OleDbParameter(parameterName, value))
        End Function

        Default Public Shadows Property Item(ByVal index As Integer) As OleDbParameter
            Get
                Return m_Items(index)
            End Get
            Set(ByVal value As OleDbParameter)
                m_Items(index) = value
            End Set
        End Property

        Default Public Shadows Property Item(ByVal parameterName As String) As OleDbParameter
            Get
                Return m_Items(CheckedIndex(parameterName))
            End Get
            Set(ByVal value As OleDbParameter)
                m_Items(CheckedIndex(parameterName)) = value
            End Set
        End Property

        Private Function CheckedIndex(ByVal parameterName As String) As Integer
            Dim i As Integer = IndexOf(parameterName)
            If i < 0 Then Throw New IndexOutOfRangeException("An OleDbParameter with ParameterName '" & parameterName & "' is not contained by this OleDbParameterCollection.")
            Return i
        End Function

        Public Overrides ReadOnly Property Count As Integer
            Get
                Return m_Items.Count
            End Get
        End Property

        Public Overrides ReadOnly Property SyncRoot As Object
            Get
                Return m_Items
            End Get
        End Property

        Public Overrides Sub AddRange(ByVal values As Array)
            For Each v As Object In values
                Add(v)
            Next
        End Sub

        Public Overrides Sub Clear()
            m_Items.Clear()
        End Sub

        Public Overloads Overrides Function Contains(ByVal value As Object) As Boolean
            Return IndexOf(value) >= 0
        End Function

        Public Overloads Overrides Function Contains(ByVal value As String) As Boolean
            Return IndexOf(value) >= 0
        End Function

        Public Overrides Sub CopyTo(ByVal array As Array, ByVal index As Integer)
            CType(m_Items, ICollection).CopyTo(array, index)
        End Sub

        Public Overrides Function GetEnumerator() As IEnumerator
            Return m_Items.GetEnumerator()
        End Function

        Protected Overloads Overrides Function GetParameter(ByVal index As Integer) As DbParameter
            Return m_Items(index)
        End Function

        Protected Overloads Overrides Function GetParameter(ByVal parameterName As String) As DbParameter
            Return Item(parameterName)
        End Function

        Public Overloads Overrides Function IndexOf(ByVal value As Object) As Integer
            Return m_Items.IndexOf(TryCast(value, OleDbParameter))
        End Function

        Public Overloads Overrides Function IndexOf(ByVal parameterName As String) As Integer
            Return m_Items.FindIndex(Function(p) String.Equals(p.ParameterName, parameterName, StringComparison.OrdinalIgnoreCase))
        End Function

        Public Overrides Sub Insert(ByVal index As Integer, ByVal value As Object)
            m_Items.Insert(index, DirectCast(value, OleDbParameter))
        End Sub

        Public Overrides Sub Remove(ByVal value As Object)
            ' A parameter that is not in the list is ignored silently here, where the framework's
            ' Remove throws ArgumentException.
            m_Items.Remove(DirectCast(value, OleDbParameter))
        End Sub

        Public Overloads Overrides Sub RemoveAt(ByVal index As Integer)
            m_Items.RemoveAt(index)
        End Sub

        Public Overloads Overrides Sub RemoveAt(ByVal parameterName As String)
            m_Items.RemoveAt(CheckedIndex(parameterName))
        End Sub

        Protected Overloads Overrides Sub SetParameter(ByVal index As Integer, ByVal value As DbParameter)
            m_Items(index) = DirectCast(value, OleDbParameter)
        End Sub

        Protected Overloads Overrides Sub SetParameter(ByVal parameterName As String, ByVal value As DbParameter)
            m_Items(CheckedIndex(parameterName)) = DirectCast(value, OleDbParameter)
        End Sub
    End Class

    Public Class OleDbCommand
        Inherits DbCommand
        Implements ICloneable

        Private m_Connection As OleDbConnection
        Private ReadOnly m_Parameters As New OleDbParameterCollection

        Public Sub New()
        End Sub

        Public Sub New(ByVal cmdText As String)
            CommandText = cmdText
        End Sub

        Public Sub New(ByVal cmdText As String, ByVal connection As OleDbConnection)
            CommandText = cmdText
            m_Connection = connection
        End Sub

        Public Overrides Property CommandText As String = ""
        ''' <summary>
        ''' This value is kept but never passed to the SQLite command, so it has no effect. The
        ''' framework's command gives it to the provider.
        ''' </summary>
        Public Overrides Property CommandTimeout As Integer = 30
        Public Overrides Property CommandType As CommandType = CommandType.Text
        Public Overrides Property DesignTimeVisible As Boolean = True
        Public Overrides Property UpdatedRowSource As UpdateRowSource = UpdateRowSource.Both

        Public Shadows Property Connection As OleDbConnection
            Get
                Return m_Connection
            End Get
            Set(ByVal value As OleDbConnection)
                m_Connection = value
            End Set
        End Property

        Protected Overrides Property DbConnection As DbConnection
            Get
                Return m_Connection
            End Get
            Set(ByVal value As DbConnection)
                m_Connection = DirectCast(value, OleDbConnection)
            End Set
        End Property

        Public Shadows ReadOnly Property Parameters As OleDbParameterCollection
            Get
                Return m_Parameters
            End Get
        End Property

        Protected Overrides ReadOnly Property DbParameterCollection As DbParameterCollection
            Get
                Return m_Parameters
            End Get
        End Property

        Protected Overrides Property DbTransaction As DbTransaction
            Get
                ' No transaction is kept: the getter returns Nothing and the setter drops its
                ' value. The framework's command stores the transaction and checks it against the
                ' connection.
                Return Nothing
            End Get
            Set(ByVal value As DbTransaction)
            End Set
        End Property

        ''' <summary>
        ''' This does nothing here, while the framework's version asks the provider to cancel a
        ''' running command.
        ''' </summary>
        Public Overrides Sub Cancel()
        End Sub

        Public Overrides Sub Prepare()
        End Sub

        Protected Overrides Function CreateDbParameter() As DbParameter
            Return New OleDbParameter()
        End Function

        Public Function Clone() As Object Implements ICloneable.Clone
            Dim c As New OleDbCommand(CommandText, m_Connection) With {.CommandType = CommandType, .CommandTimeout = CommandTimeout, .UpdatedRowSource = UpdatedRowSource}
            For Each p As OleDbParameter In m_Parameters
                c.Parameters.Add(DirectCast(p.Clone(), OleDbParameter))
            Next
            Return c
        End Function

        ''' <summary>The SQLite command for this Jet statement, its parameters bound in order.</summary>
        Private Function Build() As SqliteCommand
            If m_Connection Is Nothing OrElse m_Connection.Sqlite Is Nothing Then Throw New InvalidOperationException("ExecuteReader requires an open and available Connection. The connection's current state is closed.")
            Dim count As Integer
            Dim sql As String = JetSql.Translate(If(CommandType = CommandType.TableDirect, "SELECT * FROM [" & CommandText & "]", CommandText), count)
            ' A stored procedure becomes a select of all columns from the table or view of that
            ' name. The parameters bound are only those counted while translating the name itself,
            ' normally none. The framework's Jet provider runs the saved query and passes it the
            ' parameters.
            If CommandType = CommandType.StoredProcedure Then sql = "SELECT * FROM [" & CommandText & "]"
            If count > m_Parameters.Count Then Throw New OleDbException(New InvalidOperationException("No value given for one or more required parameters."))
            Dim cmd As New SqliteCommand(sql, m_Connection.Sqlite)
            For i As Integer = 1 To count
                Dim p As OleDbParameter = m_Parameters(i - 1)
                cmd.Parameters.Add(New SqliteParameter("@p" & i, JetSql.ToStored(p.OleDbType, p.Value)))
            Next
            Return cmd
        End Function

        Public Overrides Function ExecuteNonQuery() As Integer
            Try
                Dim alter As Text.RegularExpressions.Match = JetSql.AlterColumn.Match(CommandText)
                If alter.Success Then Return AlterColumn(alter)
                Using cmd As SqliteCommand = Build()
                    Return cmd.ExecuteNonQuery()
                End Using
            Catch ex As SqliteException
                Throw New OleDbException(ex)
            End Try
        End Function

        ''' <summary>ALTER TABLE t ALTER [COLUMN] c type: the table is rebuilt with the column's new type.</summary>
        Private Function AlterColumn(ByVal alter As Text.RegularExpressions.Match) As Integer
            If m_Connection Is Nothing OrElse m_Connection.Sqlite Is Nothing Then Throw New InvalidOperationException("ExecuteNonQuery requires an open and available Connection.")
            Dim table As String = JetFile.TableName(m_Connection.Sqlite, alter.Groups(1).Value.Trim("["c, "]"c))
            If table Is Nothing Then Throw New OleDbException(New ArgumentException("The Microsoft Jet database engine cannot find the input table or query '" & alter.Groups(1).Value & "'."))
            Dim name As String = alter.Groups(2).Value.Trim("["c, "]"c)
            Dim cols As List(Of JetColumn) = JetFile.TableColumns(m_Connection.Sqlite, table)
            Dim col As JetColumn = cols.Find(Function(c) String.Equals(c.Name, name, StringComparison.OrdinalIgnoreCase))
            If col Is Nothing Then Throw New OleDbException(New ArgumentException("Invalid field definition '" & name & "' in definition of index or relationship."))
            Dim count As Integer
            col.Decl = JetSql.Translate("ALTER TABLE t ADD " & alter.Groups(3).Value, count).Substring("ALTER TABLE t ADD ".Length)
            JetFile.Rebuild(m_Connection.Sqlite, table, cols)
            Return 0
        End Function

        Public Overrides Function ExecuteScalar() As Object
            Using rd As DbDataReader = ExecuteDbDataReader(CommandBehavior.Default)
                Return If(rd.Read() AndAlso rd.FieldCount > 0, rd.GetValue(0), Nothing)
            End Using
        End Function

        Public Shadows Function ExecuteReader() As OleDbDataReader
            Return ExecuteReader(CommandBehavior.Default)
        End Function

        Public Shadows Function ExecuteReader(ByVal behavior As CommandBehavior) As OleDbDataReader
            Return DirectCast(ExecuteDbDataReader(behavior), OleDbDataReader)
        End Function

        Protected Overrides Function ExecuteDbDataReader(ByVal behavior As CommandBehavior) As DbDataReader
            Dim cmd As SqliteCommand = Build()
            Try
                Return New OleDbDataReader(cmd.ExecuteReader(behavior), If((behavior And CommandBehavior.CloseConnection) <> 0, m_Connection, Nothing))
            Catch ex As SqliteException
                Throw New OleDbException(ex)
            End Try
        End Function
    End Class

    Public Class OleDbDataReader
        Inherits DbDataReader

        Private ReadOnly m_Reader As SqliteDataReader
        Private ReadOnly m_CloseConnection As OleDbConnection

        Friend Sub New(ByVal reader As SqliteDataReader, ByVal closeConnection As OleDbConnection)
            m_Reader = reader
            m_CloseConnection = closeConnection
        End Sub

        Public Overrides ReadOnly Property Depth As Integer
            Get
                Return m_Reader.Depth
            End Get
        End Property

        Public Overrides ReadOnly Property FieldCount As Integer
            Get
                Return m_Reader.FieldCount
            End Get
        End Property

        Public Overrides ReadOnly Property VisibleFieldCount As Integer
            Get
                Return m_Reader.VisibleFieldCount
            End Get
        End Property

        Public Overrides ReadOnly Property HasRows As Boolean
            Get
                Return m_Reader.HasRows
            End Get
        End Property

        Public Overrides ReadOnly Property IsClosed As Boolean
            Get
                Return m_Reader.IsClosed
            End Get
        End Property

        Public Overrides ReadOnly Property RecordsAffected As Integer
            Get
                Return m_Reader.RecordsAffected
            End Get
        End Property

        Default Public Overloads Overrides ReadOnly Property Item(ByVal ordinal As Integer) As Object
            Get
                Return GetValue(ordinal)
            End Get
        End Property

        Default Public Overloads Overrides ReadOnly Property Item(ByVal name As String) As Object
            Get
                Return GetValue(GetOrdinal(name))
            End Get
        End Property

        Public Overrides Sub Close()
            m_Reader.Close()
            If m_CloseConnection IsNot Nothing Then m_CloseConnection.Close()
        End Sub

        Public Overrides Function GetSchemaTable() As DataTable
            Dim schema As DataTable = m_Reader.GetSchemaTable()
            For Each row As DataRow In schema.Rows
                If row("DataType") Is GetType(Long) Then row("DataType") = GetType(Integer)
            Next
            Return schema
        End Function

        Public Overrides Function NextResult() As Boolean
            Return m_Reader.NextResult()
        End Function

        Public Overrides Function Read() As Boolean
            Return m_Reader.Read()
        End Function

        Public Overrides Function GetBoolean(ByVal ordinal As Integer) As Boolean
            Return m_Reader.GetBoolean(ordinal)
        End Function

        Public Overrides Function GetByte(ByVal ordinal As Integer) As Byte
            Return m_Reader.GetByte(ordinal)
        End Function

        Public Overrides Function GetBytes(ByVal ordinal As Integer, ByVal dataOffset As Long, ByVal buffer() As Byte, ByVal bufferOffset As Integer, ByVal length As Integer) As Long
            Return m_Reader.GetBytes(ordinal, dataOffset, buffer, bufferOffset, length)
        End Function

        Public Overrides Function GetChar(ByVal ordinal As Integer) As Char
            Return m_Reader.GetChar(ordinal)
        End Function

        Public Overrides Function GetChars(ByVal ordinal As Integer, ByVal dataOffset As Long, ByVal buffer() As Char, ByVal bufferOffset As Integer, ByVal length As Integer) As Long
            Return m_Reader.GetChars(ordinal, dataOffset, buffer, bufferOffset, length)
        End Function

        Public Overrides Function GetDataTypeName(ByVal ordinal As Integer) As String
            Return m_Reader.GetDataTypeName(ordinal)
        End Function

        Public Overrides Function GetDateTime(ByVal ordinal As Integer) As DateTime
            Return m_Reader.GetDateTime(ordinal)
        End Function

        Public Overrides Function GetDecimal(ByVal ordinal As Integer) As Decimal
            Return m_Reader.GetDecimal(ordinal)
        End Function

        Public Overrides Function GetDouble(ByVal ordinal As Integer) As Double
            Return m_Reader.GetDouble(ordinal)
        End Function

        Public Overrides Function GetEnumerator() As IEnumerator
            Return New DbEnumerator(Me)
        End Function

        ''' <summary>Jet has no 64-bit integers: SQLite's come back as Jet's Long (Int32).</summary>
        Public Overrides Function GetFieldType(ByVal ordinal As Integer) As Type
            Dim t As Type = m_Reader.GetFieldType(ordinal)
            Return If(t Is GetType(Long), GetType(Integer), t)
        End Function

        Public Overrides Function GetFloat(ByVal ordinal As Integer) As Single
            Return m_Reader.GetFloat(ordinal)
        End Function

        Public Overrides Function GetGuid(ByVal ordinal As Integer) As Guid
            Return m_Reader.GetGuid(ordinal)
        End Function

        Public Overrides Function GetInt16(ByVal ordinal As Integer) As Short
            Return m_Reader.GetInt16(ordinal)
        End Function

        Public Overrides Function GetInt32(ByVal ordinal As Integer) As Integer
            Return m_Reader.GetInt32(ordinal)
        End Function

        Public Overrides Function GetInt64(ByVal ordinal As Integer) As Long
            Return m_Reader.GetInt64(ordinal)
        End Function

        Public Overrides Function GetName(ByVal ordinal As Integer) As String
            Return m_Reader.GetName(ordinal)
        End Function

        Public Overrides Function GetOrdinal(ByVal name As String) As Integer
            Return m_Reader.GetOrdinal(name)
        End Function

        Public Overrides Function GetString(ByVal ordinal As Integer) As String
            Return m_Reader.GetString(ordinal)
        End Function

        Public Overrides Function GetValue(ByVal ordinal As Integer) As Object
            Dim v As Object = m_Reader.GetValue(ordinal)
            Return If(TypeOf v Is Long, CInt(v), v)
        End Function

        Public Overrides Function GetValues(ByVal values() As Object) As Integer
            Dim n As Integer = Math.Min(values.Length, FieldCount)
            For i As Integer = 0 To n - 1
                values(i) = GetValue(i)
            Next
            Return n
        End Function

        Public Overrides Function IsDBNull(ByVal ordinal As Integer) As Boolean
            Return m_Reader.IsDBNull(ordinal)
        End Function
    End Class

    Public Class OleDbRowUpdatedEventArgs
        Inherits RowUpdatedEventArgs

        Public Sub New(ByVal dataRow As DataRow, ByVal command As IDbCommand, ByVal statementType As StatementType, ByVal tableMapping As DataTableMapping)
            MyBase.New(dataRow, command, statementType, tableMapping)
        End Sub

        Public Shadows ReadOnly Property Command As OleDbCommand
            Get
                Return DirectCast(MyBase.Command, OleDbCommand)
            End Get
        End Property
    End Class

    Public Delegate Sub OleDbRowUpdatedEventHandler(ByVal sender As Object, ByVal e As OleDbRowUpdatedEventArgs)

    Public Class OleDbDataAdapter
        Inherits DbDataAdapter
        Implements IDbDataAdapter, ICloneable

        Private m_Select, m_Insert, m_Update, m_Delete As OleDbCommand

        Public Event RowUpdated As OleDbRowUpdatedEventHandler
        ''' <summary>Where a command builder supplies the commands the adapter lacks.</summary>
        Friend Event RowUpdating As EventHandler(Of RowUpdatingEventArgs)

        Public Sub New()
        End Sub

        Public Sub New(ByVal selectCommand As OleDbCommand)
            m_Select = selectCommand
        End Sub

        Public Sub New(ByVal selectCommandText As String, ByVal selectConnection As OleDbConnection)
            m_Select = New OleDbCommand(selectCommandText, selectConnection)
        End Sub

        Public Sub New(ByVal selectCommandText As String, ByVal selectConnectionString As String)
            m_Select = New OleDbCommand(selectCommandText, New OleDbConnection(selectConnectionString))
        End Sub

        Public Shadows Property SelectCommand As OleDbCommand
            Get
                Return m_Select
            End Get
            Set(ByVal value As OleDbCommand)
                m_Select = value
            End Set
        End Property

        Public Shadows Property InsertCommand As OleDbCommand
            Get
                Return m_Insert
            End Get
            Set(ByVal value As OleDbCommand)
                m_Insert = value
            End Set
        End Property

        Public Shadows Property UpdateCommand As OleDbCommand
            Get
                Return m_Update
            End Get
            Set(ByVal value As OleDbCommand)
                m_Update = value
            End Set
        End Property

        Public Shadows Property DeleteCommand As OleDbCommand
            Get
                Return m_Delete
            End Get
            Set(ByVal value As OleDbCommand)
                m_Delete = value
            End Set
        End Property

        Private Property IDbSelectCommand As IDbCommand Implements IDbDataAdapter.SelectCommand
            Get
                Return m_Select
            End Get
            Set(ByVal value As IDbCommand)
                m_Select = DirectCast(value, OleDbCommand)
            End Set
        End Property

        Private Property IDbInsertCommand As IDbCommand Implements IDbDataAdapter.InsertCommand
            Get
                Return m_Insert
            End Get
            Set(ByVal value As IDbCommand)
                m_Insert = DirectCast(value, OleDbCommand)
            End Set
        End Property

        Private Property IDbUpdateCommand As IDbCommand Implements IDbDataAdapter.UpdateCommand
            Get
                Return m_Update
            End Get
            Set(ByVal value As IDbCommand)
                m_Update = DirectCast(value, OleDbCommand)
            End Set
        End Property

        Private Property IDbDeleteCommand As IDbCommand Implements IDbDataAdapter.DeleteCommand
            Get
                Return m_Delete
            End Get
            Set(ByVal value As IDbCommand)
                m_Delete = DirectCast(value, OleDbCommand)
            End Set
        End Property

        Private Function CloneAdapter() As Object Implements ICloneable.Clone
            ' This is a shallow copy, so the clone shares the same command objects and event
            ' handlers with this adapter. The framework's Clone gives the copy its own clone of
            ' each command.
            Return MemberwiseClone()
        End Function

        Protected Overrides Function CreateRowUpdatedEvent(ByVal dataRow As DataRow, ByVal command As IDbCommand, ByVal statementType As StatementType, ByVal tableMapping As DataTableMapping) As RowUpdatedEventArgs
            Return New OleDbRowUpdatedEventArgs(dataRow, command, statementType, tableMapping)
        End Function

        Protected Overrides Function CreateRowUpdatingEvent(ByVal dataRow As DataRow, ByVal command As IDbCommand, ByVal statementType As StatementType, ByVal tableMapping As DataTableMapping) As RowUpdatingEventArgs
            ' This creates plain RowUpdatingEventArgs and raises them through a Friend event. The
            ' framework raises OleDbRowUpdatingEventArgs through a public RowUpdating event typed
            ' as OleDbRowUpdatingEventHandler.
            Return New RowUpdatingEventArgs(dataRow, command, statementType, tableMapping)
        End Function

        Protected Overrides Sub OnRowUpdated(ByVal value As RowUpdatedEventArgs)
            RaiseEvent RowUpdated(Me, DirectCast(value, OleDbRowUpdatedEventArgs))
        End Sub

        Protected Overrides Sub OnRowUpdating(ByVal value As RowUpdatingEventArgs)
            RaiseEvent RowUpdating(Me, value)
        End Sub
    End Class

    Public NotInheritable Class OleDbCommandBuilder
        Inherits DbCommandBuilder

        Public Sub New()
        End Sub

        Public Sub New(ByVal adapter As OleDbDataAdapter)
            DataAdapter = adapter
        End Sub

        Public Shadows Property DataAdapter As OleDbDataAdapter
            Get
                Return DirectCast(MyBase.DataAdapter, OleDbDataAdapter)
            End Get
            Set(ByVal value As OleDbDataAdapter)
                MyBase.DataAdapter = value
            End Set
        End Property

        Public Shadows Function GetInsertCommand() As OleDbCommand
            Return DirectCast(MyBase.GetInsertCommand(), OleDbCommand)
        End Function

        Public Shadows Function GetUpdateCommand() As OleDbCommand
            Return DirectCast(MyBase.GetUpdateCommand(), OleDbCommand)
        End Function

        Public Shadows Function GetDeleteCommand() As OleDbCommand
            Return DirectCast(MyBase.GetDeleteCommand(), OleDbCommand)
        End Function

        ''' <summary>The builder reuses a command's parameters when it builds the command again; one
        ''' that was a null test (Int32) starts again with a fresh parameter's type.</summary>
        Protected Overrides Sub ApplyParameterInfo(ByVal parameter As DbParameter, ByVal datarow As DataRow, ByVal statementType As StatementType, ByVal whereClause As Boolean)
            ' The data row and statement type are ignored, and the type is only reset here. The
            ' framework's builder sets OleDbType from the schema's provider type for the column.
            parameter.ResetDbType()
        End Sub

        Protected Overloads Overrides Function GetParameterName(ByVal parameterOrdinal As Integer) As String
            Return "p" & parameterOrdinal
        End Function

        Protected Overloads Overrides Function GetParameterName(ByVal parameterName As String) As String
            Return parameterName
        End Function

        Protected Overrides Function GetParameterPlaceholder(ByVal parameterOrdinal As Integer) As String
            Return "?"
        End Function

        Protected Overrides Sub SetRowUpdatingHandler(ByVal adapter As DbDataAdapter)
            Dim a As OleDbDataAdapter = DirectCast(adapter, OleDbDataAdapter)
            If adapter Is MyBase.DataAdapter Then
                RemoveHandler a.RowUpdating, AddressOf Updating
            Else
                AddHandler a.RowUpdating, AddressOf Updating
            End If
        End Sub

        Private Sub Updating(ByVal sender As Object, ByVal e As RowUpdatingEventArgs)
            RowUpdatingHandler(e)
        End Sub
    End Class
End Namespace
