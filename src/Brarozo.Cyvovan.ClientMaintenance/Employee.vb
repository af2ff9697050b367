''' <summary>
''' One employee held as a ClientData row, plus that employee's links in ClientDepartments. Loaded
''' employees start as saved and unchanged; the employer-id constructor inserts a row at once and
''' starts unsaved, so Cleanup removes it unless Saved is later set to True.
''' </summary>
Public Class Employee

    'employee details
    Private sSurname As String
    Private sInital As String
    Private sTitle As String
    Private sAddress As String
    Private sPostcode As String
    Private sTelephone As String
    Private sFax As String
    Private sEmail As String
    Private sMemo As String
    Private sNINO As String
    Private sTaxCode As String
    ''' <summary>
    ''' "1" is the same ClientType that GetNewId filters on and writes for new employees.
    ''' </summary>
    Private sClientType As String = "1"
    Private sFirstName As String = "New Employee"
    Private dtDateOfBirth As Date
    Private iClientId As Integer
    Private iPMWClientId As Integer
    Private iEmployerId As Integer
    Private sWorkNumber As String
    Private bMale As Boolean
    Private bFemale As Boolean
    Private bDirector As Boolean
    Private bDelete As Boolean = False
    ''' <summary>
    ''' True by default because loaded employees already exist; only the new-employee constructor
    ''' clears it.
    ''' </summary>
    Private bSaved As Boolean = True
    Private bChanged As Boolean = False
    Private bDepartmentsLoaded As Boolean = False

    'employee departments collection
    Private cDepartments As Departments

    'employee's departments data set
    Private dsDepartments As DataSet

    'employee's receppts table
    Private dtReceipts As DataTable

    'database connection
    Private cnConn As System.Data.OleDb.OleDbConnection

    'get and set values
    Public Property FirstName() As String
        Get
            ' Nothing compares equal to "" in Visual Basic, so both a Nothing value and an empty
            ' value are read back as a single space.
            If sFirstName <> "" Then
                Return sFirstName
            Else
                Return " "
            End If
        End Get
        Set(ByVal Value As String)
            ' Trim is only called on a non-Nothing value; a Nothing value is stored as Nothing.
            If Not Value Is Nothing Then
                sFirstName = Value.Trim
            Else
                sFirstName = Value
            End If
        End Set
    End Property
    Public Property Surname() As String
        Get
            If sSurname <> "" Then
                Return sSurname
            Else
                Return " "
            End If
        End Get
        Set(ByVal Value As String)
            If Not Value Is Nothing Then
                sSurname = Value.Trim
            Else
                sSurname = Value
            End If
        End Set
    End Property
    Public Property Inital() As String
        Get
            If sInital <> "" Then
                Return sInital
            Else
                Return " "
            End If
        End Get
        Set(ByVal Value As String)
            If Not Value Is Nothing Then
                sInital = Value.Trim
            Else
                sInital = Value
            End If
        End Set
    End Property
    Public Property Title() As String
        Get
            If sTitle <> "" Then
                Return sTitle
            Else
                Return " "
            End If
        End Get
        Set(ByVal Value As String)
            If Not Value Is Nothing Then
                sTitle = Value.Trim
            Else
                sTitle = Value
            End If
        End Set
    End Property
    Public Property Address() As String
        Get
            If sAddress <> "" Then
                Return sAddress
            Else
                Return " "
            End If
        End Get
        Set(ByVal Value As String)
            If Not Value Is Nothing Then
                sAddress = Value.Trim
            Else
                sAddress = Value
            End If
        End Set
    End Property
    Public Property Postcode() As String
        Get
            If sPostcode <> "" Then
                Return sPostcode
            Else
                Return " "
            End If
        End Get
        Set(ByVal Value As String)
            If Not Value Is Nothing Then
                sPostcode = Value.Trim
            Else
                sPostcode = Value
            End If
        End Set
    End Property
    Public Property Telephone() As String
        Get
            If sTelephone <> "" Then
                Return sTelephone
            Else
                Return " "
            End If
        End Get
        Set(ByVal Value As String)
            If Not Value Is Nothing Then
                sTelephone = Value.Trim
            Else
                sTelephone = Value
            End If
        End Set
    End Property
    Public Property Fax() As String
        Get
            If sFax <> "" Then
                Return sFax
            Else
                Return " "
            End If
        End Get
        Set(ByVal Value As String)
            If Not Value Is Nothing Then
                sFax = Value.Trim
            Else
                sFax = Value
            End If
        End Set
    End Property
    Public Property Email() As String
        Get
            If sEmail <> "" Then
                Return sEmail
            Else
                Return " "
            End If
        End Get
        Set(ByVal Value As String)
            If Not Value Is Nothing Then
                sEmail = Value.Trim
            Else
                sEmail = Value
            End If
        End Set
    End Property
    Public Property Memo() As String
        Get
            If sMemo <> "" Then
                Return sMemo
            Else
                Return " "
            End If
        End Get
        Set(ByVal Value As String)
            If Not Value Is Nothing Then
                sMemo = Value.Trim
            Else
                sMemo = Value
            End If
        End Set
    End Property
    Public Property NINO() As String
        Get
            If sNINO <> "" Then
                Return sNINO
            Else
                Return " "
            End If
        End Get
        Set(ByVal Value As String)
            If Not Value Is Nothing Then
                sNINO = Value.Trim
            Else
                sNINO = Value
            End If
        End Set
    End Property
    Public Property TaxCode() As String
        Get
            If sTaxCode <> "" Then
                Return sTaxCode
            Else
                Return " "
            End If
        End Get
        Set(ByVal Value As String)
            If Not Value Is Nothing Then
                sTaxCode = Value.Trim
            Else
                sTaxCode = Value
            End If
        End Set
    End Property
    Public Property DateOfBirth() As Object
        Get
            'return date of birth
            Return dtDateOfBirth
        End Get
        Set(ByVal Value As Object)
            ' A value that cannot convert to a date is ignored, and the previous date is kept,
            ' which starts as Date.MinValue.
            Try
                'set date of birth
                dtDateOfBirth = CDate(Value)
            Catch
            End Try
        End Set
    End Property
    Public Property ClientId() As Object
        Get
            'return client Id
            Return iClientId
        End Get
        Set(ByVal Value As Object)
            ' CInt throws on non-numeric input and rounds halves to even, e.g. 2.5 becomes 2.
            iClientId = CInt(Value)
        End Set
    End Property
    Public Property ClientType() As String
        Get
            If sClientType <> "" Then
                Return sClientType
            Else
                Return " "
            End If
        End Get
        Set(ByVal Value As String)
            If Not Value Is Nothing Then
                sClientType = Value.Trim
            Else
                sClientType = Value
            End If
        End Set
    End Property
    Public Property WorkNumber() As Object
        Get
            'return work number
            Return sWorkNumber
        End Get
        Set(ByVal Value As Object)
            sWorkNumber = CStr(Value)
        End Set
    End Property
    Public Property PMWClientId() As Object
        Get
            'return pmw cient Id
            Return iPMWClientId
        End Get
        Set(ByVal Value As Object)
            iPMWClientId = CInt(Value)
        End Set
    End Property
    Public Property EmployerId() As Object
        Get
            'return employer Id
            Return iEmployerId
        End Get
        Set(ByVal Value As Object)
            iEmployerId = CInt(Value)
        End Set
    End Property
    Public Property Male() As Object
        Get
            'return male
            Return bMale
        End Get
        Set(ByVal Value As Object)
            bMale = CBool(Value)
        End Set
    End Property
    Public Property Female() As Object
        Get
            'return female
            Return bFemale
        End Get
        Set(ByVal Value As Object)
            bFemale = CBool(Value)
        End Set
    End Property
    Public Property Director() As Object
        Get
            'return director
            Return bDirector
        End Get
        Set(ByVal Value As Object)
            bDirector = CBool(Value)
        End Set
    End Property
    Public Property Departments() As Departments
        Get
            'return departments
            Return cDepartments
        End Get
        Set(ByVal Value As Departments)
            cDepartments = Value
        End Set
    End Property
    Public Property Delete() As Boolean
        Get
            Return bDelete
        End Get
        Set(ByVal Value As Boolean)
            bDelete = Value
        End Set
    End Property
    Public Property Saved() As Boolean
        Get
            Return bSaved
        End Get
        Set(ByVal Value As Boolean)
            bSaved = Value
        End Set
    End Property
    Public Property Changed() As Boolean
        Get
            Return bChanged
        End Get
        Set(ByVal Value As Boolean)
            bChanged = Value
        End Set
    End Property
    Public Property DepartmentsLoaded() As Boolean
        Get
            Return bDepartmentsLoaded
        End Get
        Set(ByVal Value As Boolean)
            bDepartmentsLoaded = Value
        End Set
    End Property
    Public Sub New(ByVal Connection As OleDb.OleDbConnection)
        'constructor

        'set connection
        cnConn = Connection

        'set changed to false - employee exists in the database - no need to add
        bChanged = False

        'create department collection
        cDepartments = New Departments()
    End Sub
    ''' <summary>
    ''' Order matters. iEmployerId must be set before GetNewId runs, because the inserted row takes
    ''' its EmployerId, FirstName ("New Employee") and ClientType ("1") from the fields as they
    ''' stand at that moment.
    ''' </summary>
    Public Sub New(ByVal EmployerId As Integer, ByVal Connection As OleDb.OleDbConnection)
        'new constructor - setup new employee

        'set connection
        cnConn = Connection

        'set saved to false
        bSaved = False

        'set changed to true - employee needs to be added to database table
        bChanged = True

        'set employer Id
        iEmployerId = EmployerId

        'create client Id
        Me.ClientId = GetNewId()

        'create department collection
        cDepartments = New Departments
    End Sub
    ''' <summary>
    ''' Appends the client's departments to the existing collection without clearing it first; a
    ''' second call adds the same departments again.
    ''' </summary>
    Public Sub LoadDepartments()
        'load departments

        'create new data set
        dsDepartments = New DataSet

        'sql string
        Dim Sql As String
        Dim da As OleDb.OleDbDataAdapter
        Dim dtrDepartments As DataRow

        'load departments into departments collection
        Sql = "SELECT Departments.*, ClientDepartments.ClientId " & _
            "FROM Departments INNER JOIN ClientDepartments ON Departments.DepartmentId = ClientDepartments.DepartmentId " & _
            "WHERE ClientDepartments.ClientId=" & iClientId

        'load select data adaptor
        da = New OleDb.OleDbDataAdapter(Sql, cnConn)

        'fill datatset
        If cnConn.State <> ConnectionState.Open Then
            cnConn.Open()
        End If
        da.Fill(dsDepartments, "Departments")

        Dim Depart As Department

        For Each dtrDepartments In dsDepartments.Tables("Departments").Rows

            'load employee record data into object
            'create department
            Depart = New Department(cnConn)
            ' A DBNull column leaves that Department property at its default.
            If Not dtrDepartments("DepartmentId") Is DBNull.Value Then
                Depart.DepartmentId = dtrDepartments("DepartmentId")
            End If
            If Not dtrDepartments("DepartmentName") Is DBNull.Value Then
                Depart.DepartmentName = dtrDepartments("DepartmentName")
            End If
            If Not dtrDepartments("EmployerId") Is DBNull.Value Then
                Depart.EmployerId = dtrDepartments("EmployerId")
            End If
            If Not dtrDepartments("PMWId") Is DBNull.Value Then
                Depart.PMWId = dtrDepartments("PMWId")
            End If

            'add department to collection
            cDepartments.Add(Depart)
        Next

        'close connection
        cnConn.Close()

        'set departments loaded to true
        bDepartmentsLoaded = True
    End Sub
    ''' <summary>
    ''' Writes the collection back to ClientDepartments for this client. A department with a new id
    ''' gets a new link row. An existing link whose Department is flagged Delete is removed. Links
    ''' in the table whose department is absent from the collection are left alone.
    ''' </summary>
    Public Sub SaveDepartments()
        'save departments

        'create new departments data set
        dsDepartments = New DataSet

        'local variables
        Dim NewRecord As Boolean
        Dim CBuilder As OleDb.OleDbCommandBuilder
        Dim Depart As Department
        Dim da As OleDb.OleDbDataAdapter
        Dim drDepartment As DataRow

        'sql string
        Dim ClientDepartmentsSql As String

        'set sql string
        ClientDepartmentsSql = "SELECT * FROM ClientDepartments WHERE ClientId = " & iClientId

        'load schema for client departments dataset
        da = New OleDb.OleDbDataAdapter(ClientDepartmentsSql, cnConn)
        ' The builder makes the insert, update and delete commands from the select, so the select
        ' must keep returning the key columns.
        CBuilder = New OleDb.OleDbCommandBuilder(da)
        ' Quotes generated table and column names in brackets.
        CBuilder.QuotePrefix = "["
        CBuilder.QuoteSuffix = "]"

        'open connection
        If cnConn.State <> ConnectionState.Open Then
            cnConn.Open()
        End If

        Try
        'fill dataset
        da.Fill(dsDepartments, "ClientDepartments")

        'loop through each department in the departments collection
        For Each Depart In cDepartments
            'if department exists - get row for editing
            drDepartment = GetDataRow(dsDepartments.Tables("ClientDepartments"), Depart.DepartmentId, "DepartmentId")

            'check if department record is new
            'if drDepartment is nothing then no row in dataset was found
            If drDepartment Is Nothing Then
                'department is new
                drDepartment = dsDepartments.Tables("ClientDepartments").NewRow()
                NewRecord = True
            Else
                NewRecord = False
            End If

            'load data into rows
            If Not NewRecord And Depart.Delete = True Then
                drDepartment.Delete()
            Else
                drDepartment("DepartmentId") = Depart.DepartmentId
                drDepartment("ClientId") = iClientId
            End If

            'add new row
            If NewRecord And Not Depart.Delete Then
                dsDepartments.Tables("ClientDepartments").Rows.Add(drDepartment)
            End If
        Next

        'update database
        da.Update(dsDepartments, "ClientDepartments")

        Finally
        'close connection to database
        cnConn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Adds the department to the collection only. It reaches the database on the next
    ''' SaveDepartments call.
    ''' </summary>
    Public Function NewDepartment() As Department
        'add new department record to dataset
        'set new department object
        Dim Depart As Department

        'create new department object
        Depart = New Department(cnConn)

        'set employer Id
        Depart.EmployerId = Me.EmployerId()

        'add department to departments collection
        Me.Departments.Add(Depart)

        'return new department
        NewDepartment = Depart

        Exit Function
    End Function
    ''' <summary>
    ''' Removes this client's link rows for every department in the collection, whatever its Delete
    ''' flag. The collection itself is not changed, and rows for departments not in it remain.
    ''' </summary>
    Public Sub DeleteDepartments()
        'delete all departments in the departments collection

        'create dataset
        dsDepartments = New DataSet

        'variables
        Dim CBuilder As OleDb.OleDbCommandBuilder
        Dim Depart As Department
        Dim da As OleDb.OleDbDataAdapter
        Dim drDepartment As DataRow

        'sql string
        Dim ClientDepartmentsSql As String

        'set sql string
        ClientDepartmentsSql = "SELECT * FROM ClientDepartments WHERE ClientId = " & iClientId

        'load schema for client departments dataset
        da = New OleDb.OleDbDataAdapter(ClientDepartmentsSql, cnConn)
        CBuilder = New OleDb.OleDbCommandBuilder(da)
        CBuilder.QuotePrefix = "["
        CBuilder.QuoteSuffix = "]"

        'open connection
        If cnConn.State <> ConnectionState.Open Then
            cnConn.Open()
        End If

        'fill dataset
        da.Fill(dsDepartments, "ClientDepartments")

        'loop through each department in the departments collection
        For Each Depart In cDepartments
            'if department exists - get row for editing
            drDepartment = GetDataRow(dsDepartments.Tables("ClientDepartments"), Depart.DepartmentId, "DepartmentId")

            'check if department record was found
            'if drDepartment is nothing then no row in dataset was found
            If Not drDepartment Is Nothing Then
                'delete department
                drDepartment.Delete()
            End If

        Next

        'update database
        da.Update(dsDepartments, "ClientDepartments")

        'close connection to database
        cnConn.Close()

    End Sub
    ''' <summary>
    ''' Returns the first row not yet marked Deleted whose IdName column equals Id, or Nothing.
    ''' Deleted rows are skipped because reading their fields throws.
    ''' </summary>
    Private Function GetDataRow(ByVal Table As DataTable, ByVal Id As Integer, ByVal IdName As String) As DataRow
        'supply datatable, id and Id name and function will return corrasponding DataRow

        'declare new data row
        Dim Job As DataRow
        Dim RowId As Integer
        Dim blnFound As Boolean = False

        For Each Job In Table.Rows

            'check row has not been deleted
            If Not Job.RowState = DataRowState.Deleted Then
                'check if row has id
                If Not Job(IdName) Is DBNull.Value Then
                    'get id value
                    RowId = Job(IdName)
                Else
                    ' A DBNull id counts as -1, so a search for Id -1 would match a row with a
                    ' null id.
                    RowId = -1
                End If

                'check row id with id
                If RowId = Id Then
                    'row found
                    blnFound = True
                    Exit For
                End If
            End If
        Next

        'check if row was found
        If blnFound = False Then
            'nothing was found
            Job = Nothing
        End If

        'return new data row
        Return Job
    End Function
    Private Function GetNewId() As Integer
        'return new Id for the employee

        'create dataadaptors
        Dim da As OleDb.OleDbDataAdapter
        Dim cBuilder As OleDb.OleDbCommandBuilder

        'create datarow
        Dim EmployeeRow As DataRow

        'create datatable
        Dim Employee As DataTable

        'variable for the client data Id
        Dim EmployeeId As Integer

        'select statement
        Dim Sql As String = "SELECT ClientId, FirstName, ClientType, EmployerId FROM ClientData WHERE ClientType = '1'"

        'create data adaptor using select statement
        da = New OleDb.OleDbDataAdapter(Sql, cnConn)

        'create builder for data adaptor
        cBuilder = New OleDb.OleDbCommandBuilder(da)

        'create data table
        Employee = New DataTable

        'set client Id
        EmployeeId = 0

        'create command to get newly created Id
        Dim cmdGetId As OleDb.OleDbCommand = New OleDb.OleDbCommand("SELECT @@IDENTITY", cnConn)

        Try
            'open connection to database
            If cnConn.State <> ConnectionState.Open Then
                cnConn.Open()
            End If

            'fill table
            da.Fill(Employee)

            'add row to data table
            EmployeeRow = Employee.NewRow
            EmployeeRow("FirstName") = sFirstName
            EmployeeRow("ClientType") = sClientType
            EmployeeRow("EmployerId") = iEmployerId
            Employee.Rows.Add(EmployeeRow)

            'add information contained in dataset to database in the rows table
            da.Update(Employee)

            'get last inserted Id
            EmployeeId = cmdGetId.ExecuteScalar()

        Catch ex As Exception
            MsgBox("Unable to add new employee: " & ex.Message)
        Finally
            'close connection
            cnConn.Close()
        End Try

        ' Still 0 when the insert or identity read failed.
        Return EmployeeId

    End Function
    ''' <summary>
    ''' Only acts while Saved is False. It finds the row by ClientId in the full ClientData table
    ''' and deletes it. If no row has that id, nothing is deleted.
    ''' </summary>
    Public Sub Cleanup()
        'cleanup database
        'deletes client record if record was not saved

        If bSaved = False Then
            'variables
            Dim CBuilder As OleDb.OleDbCommandBuilder
            Dim da As OleDb.OleDbDataAdapter
            Dim dtDetails As DataTable
            Dim drDetails As DataRow

            da = New OleDb.OleDbDataAdapter("SELECT * FROM ClientData", cnConn)
            CBuilder = New OleDb.OleDbCommandBuilder(da)

            'client data table
            dtDetails = New DataTable

            'open connection to database
            If cnConn.State <> ConnectionState.Open Then
                cnConn.Open()
            End If

            'fill table
            da.Fill(dtDetails)

            ' Returns Nothing when there is no match, which is checked before Delete.
            drDetails = GetDataRow(dtDetails, iClientId, "ClientId")

            'check if client details record was found - remember datarow is set to nothing if datarow was not found
            If Not drDetails Is Nothing Then
                'datarow found
                'delete row
                drDetails.Delete()

                'update database
                da.Update(dtDetails)
            End If

            'close connection to database
            cnConn.Close()

        End If
    End Sub
    ''' <summary>
    ''' Uses the separate receipts connection. The tables are emptied one after another with no
    ''' transaction, so a failure partway leaves the earlier tables already cleared for this client.
    ''' The error is rethrown with the employee's name and the original message only; the original
    ''' exception is not attached.
    ''' </summary>
    Public Sub DeleteReceipts(ByVal ReceiptsConnection As OleDb.OleDbConnection)
        'delete employee from receipts tables
        'This method is called if delete is pressed

        Try
            'open connection if closed
            If ReceiptsConnection.State <> ConnectionState.Open Then
                ReceiptsConnection.Open()
            End If

            'delete client accommodation records
            DeleteAccommodationReceipts(ReceiptsConnection)
            DeleteReceiptsTable("ClientCars", ReceiptsConnection)
            DeleteReceiptsTable("ClientStatus", ReceiptsConnection)
            DeleteReceiptsTable("General", ReceiptsConnection)
            DeleteReceiptsTable("Loans", ReceiptsConnection)
            DeleteReceiptsTable("Mileage", ReceiptsConnection)
            DeleteReceiptsTable("Relocation", ReceiptsConnection)

        Catch ex As Exception
            'throw exception
            Throw New Exception("Unable to delete reciepts for employee: " & Me.FirstName & " " & Me.Surname & vbCrLf & ex.Message)
        Finally
            'close connection to database
            ReceiptsConnection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' TableName is placed inside brackets in the SQL; every caller passes a fixed table name.
    ''' </summary>
    Private Sub DeleteReceiptsTable(ByVal TableName As String, ByVal ReceiptsConnection As OleDb.OleDbConnection)
        'delete employee from receipt table

        'declare commands
        Dim cmdDataCommand As OleDb.OleDbCommand

        'sql statement
        Dim DeleteStatement As String

        'delete sql
        DeleteStatement = "DELETE * FROM [" & TableName & "] WHERE ClientId = " & iClientId

        'create command
        cmdDataCommand = New OleDb.OleDbCommand(DeleteStatement, ReceiptsConnection)

        'get update information and copy into database
        cmdDataCommand.ExecuteNonQuery()
    End Sub
    ''' <summary>
    ''' The id is quoted as a string literal here, e.g. ClientId 42 gives WHERE ClientId = '42',
    ''' unlike the other receipt tables.
    ''' </summary>
    Private Sub DeleteAccommodationReceipts(ByVal ReceiptsConnection As OleDb.OleDbConnection)
        'delete employee from accommodation receipt table

        'declare commands
        Dim cmdDataCommand As OleDb.OleDbCommand

        'sql statement
        Dim DeleteStatement As String

        'delete sql
        DeleteStatement = "DELETE * FROM [AccommodationRecords] WHERE ClientId = '" & iClientId.ToString() & "'"

        'create command
        cmdDataCommand = New OleDb.OleDbCommand(DeleteStatement, ReceiptsConnection)

        'get update information and copy into database
        cmdDataCommand.ExecuteNonQuery()
    End Sub

End Class
