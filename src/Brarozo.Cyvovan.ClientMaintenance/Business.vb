' Business holds one business client, a ClientData row with ClientType "0", together with
' in-memory Employees and Departments collections, and moves them between those collections and
' the ClientData and Departments tables through OleDb data adapters. Most database methods follow
' one pattern: open the shared connection if it is not open, fill a fresh DataSet filtered by
' EmployerId equal to this business's ClientId, edit rows, push them back through an adapter whose
' command builder brackets names, then close the connection. The constructor that takes only a
' connection inserts a placeholder row straight away to get an id. The id-plus-connection-string
' constructor loads employees and then departments, and the id-plus-connection constructor loads
' nothing. The Saved and Changed flags decide what Cleanup removes.
Imports Brarozo.Cyvovan.ClientTreeView
Imports Brarozo.Cyvovan.Common
Imports Brarozo.Cyvovan.CCentralLicences

Public Class Business
    ''' <summary>
    ''' GetNewId writes this default into the placeholder row when a business is created through the
    ''' connection-only constructor and no name has been set yet.
    ''' </summary>
    Private sBusName As String = "New Business"
    Private sAddress As String
    Private sPostcode As String
    Private sTelephone As String
    Private sFax As String
    Private sEmail As String
    Private sMemo As String
    Private sContact As String
    Private sPAYEReference As String
    Private sTaxReference As String
    Private sTaxDistrict As String
    Private sAccountsOffice As String
    Private sPMWDataFile As String
    Private iClientId As Integer
    ''' <summary>
    ''' GetNewId selects rows with ClientType '0' and writes this value into the new row, so a new
    ''' business is stored as type "0".
    ''' </summary>
    Private sClientType As String = "0"
    Private iPMWClientId As Integer
    Private iEmployerId As Integer
    Private bBusSupplier As Boolean
    Private bBusCustomer As Boolean
    Private bDelete As Boolean = False
    Private bChanged As Boolean = False
    Private cEmployees As Employees
    Private cDepartments As Departments
    Private cnConn As OleDb.OleDbConnection
    Private dsEmployees As DataSet
    Private dsDepartments As DataSet
    Private dsReceipts As DataSet
    ''' <summary>
    ''' Starts True, so businesses loaded by id count as saved. The new-business constructor sets it
    ''' False, which makes Cleanup delete the placeholder row unless something sets Saved back to
    ''' True first.
    ''' </summary>
    Private bSaved As Boolean = True
    ''' <summary>
    ''' Raised by LoadEmployees to the highest employee ClientId seen. Nothing in this class
    ''' increments it. iDepartmentId below does the same for DepartmentId in LoadDepartments.
    ''' </summary>
    Private iEmployeeId As Integer
    Private iDepartmentId As Integer

    '!ClientData
    Property BusName() As String
        Get
            Return sBusName
        End Get
        Set(ByVal Value As String)
            ' A non-null value is trimmed and a null value is stored as is. Unlike the properties
            ' below, the getter hands the null straight back rather than a space.
            If Value Is Nothing = False Then
                sBusName = Value.Trim
            Else
                sBusName = Value
            End If
        End Set
    End Property

    '!ClientData
    Property Address() As String
        Get
            ' VB string comparison treats Nothing as equal to "", so both an unset field and an
            ' empty one come back as a single space, never as empty or null. For example, Address
            ' set to Nothing reads as " ".
            If sAddress <> "" Then
                Return sAddress
            Else
                Return " "
            End If
        End Get
        Set(ByVal Value As String)
            ' A whitespace-only value such as "   " trims to "", which the getter then reports as
            ' " ".
            If Value Is Nothing = False Then
                sAddress = Value.Trim
            Else
                sAddress = Value
            End If
        End Set
    End Property

    '!ClientData
    Property Postcode() As String
        Get
            If sPostcode <> "" Then
                Return sPostcode
            Else
                Return " "
            End If
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing = False Then
                sPostcode = Value.Trim
            Else
                sPostcode = Value
            End If
        End Set
    End Property

    '!ClientData
    Property Telephone() As String
        Get
            If sTelephone <> "" Then
                Return sTelephone
            Else
                Return " "
            End If
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing = False Then
                sTelephone = Value.Trim
            Else
                sTelephone = Value
            End If
        End Set
    End Property

    '!ClientData
    Property Fax() As String
        Get
            If sFax <> "" Then
                Return sFax
            Else
                Return " "
            End If
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing = False Then
                sFax = Value.Trim
            Else
                sFax = Value
            End If
        End Set
    End Property

    Property Email() As String
        Get
            If sEmail <> "" Then
                Return sEmail
            Else
                Return " "
            End If
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing = False Then
                sEmail = Value.Trim
            Else
                sEmail = Value
            End If
        End Set
    End Property

    '!ClientData
    Property Memo() As String
        Get
            If sMemo <> "" Then
                Return sMemo
            Else
                Return " "
            End If
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing = False Then
                sMemo = Value.Trim
            Else
                sMemo = Value
            End If
        End Set
    End Property

    '!ClientData
    Property Contact() As String
        Get
            If sContact <> "" Then
                Return sContact
            Else
                Return " "
            End If
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing = False Then
                sContact = Value.Trim
            Else
                sContact = Value
            End If
        End Set
    End Property

    '!ClientData
    Property PAYEReference() As String
        Get
            If sPAYEReference <> "" Then
                Return sPAYEReference
            Else
                Return " "
            End If
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing = False Then
                sPAYEReference = Value.Trim
            Else
                sPAYEReference = Value
            End If
        End Set
    End Property

    Property TaxReference() As String
        Get
            If sTaxReference <> "" Then
                Return sTaxReference
            Else
                Return " "
            End If
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing = False Then
                sTaxReference = Value.Trim
            Else
                sTaxReference = Value
            End If
        End Set
    End Property

    Property PMWDataFile() As String
        Get
            If sPMWDataFile <> "" Then
                Return sPMWDataFile
            Else
                Return " "
            End If
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing = False Then
                sPMWDataFile = Value.Trim
            Else
                sPMWDataFile = Value
            End If
        End Set
    End Property

    Property TaxDistrict() As String
        Get
            If sTaxDistrict <> "" Then
                Return sTaxDistrict
            Else
                Return " "
            End If
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing = False Then
                sTaxDistrict = Value.Trim
            Else
                sTaxDistrict = Value
            End If
        End Set
    End Property

    Property AccountsOffice() As String
        Get
            If sAccountsOffice <> "" Then
                Return sAccountsOffice
            Else
                Return " "
            End If
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing = False Then
                sAccountsOffice = Value.Trim
            Else
                sAccountsOffice = Value
            End If
        End Set
    End Property

    '!ClientData(PK)
    Property ClientId()
        Get
            ' The property is untyped, so it is Object. The setter relies on implicit conversion
            ' to Integer, and a non-numeric value throws on assignment.
            Return iClientId
        End Get
        Set(ByVal Value)
            iClientId = Value
        End Set
    End Property

    '!ClientData
    Property EmployeeId()
        Get
            Return iEmployeeId
        End Get
        Set(ByVal Value)
            iEmployeeId = Value
        End Set
    End Property

    'Departments
    Property DepartmentId()
        Get
            Return iDepartmentId
        End Get
        Set(ByVal Value)
            iDepartmentId = Value
        End Set
    End Property
    '!ClientData
    Property ClientType() As String
        Get
            Return sClientType
        End Get
        Set(ByVal Value As String)
            sClientType = Value.Trim
        End Set
    End Property

    '!ClientData
    Property PMWClientId()
        Get
            Return iPMWClientId
        End Get
        Set(ByVal Value)
            iPMWClientId = Value
        End Set
    End Property

    '!ClientData
    Property EmployerId()
        Get
            Return iEmployerId
        End Get
        Set(ByVal Value)
            iEmployerId = Value
        End Set
    End Property

    '!ClientData
    Property BusSupplier()
        Get
            Return bBusSupplier
        End Get
        Set(ByVal Value)
            bBusSupplier = Value
        End Set
    End Property

    '!ClientData
    Property BusCustomer()
        Get
            Return bBusCustomer
        End Get
        Set(ByVal Value)
            bBusCustomer = Value
        End Set
    End Property

    '***Data***
    Property Employees() As Employees
        Get
            Return cEmployees
        End Get
        Set(ByVal Value As Employees)
            cEmployees = Value
        End Set
    End Property

    Property Departments() As Departments
        Get
            Return cDepartments
        End Get
        Set(ByVal Value As Departments)
            cDepartments = Value
        End Set
    End Property

    Property Saved()
        Get
            Return bSaved
        End Get
        Set(ByVal Value)
            bSaved = Value
        End Set
    End Property

    ''' <summary>
    ''' Setting the flag also copies the same value to each employee currently in Employees through
    ''' the Boolean overload of DeleteEmployees. Nothing is written to the database here.
    ''' </summary>
    Property Delete()
        Get
            Return bDelete
        End Get
        Set(ByVal Value)
            bDelete = Value
            DeleteEmployees(Value)

        End Set
    End Property

    Property Changed() As Boolean
        Get
            Return bChanged
        End Get
        Set(ByVal Value As Boolean)
            bChanged = Value
        End Set
    End Property

    ''' <summary>
    ''' Creates a new business: it is marked unsaved and changed so Cleanup will remove its row if
    ''' it is abandoned. The collections start empty.
    ''' </summary>
    Sub New(ByVal Connection As OleDb.OleDbConnection)
        cnConn = Connection
        bSaved = False
        bChanged = True
        'Data
        cEmployees = New Employees
        cDepartments = New Departments
        ' This needs cnConn set first, and it uses the current BusName and ClientType defaults. If
        ' the insert fails, GetNewId shows a message and returns 0, which becomes the ClientId.
        ClientId = GetNewId
    End Sub

    ''' <summary>
    ''' Opens its own connection from the string and loads employees before departments. Saved stays
    ''' True and Changed stays False, so Cleanup does nothing for this business unless it is later
    ''' marked changed.
    ''' </summary>
    Sub New(ByVal BusinessId As Integer, ByVal ConnectionString As String)
        cnConn = New OleDb.OleDbConnection(ConnectionString)
        iClientId = BusinessId
        cEmployees = New Employees
        cDepartments = New Departments

        '----Data----
        LoadEmployees()
        LoadDepartments()

    End Sub

    ''' <summary>
    ''' Loads nothing, so Employees and Departments stay empty until the caller fills them or calls
    ''' the Save methods.
    ''' </summary>
    Sub New(ByVal BusinessId As Integer, ByVal Connection As OleDb.OleDbConnection)
        cnConn = Connection
        iClientId = BusinessId

        cEmployees = New Employees
        cDepartments = New Departments
    End Sub

    ''' <summary>
    ''' Acts only when the business is marked changed. It cleans up each employee and department.
    ''' For an unsaved business it also deletes that business's ClientData row and returns its
    ''' licence through CLicence.
    ''' </summary>
    Sub Cleanup(ByVal CLicence As CCentralLicences.CLicencing)
        If bChanged Then
            For Each ClientEmployee As Employee In Employees
                ClientEmployee.Cleanup()
            Next

            For Each ClientDepartment As Department In Departments
                ClientDepartment.Cleanup()
            Next

            'Remove CLientData database entries
            If bSaved = False Then
                Dim dtTable As DataTable, dtRow As DataRow, dtAdapter As OleDb.OleDbDataAdapter, dtBuilder As OleDb.OleDbCommandBuilder
                ' The adapter selects the whole ClientData table so the command builder can
                ' generate the DELETE that Update sends when it is called after the row is marked.
                dtAdapter = New OleDb.OleDbDataAdapter("SELECT * FROM ClientData", cnConn)
                dtBuilder = New OleDb.OleDbCommandBuilder(dtAdapter)
                dtTable = New DataTable
                For Each ClientEmployee As Employee In Employees
                    ClientEmployee.Cleanup()
                Next

                For Each ClientDepartment As Department In Departments
                    ClientDepartment.Cleanup()
                Next

                If cnConn.State <> ConnectionState.Open Then cnConn.Open()

                dtAdapter.Fill(dtTable)
                ' Searches the filled table for the row whose ClientId equals this business's id.
                ' A row that is missing leaves the table and the licence untouched.
                dtRow = GetDataRow(dtTable, iClientId, "ClientId")
                If dtRow Is Nothing = False Then
                    dtRow.Delete()
                    dtAdapter.Update(dtTable)
                    ' The licence for this id is given back only when a matching row was actually
                    ' deleted.
                    CLicence.GiveLicence(iClientId)
                End If
                cnConn.Close()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Employees are ClientData rows, so the search compares the parameter with each employee's
    ''' ClientId.
    ''' </summary>
    Public Function GetEmployee(ByVal EmployeeId As Integer) As Employee
        Dim Employee As Employee

        Dim EmployeeFound As Boolean = False
        For Each Employee In Employees
            If Employee.ClientId = EmployeeId Then
                EmployeeFound = True
                Exit For
            End If
        Next

        ' After a For Each with no match, the loop variable still holds the last employee. For
        ' example, with ClientIds 12 and 15, asking for 20 leaves it on 15, so the flag is needed
        ' to return Nothing instead.
        If EmployeeFound = False Then
            Employee = Nothing
        End If

        Return Employee

    End Function

    ''' <summary>
    ''' Rebuilds Employees from the ClientData rows whose EmployerId is this business. Null columns
    ''' are skipped, so the matching Employee property keeps its default. Each employee then loads
    ''' its own departments.
    ''' </summary>
    Private Sub LoadEmployees()
        cEmployees.Clear()

        dsEmployees = New DataSet
        Dim SQL As String = "SELECT * FROM ClientData WHERE EmployerId = " & iClientId
        Dim Adapter As New OleDb.OleDbDataAdapter(SQL, cnConn)
        If cnConn.State <> ConnectionState.Open Then cnConn.Open()
        Adapter.Fill(dsEmployees, "ClientData")


        Dim row As DataRow
        Dim Employee As Employee
        For Each row In dsEmployees.Tables("ClientData").Rows

            ' Each Employee shares this business's connection object, so its own loads and saves
            ' open and close the same connection.
            Employee = New Employee(cnConn)

            'Data
            If row.Item("DateOfBirth") IsNot DBNull.Value Then Employee.DateOfBirth = row.Item("DateOfBirth")
            If row.Item("Female") IsNot DBNull.Value Then Employee.Female = row.Item("Female")
            If row.Item("FirstName") IsNot DBNull.Value Then Employee.FirstName = row.Item("FirstName")
            If row.Item("Inital") IsNot DBNull.Value Then Employee.Inital = row.Item("Inital")
            If row.Item("Male") IsNot DBNull.Value Then Employee.Male = row.Item("Male")
            If row.Item("NINO") IsNot DBNull.Value Then Employee.NINO = row.Item("NINO")
            If row.Item("Surname") IsNot DBNull.Value Then Employee.Surname = row.Item("Surname")
            If row.Item("TaxCode") IsNot DBNull.Value Then Employee.TaxCode = row.Item("TaxCode")
            If row.Item("Title") IsNot DBNull.Value Then Employee.Title = row.Item("Title")
            If row.Item("WorkNumber") IsNot DBNull.Value Then Employee.WorkNumber = row.Item("WorkNumber")

            'ClientData
            If row.Item("Address") IsNot DBNull.Value Then Employee.Address = row.Item("Address")
            If row.Item("ClientId") IsNot DBNull.Value Then Employee.ClientId = row.Item("ClientId")
            If row.Item("ClientType") IsNot DBNull.Value Then Employee.ClientType = row.Item("ClientType")
            If row.Item("Director") IsNot DBNull.Value Then Employee.Director = row.Item("Director")
            If row.Item("Email") IsNot DBNull.Value Then Employee.Email = row.Item("Email")
            If row.Item("EmployerId") IsNot DBNull.Value Then Employee.EmployerId = row.Item("EmployerId")
            If row.Item("Fax") IsNot DBNull.Value Then Employee.Fax = row.Item("Fax")
            If row.Item("Memo") IsNot DBNull.Value Then Employee.Memo = row.Item("Memo")
            If row.Item("PMWClientId") IsNot DBNull.Value Then Employee.PMWClientId = row.Item("PMWClientId")
            If row.Item("Postcode") IsNot DBNull.Value Then Employee.Postcode = row.Item("Postcode")
            If row.Item("Telephone") IsNot DBNull.Value Then Employee.Telephone = row.Item("Telephone")

            ' Keeps the highest employee id seen. Rows 7, 12 and 9 leave iEmployeeId at 12. The
            ' field is not reset at the start of the load, so it never drops below an earlier
            ' maximum.
            If row.Item("ClientId") > iEmployeeId Then iEmployeeId = row.Item("ClientId")
            ' All rows are already in dsEmployees, so the loop keeps working from memory even if
            ' this call closes the shared connection.
            Employee.LoadDepartments()
            cEmployees.Add(Employee)
        Next
        cnConn.Close()

    End Sub

    ''' <summary>
    ''' Writes only employees whose Changed flag is set. Each one saves its departments first, then
    ''' gets an existing row or a new one, and that row is either marked deleted or overwritten
    ''' field by field. Every employee is marked Saved before the single Update call.
    ''' </summary>
    Public Sub SaveEmployees()
        dsEmployees = New DataSet

        Dim SQL As String = "SELECT * FROM ClientData WHERE EmployerId = " & iClientId
        Dim dtAdapter As New OleDb.OleDbDataAdapter(SQL, cnConn)
        Dim dtBuilder As New OleDb.OleDbCommandBuilder(dtAdapter)

        ' The brackets make the generated INSERT, UPDATE and DELETE statements quote column names,
        ' which the command builder does not do by default.
        dtBuilder.QuotePrefix = "["
        dtBuilder.QuoteSuffix = "]"
        If cnConn.State <> ConnectionState.Open Then cnConn.Open()

        dtAdapter.Fill(dsEmployees, "ClientData")

        Dim bNew As Boolean
        Dim dtRow As DataRow
        Dim UnsavedEmployees As New System.Collections.Generic.List(Of Employee)
        For Each ClientEmployee As Employee In cEmployees
            If ClientEmployee.Changed = True Then
                ClientEmployee.SaveDepartments()
                'Save dsEmployees
                dtRow = GetDataRow(dsEmployees.Tables("ClientData"), ClientEmployee.ClientId, "ClientID")
                If dtRow Is Nothing Then
                    dtRow = dsEmployees.Tables("ClientData").NewRow
                    bNew = True
                Else
                    bNew = False
                End If
                'Delete
                If ClientEmployee.Delete Then
                    ' For an existing row this marks it, and Update then sends a DELETE for it.
                    dtRow.Delete()
                    'Save
                Else
                    ' Employees have no accounts office of their own, so a single space is stored
                    ' in that column.
                    dtRow.Item("AccountsOffice") = " "
                    dtRow.Item("Address") = ClientEmployee.Address
                    dtRow.Item("ClientId") = ClientEmployee.ClientId
                    dtRow.Item("ClientType") = ClientEmployee.ClientType
                    dtRow.Item("Director") = ClientEmployee.Director
                    dtRow.Item("Email") = ClientEmployee.Email
                    dtRow.Item("EmployerId") = ClientEmployee.EmployerId
                    dtRow.Item("Fax") = ClientEmployee.Fax
                    dtRow.Item("Memo") = ClientEmployee.Memo
                    dtRow.Item("PMWClientId") = ClientEmployee.PMWClientId
                    dtRow.Item("Postcode") = ClientEmployee.Postcode
                    dtRow.Item("Telephone") = ClientEmployee.Telephone

                    dtRow.Item("DateOfBirth") = ClientEmployee.DateOfBirth
                    dtRow.Item("Female") = ClientEmployee.Female
                    dtRow.Item("FirstName") = ClientEmployee.FirstName
                    dtRow.Item("Inital") = ClientEmployee.Inital
                    dtRow.Item("Male") = ClientEmployee.Male
                    dtRow.Item("NINO") = ClientEmployee.NINO
                    dtRow.Item("Surname") = ClientEmployee.Surname
                    dtRow.Item("TaxCode") = ClientEmployee.TaxCode
                    dtRow.Item("Title") = ClientEmployee.Title
                    dtRow.Item("WorkNumber") = ClientEmployee.WorkNumber

                End If
                ' New rows are added only after their fields are set, so Update sends them as
                ' INSERTs.
                If bNew Then dsEmployees.Tables("ClientData").Rows.Add(dtRow)
            End If
            ' Unsaved employees are recorded before the flag is forced to True, so the Catch below
            ' can restore just those.
            If Not ClientEmployee.Saved Then UnsavedEmployees.Add(ClientEmployee)
            ClientEmployee.Saved = True
        Next
        ' A failed update only shows a message. Employees that were not saved before have
        ' their Saved flag set back to False, and nothing is retried.
        Try
            ' One Update call sends all the inserts, updates and deletes collected above.
            dtAdapter.Update(dsEmployees, "ClientData")
        Catch err As Exception
            MsgBox("Unable to update Employees: " & err.Message)
            For Each UnsavedEmployee As Employee In UnsavedEmployees
                UnsavedEmployee.Saved = False
            Next
        End Try

        cnConn.Close()
    End Sub

    ''' <summary>
    ''' Rebuilds the business-level departments from the Departments rows with this EmployerId and
    ''' tracks the highest DepartmentId. It appends to cDepartments without clearing it, so it
    ''' expects the fresh empty collection the constructors create.
    ''' </summary>
    Private Sub LoadDepartments()
        dsDepartments = New DataSet

        Dim SQL As String = "SELECT * FROM Departments WHERE EmployerId = " & iClientId
        Dim Adapter As New OleDb.OleDbDataAdapter(SQL, cnConn)
        If cnConn.State <> ConnectionState.Open Then cnConn.Open()

        Adapter.Fill(dsDepartments, "Departments")

        Dim row As DataRow
        Dim Department As Department
        For Each row In dsDepartments.Tables("Departments").Rows

            Department = New Department(cnConn)

            'Data
            If row.Item("DepartmentId") IsNot DBNull.Value Then Department.DepartmentId = row.Item("DepartmentId")
            If row.Item("DepartmentName") IsNot DBNull.Value Then Department.DepartmentName = row.Item("DepartmentName")
            If row.Item("EmployerId") IsNot DBNull.Value Then Department.EmployerId = row.Item("EmployerId")
            If row.Item("PMWId") IsNot DBNull.Value Then Department.PMWId = row.Item("PMWId")

            ' Departments 3 and 8 leave iDepartmentId at 8.
            If row.Item("DepartmentId") > iDepartmentId Then iDepartmentId = row.Item("DepartmentId")

            cDepartments.Add(Department)
        Next
        cnConn.Close()

    End Sub

    ''' <summary>
    ''' Unlike SaveEmployees, every department in the collection is written whether or not it
    ''' changed. Rows are matched by DepartmentId, and a department with no matching row is
    ''' inserted.
    ''' </summary>
    Public Sub SaveDepartments()
        dsDepartments = New DataSet

        Dim SQL As String = "SELECT * FROM Departments WHERE EmployerId = " & iClientId
        Dim dtAdapter As New OleDb.OleDbDataAdapter(SQL, cnConn)
        Dim dtBuilder As New OleDb.OleDbCommandBuilder(dtAdapter)

        dtBuilder.QuotePrefix = "["
        dtBuilder.QuoteSuffix = "]"
        If cnConn.State <> ConnectionState.Open Then cnConn.Open()

        dtAdapter.Fill(dsDepartments, "Departments")

        Dim bNew As Boolean
        Dim dtRow As DataRow
        Dim UnsavedDepartments As New System.Collections.Generic.List(Of Department)
        For Each ClientDepartment As Department In cDepartments
            ' The lookup matches by DepartmentId within this business's rows only, because the
            ' fill was filtered by EmployerId.
            dtRow = GetDataRow(dsDepartments.Tables("Departments"), ClientDepartment.DepartmentId, "DepartmentId")
            If dtRow Is Nothing Then
                dtRow = dsDepartments.Tables("Departments").NewRow
                bNew = True
            Else
                bNew = False
            End If
            'Delete
            If ClientDepartment.Delete Then
                dtRow.Delete()
                'Save
            Else
                dtRow.Item("DepartmentId") = ClientDepartment.DepartmentId
                dtRow.Item("DepartmentName") = ClientDepartment.DepartmentName
                dtRow.Item("EmployerId") = ClientDepartment.EmployerId
                dtRow.Item("PMWId") = ClientDepartment.PMWId
            End If
            If bNew Then dsDepartments.Tables("Departments").Rows.Add(dtRow)
            ' This follows the same restore-on-failure pattern as SaveEmployees: only departments
            ' that were unsaved before this call are set back to unsaved if Update throws.
            If Not ClientDepartment.Saved Then UnsavedDepartments.Add(ClientDepartment)
            ClientDepartment.Saved = True
        Next
        Try
            dtAdapter.Update(dsDepartments, "Departments")
        Catch err As Exception
            MsgBox("Unable to update Departments: " & err.Message)
            For Each UnsavedDepartment As Department In UnsavedDepartments
                UnsavedDepartment.Saved = False
            Next
        End Try

        cnConn.Close()
    End Sub

    Private Function GetNewId() As Integer
        Dim SQL As String = "SELECT ClientId, BusName, ClientType FROM ClientData WHERE ClientType = '0'"
        Dim Adapter As New OleDb.OleDbDataAdapter(SQL, cnConn)
        Dim x As New OleDb.OleDbCommandBuilder(Adapter)

        Dim NewRow As DataRow
        Dim Table As New DataTable
        Dim Id As Integer = 0
        ' @@IDENTITY reports the last identity generated on the same connection, so it must run on
        ' cnConn after the Update and before the Finally closes it.
        Dim cmdId As New OleDb.OleDbCommand("SELECT @@IDENTITY", cnConn)

        Try
            If cnConn.State <> ConnectionState.Open Then cnConn.Open()
            ' Filling the table gives it the selected columns, so NewRow has BusName and
            ' ClientType for the insert.
            Adapter.Fill(Table)
            NewRow = Table.NewRow

            NewRow.Item("BusName") = BusName
            NewRow.Item("ClientType") = ClientType
            Table.Rows.Add(NewRow)
            Adapter.Update(Table)
            ' ExecuteScalar returns an Object, which is converted implicitly to the Integer Id.
            Id = cmdId.ExecuteScalar
        Catch err As Exception
            MsgBox("Unable to add new business: " & err.Message)
        Finally
            cnConn.Close()
        End Try
        Return Id
    End Function

    ''' <summary>
    ''' The new employee gets this business's id and connection and is added to Employees, and the
    ''' business is marked changed. No row exists until SaveEmployees runs.
    ''' </summary>
    Public Function NewEmployee() As Employee
        Dim Employee As New Employee(iClientId, cnConn)

        Employees.Add(Employee)
        bChanged = True
        Return Employee
    End Function

    ''' <summary>
    ''' The new department is added only in memory, and SaveDepartments writes it later.
    ''' </summary>
    Public Function NewDepartment() As Department
        Dim Department As New Department(iClientId, cnConn)

        Departments.Add(Department)
        bChanged = True
        Return Department
    End Function

    ''' <summary>
    ''' Scans the rows for the first one whose IdName column equals Id, skipping rows already marked
    ''' deleted. A null id counts as -1, so it matches only when Id is -1. It returns Nothing when
    ''' no row matches.
    ''' </summary>
    Private Function GetDataRow(ByVal Table As DataTable, ByVal Id As Integer, ByVal IdName As String) As DataRow
        Dim Supp As DataRow
        Dim ID2 As Integer
        Dim Found As Boolean = False
        For Each Supp In Table.Rows
            ' Reading a column of a Deleted row throws, which is why those rows are skipped before
            ' any Item access.
            If Supp.RowState <> DataRowState.Deleted Then
                If Supp.Item(IdName) Is DBNull.Value Then
                    ID2 = -1
                Else
                    ID2 = Supp.Item(IdName)
                End If
                If ID2 = Id Then
                    Found = True
                    Exit For
                End If
            End If
        Next
        ' As in GetEmployee, the loop variable still holds the last row after a full scan, so the
        ' flag decides whether to return Nothing.
        If Found = False Then Supp = Nothing
        Return Supp
    End Function

    ''' <summary>
    ''' Only sets Delete flags: on the matching department in each employee's Departments and on the
    ''' business's own. SaveDepartments acts on the business-level flag later.
    ''' </summary>
    Public Sub DeleteDepartment(ByVal DepartmentId As Integer)
        Dim Department As Department
        For Each Employee As Employee In Employees
            Department = Employee.Departments.GetDepartment(DepartmentId)
            If Department Is Nothing = False Then
                Department.Delete = True
            End If
        Next
        Department = Departments.GetDepartment(DepartmentId)
        If Department Is Nothing = False Then
            Department.Delete = True
        End If
    End Sub

    ''' <summary>
    ''' Sets the same Delete flag on every employee in Employees without touching the database. The
    ''' Delete property setter uses this overload.
    ''' </summary>
    Public Sub DeleteEmployees(ByVal IsDelete As Boolean)

        For Each Employee As Employee In Employees
            Employee.Delete = IsDelete
        Next

    End Sub

    ''' <summary>
    ''' Removes the database data of all this business's employees: their receipts through
    ''' ReceiptsConnection, then every ClientData row with this EmployerId. The in-memory Employees
    ''' list is left unchanged.
    ''' </summary>
    Public Sub DeleteEmployees(ByVal ReceiptsConnection As OleDb.OleDbConnection, ByVal pgbInfo As ProgressBar, ByVal lblProgress As Label)

        For Each Employee As Employee In Employees
            ' The bar advances one step per employee, so the caller's bar range determines how far
            ' it fills.
            pgbInfo.Increment(1)
            lblProgress.Text = "Deleting employee: " & Employee.FirstName & " " & Employee.Surname
            ' The loop runs on the UI thread, so refreshing the parent form is what lets the label
            ' and bar repaint before the loop ends.
            pgbInfo.Parent.Refresh()
            Employee.DeleteReceipts(ReceiptsConnection)
        Next

        Dim dtRow As DataRow, dtAdapter As OleDb.OleDbDataAdapter, dtBuilder As OleDb.OleDbCommandBuilder
        dsEmployees = New DataSet

        Dim SQL As String = "SELECT * FROM ClientData WHERE EmployerId = " & iClientId
        dtAdapter = New OleDb.OleDbDataAdapter(SQL, cnConn)
        dtBuilder = New OleDb.OleDbCommandBuilder(dtAdapter)
        dtBuilder.QuotePrefix = "["
        dtBuilder.QuoteSuffix = "]"
        If cnConn.State <> ConnectionState.Open Then cnConn.Open()

        dtAdapter.Fill(dsEmployees, "ClientData")
        ' Every filled row is marked deleted, and the Update below sends one DELETE for each of
        ' them.
        For Each dtRow In dsEmployees.Tables("ClientData").Rows
            dtRow.Delete()
        Next
        dtAdapter.Update(dsEmployees, "ClientData")
        cnConn.Close()

    End Sub

    'Used to delete an individual Employee along with all of their Departments & Receipts data
    Public Sub DeleteEmployee(ByVal EmployeeDelete As Employee, ByVal ReceiptsConnection As OleDb.OleDbConnection)
        ' The order is departments, then receipts, then the employee's own ClientData row,
        ' selected by its ClientId. Any exception from these steps shows only its message.
        Try
            EmployeeDelete.DeleteDepartments()
            EmployeeDelete.DeleteReceipts(ReceiptsConnection)

            Dim dtRow As DataRow, dtAdapter As OleDb.OleDbDataAdapter, dtBuilder As OleDb.OleDbCommandBuilder
            dsEmployees = New DataSet
            Dim SQL As String = "SELECT * FROM ClientData WHERE ClientId = " & EmployeeDelete.ClientId
            dtAdapter = New OleDb.OleDbDataAdapter(SQL, cnConn)
            dtBuilder = New OleDb.OleDbCommandBuilder(dtAdapter)
            dtBuilder.QuotePrefix = "["
            dtBuilder.QuoteSuffix = "]"
            If cnConn.State <> ConnectionState.Open Then cnConn.Open()

            dtAdapter.Fill(dsEmployees, "ClientData")
            For Each dtRow In dsEmployees.Tables("ClientData").Rows
                dtRow.Delete()
            Next
            dtAdapter.Update(dsEmployees, "ClientData")
            cnConn.Close()
            ' The employee leaves the list only once the database delete above has succeeded.
            Employees.Remove(EmployeeDelete)

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Deletes every department of this business together with its ClientDepartments link rows.
    ''' Both tables are filled into one DataSet, and each department's links are marked before the
    ''' department row itself.
    ''' </summary>
    Public Sub DeleteDepartments()
        dsDepartments = New DataSet

        If cnConn.State <> ConnectionState.Open Then cnConn.Open()

        Dim SQL As String = "SELECT * FROM Departments WHERE EmployerId = " & iClientId
        Dim dtDepartmentsAdapter As New OleDb.OleDbDataAdapter(SQL, cnConn)
        Dim dtDepartmentsBuilder As New OleDb.OleDbCommandBuilder(dtDepartmentsAdapter)
        dtDepartmentsBuilder.QuotePrefix = "["
        dtDepartmentsBuilder.QuoteSuffix = "]"

        dtDepartmentsAdapter.Fill(dsDepartments, "Departments")


        ' The whole ClientDepartments table is loaded, not just this business's links, because it
        ' is matched against department ids in memory.
        SQL = "SELECT * FROM ClientDepartments"
        Dim dtClientDepartmentsAdapter As New OleDb.OleDbDataAdapter(SQL, cnConn)
        Dim dtClientDepartmentsBuilder As New OleDb.OleDbCommandBuilder(dtClientDepartmentsAdapter)
        dtClientDepartmentsBuilder.QuotePrefix = "["
        dtClientDepartmentsBuilder.QuoteSuffix = "]"

        dtClientDepartmentsAdapter.Fill(dsDepartments, "ClientDepartments")



        For Each DepartmentsRow As DataRow In dsDepartments.Tables("Departments").Rows

            ' Department 4 with link rows for two clients has both links marked deleted, then the
            ' department row is marked.
            For Each ClientDepartmentsRow As DataRow In dsDepartments.Tables("ClientDepartments").Rows
                If Not ClientDepartmentsRow.RowState = DataRowState.Deleted And Not DepartmentsRow.RowState = DataRowState.Deleted Then
                    If ClientDepartmentsRow.Item("DepartmentId") = DepartmentsRow.Item("DepartmentId") Then
                        ClientDepartmentsRow.Delete()
                    End If
                End If
            Next

            DepartmentsRow.Delete()
        Next

        ' Links are written before departments so that rows referring to a department are gone
        ' before the department row is deleted, if the database enforces that reference.
        dtClientDepartmentsAdapter.Update(dsDepartments, "ClientDepartments")
        dtDepartmentsAdapter.Update(dsDepartments, "Departments")
        cnConn.Close()

    End Sub

    ''' <summary>
    ''' Deletes from the named table all rows whose BusinessId is this business. The connection must
    ''' already be open, since this method does not open it.
    ''' </summary>
    Public Sub DeleteReceipts(ByVal TableName As String, ByVal ReceiptsConnection As OleDb.OleDbConnection)
        ' The table name is bracketed with any ] doubled, so a name such as Rec]x becomes [Rec]]x]
        ' and stays one identifier.
        Dim SQL As String = "DELETE FROM [" & Replace(TableName, "]", "]]") & "] WHERE BusinessId = " & iClientId
        Dim Command As New OleDb.OleDbCommand(SQL, ReceiptsConnection)
        Command.ExecuteNonQuery()
    End Sub
End Class
