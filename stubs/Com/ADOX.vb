' Stands for ADOX (Microsoft ADO Ext. for DDL and Security) over a Jet file, as Common's Database.vb
' uses it typed (Catalog/CatalogClass, Table/TableClass, Column, Key, Index) and late-bound
' (CreateObject("ADOX.Table"/"ADOX.Column")). The file is a SQLite database (..\OleDb\JetFile.vb):
' Catalog.Create makes it, Tables/Columns/Keys/Indexes read its schema, Append creates tables,
' columns and keys in it. A table appended without columns is kept in the catalog until its first
' column comes, as SQLite has no empty tables. Columns are created nullable whatever their
' Nullable property: SQLite cannot add a required column to a table that has rows, as Jet could.
Imports System.Collections.Generic
Imports System.Runtime.InteropServices
Imports Mono.Data.Sqlite
Imports JetFile = System.Data.OleDb.JetFile
Imports JetColumn = System.Data.OleDb.JetColumn

Namespace ADOX
    Public Enum DataTypeEnum
        adEmpty = 0
        adSmallInt = 2
        adInteger = 3
        adSingle = 4
        adDouble = 5
        adCurrency = 6
        adDate = 7
        adBoolean = 11
        adTinyInt = 16
        adUnsignedTinyInt = 17
        adUnsignedSmallInt = 18
        adUnsignedInt = 19
        adBigInt = 20
        adUnsignedBigInt = 21
        adGUID = 72
        adChar = 129
        adWChar = 130
        adNumeric = 131
        adDBDate = 133
        adDBTime = 134
        adVarChar = 200
        adLongVarChar = 201
        adVarWChar = 202
        adLongVarWChar = 203
        adLongVarBinary = 205
    End Enum

    Public Enum KeyTypeEnum
        adKeyPrimary = 1
        adKeyForeign = 2
        adKeyUnique = 3
    End Enum

    ''' <summary>
    ''' ADOX's Catalog also has Views, Procedures, Groups and Users collections. This stub offers
    ''' only Tables.
    ''' </summary>
    <ProgId("ADOX.Catalog")>
    Public Class Catalog
        Private m_Connection As ADODB.Connection
        Friend Pending As New List(Of Table)

        ''' <summary>Makes a new database file and leaves the catalog connected to it.</summary>
        Public Function Create(ByVal ConnectString As String) As Object
            m_Connection = New ADODB.Connection With {.ConnectionString = ConnectString}
            m_Connection.Sqlite = JetFile.Connect(ConnectString, False)
            Return m_Connection
        End Function

        Public Property ActiveConnection As Object
            Get
                Return m_Connection
            End Get
            Set(ByVal value As Object)
                If TypeOf value Is String Then
                    Dim cn As New ADODB.Connection
                    cn.Open(CStr(value))
                    value = cn
                End If
                m_Connection = DirectCast(value, ADODB.Connection)
                Pending.Clear()
            End Set
        End Property

        Public ReadOnly Property Tables As Tables
            Get
                Return New Tables(Me)
            End Get
        End Property

        Friend ReadOnly Property Cn As SqliteConnection
            Get
                If m_Connection Is Nothing OrElse m_Connection.Sqlite Is Nothing Then Throw New InvalidOperationException("Operation is not allowed when the object is closed.")
                Return m_Connection.Sqlite
            End Get
        End Property
    End Class

    Public Class CatalogClass
        Inherits Catalog
    End Class

    ''' <summary>A list of ADOX objects found by position or (whatever its case) by name.</summary>
    Public MustInherit Class NamedList(Of T)
        Implements IEnumerable
        Protected Items As New List(Of T)
        Protected MustOverride Function ItemName(ByVal Item As T) As String

        Default Public ReadOnly Property Item(ByVal Index As Object) As T
            Get
                If TypeOf Index Is String Then
                    For Each it As T In Items
                        If String.Equals(ItemName(it), CStr(Index), StringComparison.OrdinalIgnoreCase) Then Return it
                    Next
                    ' A name that is not found throws ArgumentException here, whereas ADOX reached
                    ' through COM interop raises a COMException.
                    Throw New ArgumentException("Item cannot be found in the collection corresponding to the requested name or ordinal.")
                End If
                Return Items(CInt(Index))
            End Get
        End Property

        Public ReadOnly Property Count As Integer
            Get
                Return Items.Count
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return Items.GetEnumerator()
        End Function
    End Class

    ''' <summary>
    ''' Only Append is offered here, while ADOX's Tables collection also has Delete and Refresh.
    ''' </summary>
    Public Class Tables
        Inherits NamedList(Of Table)
        Private ReadOnly m_Catalog As Catalog

        Friend Sub New(ByVal Catalog As Catalog)
            m_Catalog = Catalog
            Using cmd As New SqliteCommand("SELECT name FROM sqlite_master WHERE type IN ('table','view') AND name NOT LIKE 'sqlite_%' ORDER BY name", Catalog.Cn), rd As SqliteDataReader = cmd.ExecuteReader()
                While rd.Read()
                    Items.Add(New Table With {.Name = rd.GetString(0), .Catalog = Catalog})
                End While
            End Using
            Items.AddRange(Catalog.Pending)
        End Sub

        Protected Overrides Function ItemName(ByVal Item As Table) As String
            Return Item.Name
        End Function

        Public Sub Append(ByVal Item As Object)
            Dim tbl As Table = DirectCast(Item, Table)
            If Items.Exists(Function(t) String.Equals(t.Name, tbl.Name, StringComparison.OrdinalIgnoreCase)) Then Throw New InvalidOperationException("Table '" & tbl.Name & "' already exists.")
            Dim cols As List(Of Column) = tbl.Detached.Columns
            Dim keys As List(Of Key) = tbl.Detached.Keys
            tbl.Catalog = m_Catalog
            tbl.Detached = Nothing
            m_Catalog.Pending.Add(tbl)
            For Each col As Column In cols
                tbl.Columns.Append(col)
            Next
            For Each k As Key In keys
                tbl.Keys.Append(k)
            Next
        End Sub
    End Class

    <ProgId("ADOX.Table")>
    Public Class Table
        Friend Class Parts
            Public Columns As New List(Of Column)
            Public Keys As New List(Of Key)
        End Class

        Public Property Name As String
        Public Property ParentCatalog As Object
        Friend Catalog As Catalog
        ''' <summary>Columns and keys of a table not yet appended to a catalog.</summary>
        Friend Detached As New Parts

        Public ReadOnly Property Columns As Columns
            Get
                Return New Columns(Me, Nothing)
            End Get
        End Property

        Public ReadOnly Property Keys As Keys
            Get
                Return New Keys(Me)
            End Get
        End Property

        Public ReadOnly Property Indexes As Indexes
            Get
                Return New Indexes(Me)
            End Get
        End Property

        Friend ReadOnly Property IsPending As Boolean
            Get
                Return Catalog.Pending.Contains(Me)
            End Get
        End Property
    End Class

    Public Class TableClass
        Inherits Table
    End Class

    Public Class [Property]
        Public Property Name As String
        Public Property Value As Object
    End Class

    Public Class Properties
        Inherits NamedList(Of [Property])

        Protected Overrides Function ItemName(ByVal Item As [Property]) As String
            Return Item.Name
        End Function

        ''' <summary>The provider properties of a column; one not yet set reads as Nothing.</summary>
        Default Public Overloads ReadOnly Property Item(ByVal Index As String) As [Property]
            Get
                Dim p As [Property] = Items.Find(Function(it) String.Equals(it.Name, Index, StringComparison.OrdinalIgnoreCase))
                If p Is Nothing Then
                    p = New [Property] With {.Name = Index}
                    Items.Add(p)
                End If
                Return p
            End Get
        End Property
    End Class

    <ProgId("ADOX.Column")>
    Public Class Column
        Public Property Name As String
        Public Property Type As DataTypeEnum = DataTypeEnum.adVarWChar
        Public Property DefinedSize As Integer
        ''' <summary>
        ''' ParentCatalog is stored but never read, and provider properties such as AutoIncrement
        ''' work here without it. ADOX needs ParentCatalog set on a new column before that column's
        ''' provider Properties can be used.
        ''' </summary>
        Public Property ParentCatalog As Object
        Public ReadOnly Property Properties As New Properties

        Friend ReadOnly Property IsAutoIncrement As Boolean
            Get
                Dim v As Object = Properties("AutoIncrement").Value
                Return v IsNot Nothing AndAlso CBool(v)
            End Get
        End Property

        ''' <summary>The Jet type name of the column, as SQLite keeps it.</summary>
        Friend Function Decl() As String
            If IsAutoIncrement Then Return "COUNTER"
            Dim size As Integer = If(DefinedSize > 0, DefinedSize, 255)
            Select Case Type
                Case DataTypeEnum.adBoolean : Return "YESNO"
                Case DataTypeEnum.adUnsignedTinyInt : Return "TINYINT"
                Case DataTypeEnum.adSmallInt : Return "SMALLINT"
                Case DataTypeEnum.adInteger : Return "INT"
                Case DataTypeEnum.adSingle : Return "REAL"
                Case DataTypeEnum.adDouble : Return "DOUBLE"
                Case DataTypeEnum.adCurrency : Return "CURRENCY"
                Case DataTypeEnum.adNumeric : Return "DECIMAL"
                Case DataTypeEnum.adDate, DataTypeEnum.adDBDate, DataTypeEnum.adDBTime : Return "DATETIME"
                Case DataTypeEnum.adGUID : Return "GUID"
                Case DataTypeEnum.adChar, DataTypeEnum.adWChar : Return "CHAR(" & size & ")"
                Case DataTypeEnum.adVarChar, DataTypeEnum.adVarWChar : Return "TEXT(" & size & ")"
                Case DataTypeEnum.adLongVarChar, DataTypeEnum.adLongVarWChar : Return "MEMO"
                Case DataTypeEnum.adLongVarBinary : Return "OLEOBJECT"
            End Select
            ' Jet has no other column types (no 64-bit or unsigned integers).
            Throw New ArgumentException("Type is invalid.")
        End Function

        Friend Shared Function FromSchema(ByVal Col As JetColumn) As Column
            Dim c As New Column With {.Name = Col.Name}
            Dim decl As String = Col.Decl.ToUpperInvariant()
            Dim paren As Integer = decl.IndexOf("("c)
            If paren > 0 Then
                Integer.TryParse(decl.Substring(paren + 1).TrimEnd(")"c, " "c), c.DefinedSize)
                decl = decl.Substring(0, paren).Trim()
            End If
            Select Case decl
                Case "YESNO", "BIT", "BOOLEAN", "LOGICAL" : c.Type = DataTypeEnum.adBoolean
                Case "TINYINT", "BYTE" : c.Type = DataTypeEnum.adUnsignedTinyInt
                Case "SMALLINT", "SHORT" : c.Type = DataTypeEnum.adSmallInt
                Case "INT", "INTEGER", "LONG", "COUNTER", "AUTOINCREMENT" : c.Type = DataTypeEnum.adInteger
                Case "REAL", "SINGLE" : c.Type = DataTypeEnum.adSingle
                Case "DOUBLE", "FLOAT" : c.Type = DataTypeEnum.adDouble
                Case "CURRENCY", "MONEY" : c.Type = DataTypeEnum.adCurrency
                Case "DECIMAL", "NUMERIC" : c.Type = DataTypeEnum.adNumeric
                Case "DATETIME", "DATE", "TIME" : c.Type = DataTypeEnum.adDate
                Case "GUID" : c.Type = DataTypeEnum.adGUID
                Case "CHAR" : c.Type = DataTypeEnum.adWChar
                Case "MEMO", "LONGTEXT", "NOTE" : c.Type = DataTypeEnum.adLongVarWChar
                Case "OLEOBJECT", "LONGBINARY", "BLOB" : c.Type = DataTypeEnum.adLongVarBinary
                Case Else : c.Type = DataTypeEnum.adVarWChar
            End Select
            If JetFile.IsCounter(Col.Decl) Then c.Properties("AutoIncrement").Value = True
            c.Properties("Nullable").Value = Not Col.NotNull
            Return c
        End Function
    End Class

    Public Class Columns
        Inherits NamedList(Of Column)
        Private ReadOnly m_Table As Table
        Private ReadOnly m_Key As Key

        Friend Sub New(ByVal Table As Table, ByVal Key As Key)
            m_Table = Table
            m_Key = Key
            If Key IsNot Nothing Then
                Items = Key.ColumnList
            ElseIf Table.Catalog Is Nothing Then
                Items = Table.Detached.Columns
            ElseIf Not Table.IsPending Then
                For Each c As JetColumn In JetFile.TableColumns(Table.Catalog.Cn, Table.Name)
                    Items.Add(Column.FromSchema(c))
                Next
            End If
        End Sub

        Protected Overrides Function ItemName(ByVal Item As Column) As String
            Return Item.Name
        End Function

        Public Sub Append(ByVal Item As Object, Optional ByVal Type As DataTypeEnum = DataTypeEnum.adVarWChar, Optional ByVal DefinedSize As Integer = 0)
            Dim col As Column = TryCast(Item, Column)
            If col Is Nothing Then col = New Column With {.Name = CStr(Item), .Type = Type, .DefinedSize = DefinedSize}
            If m_Key IsNot Nothing OrElse m_Table.Catalog Is Nothing Then
                Items.Add(col)
                Return
            End If
            Dim cn As SqliteConnection = m_Table.Catalog.Cn
            Dim info As New JetColumn With {.Name = col.Name, .Decl = col.Decl()}
            If m_Table.IsPending Then
                JetFile.Execute(cn, JetFile.CreateSql(m_Table.Name, New List(Of JetColumn) From {info}))
                m_Table.Catalog.Pending.Remove(m_Table)
            ElseIf col.IsAutoIncrement Then
                Dim cols As List(Of JetColumn) = JetFile.TableColumns(cn, m_Table.Name)
                cols.Add(info)
                JetFile.Rebuild(cn, m_Table.Name, cols)
            Else
                JetFile.Execute(cn, "ALTER TABLE " & JetFile.Quote(m_Table.Name) & " ADD COLUMN " & JetFile.ColumnSql(info, False))
            End If
            Items.Add(col)
        End Sub
    End Class

    Public Class Key
        Friend ColumnList As New List(Of Column)
        Public Property Name As String
        Public Property Type As KeyTypeEnum = KeyTypeEnum.adKeyPrimary

        Public ReadOnly Property Columns As Columns
            Get
                Return New Columns(Nothing, Me)
            End Get
        End Property
    End Class

    Public Class Keys
        Inherits NamedList(Of Key)
        Private ReadOnly m_Table As Table

        Friend Sub New(ByVal Table As Table)
            m_Table = Table
            If Table.Catalog Is Nothing Then
                Items = Table.Detached.Keys
            ElseIf Not Table.IsPending Then
                Dim cn As SqliteConnection = Table.Catalog.Cn
                Dim pk As List(Of JetColumn) = JetFile.TableColumns(cn, Table.Name).FindAll(Function(c) c.PkOrder > 0)
                pk.Sort(Function(a, b) a.PkOrder.CompareTo(b.PkOrder))
                If pk.Count > 0 Then
                    ' The primary key always reads back under the name PrimaryKey, whatever name
                    ' it was appended with. ADOX over Jet reports the name the key was created
                    ' under.
                    Dim k As New Key With {.Name = "PrimaryKey"}
                    For Each c As JetColumn In pk
                        k.ColumnList.Add(New Column With {.Name = c.Name})
                    Next
                    Items.Add(k)
                End If
                For Each idx As Index In New Indexes(Table)
                    If idx.Unique AndAlso Not idx.PrimaryKey Then Items.Add(New Key With {.Name = idx.Name, .Type = KeyTypeEnum.adKeyUnique, .ColumnList = idx.ColumnList})
                Next
            End If
        End Sub

        Protected Overrides Function ItemName(ByVal Item As Key) As String
            Return Item.Name
        End Function

        Public Sub Append(ByVal Item As Object, Optional ByVal Type As KeyTypeEnum = KeyTypeEnum.adKeyPrimary, Optional ByVal Column As Object = Nothing, Optional ByVal RelatedTable As String = "", Optional ByVal RelatedColumn As String = "")
            Dim k As Key = TryCast(Item, Key)
            If k Is Nothing Then
                k = New Key With {.Name = CStr(Item), .Type = Type}
                If Column IsNot Nothing Then k.Columns.Append(Column)
            End If
            If m_Table.Catalog Is Nothing Then
                Items.Add(k)
                Return
            End If
            Dim cn As SqliteConnection = m_Table.Catalog.Cn
            Dim names As New List(Of String)
            For Each c As Column In k.ColumnList
                names.Add(JetFile.Quote(c.Name))
            Next
            Select Case k.Type
                Case KeyTypeEnum.adKeyPrimary
                    Dim cols As List(Of JetColumn) = JetFile.TableColumns(cn, m_Table.Name)
                    ' A counter SQLite numbers as its row key gives way to the key Jet is given.
                    If JetFile.TableSql(cn, m_Table.Name).IndexOf("AUTOINCREMENT", StringComparison.OrdinalIgnoreCase) >= 0 Then
                        For Each c As JetColumn In cols
                            If c.PkOrder > 0 Then c.Decl = "COUNTER" : c.PkOrder = 0
                        Next
                    End If
                    If cols.Exists(Function(c) c.PkOrder > 0) Then Throw New InvalidOperationException("Primary key already exists.")
                    Dim order As Integer = 0
                    For Each kc As Column In k.ColumnList
                        Dim found As JetColumn = cols.Find(Function(c) String.Equals(c.Name, kc.Name, StringComparison.OrdinalIgnoreCase))
                        If found Is Nothing Then Throw New ArgumentException("Column '" & kc.Name & "' does not exist.")
                        order += 1
                        found.PkOrder = order
                        found.NotNull = True
                    Next
                    JetFile.Rebuild(cn, m_Table.Name, cols)
                Case KeyTypeEnum.adKeyUnique
                    JetFile.Execute(cn, "CREATE UNIQUE INDEX " & JetFile.Quote(k.Name) & " ON " & JetFile.Quote(m_Table.Name) & " (" & String.Join(", ", names) & ")")
                Case Else
                    ' ADOX appends foreign keys using RelatedTable and RelatedColumn. Here
                    ' adKeyForeign, or any type other than primary or unique, throws
                    ' NotSupportedException before anything is written to the file.
                    Throw New NotSupportedException("Foreign keys are not kept.")
            End Select
            Items.Add(k)
        End Sub
    End Class

    Public Class Index
        Friend ColumnList As New List(Of Column)
        Public Property Name As String
        Public Property PrimaryKey As Boolean
        Public Property Unique As Boolean
    End Class

    ''' <summary>
    ''' Read-only here: there is no Append or Delete as on ADOX's Indexes, so an index can be made
    ''' only as a unique key through Keys.Append.
    ''' </summary>
    Public Class Indexes
        Inherits NamedList(Of Index)

        Friend Sub New(ByVal Table As Table)
            If Table.Catalog Is Nothing OrElse Table.IsPending Then Return
            Dim cn As SqliteConnection = Table.Catalog.Cn
            If JetFile.TableColumns(cn, Table.Name).Exists(Function(c) c.PkOrder > 0) Then Items.Add(New Index With {.Name = "PrimaryKey", .PrimaryKey = True, .Unique = True})
            Using cmd As New SqliteCommand("PRAGMA index_list(" & JetFile.Quote(Table.Name) & ")", cn), rd As SqliteDataReader = cmd.ExecuteReader()
                While rd.Read()
                    If CStr(rd("origin")) <> "pk" Then Items.Add(New Index With {.Name = CStr(rd("name")), .Unique = Convert.ToInt32(rd("unique")) <> 0})
                End While
            End Using
            For Each idx As Index In Items
                If idx.PrimaryKey Then Continue For
                Using cmd As New SqliteCommand("PRAGMA index_info(" & JetFile.Quote(idx.Name) & ")", cn), rd As SqliteDataReader = cmd.ExecuteReader()
                    While rd.Read()
                        idx.ColumnList.Add(New Column With {.Name = CStr(rd("name"))})
                    End While
                End Using
            Next
        End Sub

        Protected Overrides Function ItemName(ByVal Item As Index) As String
            Return Item.Name
        End Function
    End Class
End Namespace
