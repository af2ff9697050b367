' Copies a business, its departments and its employees from payroll data rows into a client
' database reached through OleDb, and keeps a typed dataset of the ClientData, Departments and
' ClientDepartments tables in step with it. The constructor builds one adapter per table with
' explicit positional insert, update and delete commands. It also hooks RowUpdated handlers that
' replace locally generated ids with the database identity after each insert. Callers fill the
' dataset first, then add or update the business, which sets the current business row that
' departments and employees are attached to. Departments must be in the dataset before employees,
' because each employee's department link is found by scanning the Departments rows of that
' business. New business, department and employee rows are written at once, while other edits and
' the department links wait for UpdateDataSet, and most failures are shown in message boxes rather
' than raised.
Option Explicit On 

Imports System.Data.OleDb
Imports System.Windows.Forms

''' <summary>
''' The fields below keep the connection, the three adapters and the current business row between
''' calls, so the public methods depend on being called on one instance in this order:
''' SetupClientDataSet, then AddBusiness or UpdateBusiness, then the department methods, then the
''' employee methods, and finally UpdateDataSet.
''' </summary>
Public Class objClientData
  ''' <summary>
  ''' Every adapter and command is bound to this connection. The constructor opens it,
  ''' SetupClientDataSet closes it after the fill, and after that the adapters open and close it
  ''' themselves around each Update.
  ''' </summary>
  Private cnClients As OleDbConnection
  ''' <summary>
  ''' There is one adapter per table, and each selects every column. AddUpdateCommand replaces their
  ''' write commands, and only daClients and daDepartment have RowUpdated handlers that write
  ''' identity values back.
  ''' </summary>
  Private daClients As OleDbDataAdapter
  Private daClientDept As OleDbDataAdapter
  Private daDepartment As OleDbDataAdapter
  Private cmClients As OleDbCommand
  ''' <summary>
  ''' The insert, update and delete commands for the three tables are built once in AddUpdateCommand
  ''' and attached to the adapters there. They keep the connection object that cnClients held at
  ''' that moment.
  ''' </summary>
  Private cmClientUpdate As OleDbCommand
  Private cmClientInsert As OleDbCommand
  Private cmClientDelete As OleDbCommand
  Private cmClientDeptUpdate As OleDbCommand
  Private cmClientDeptInsert As OleDbCommand
  Private cmClientDeptDelete As OleDbCommand
  Private cmDepartmentUpdate As OleDbCommand
  Private cmDepartmentInsert As OleDbCommand
  Private cmDepartmentDelete As OleDbCommand
  Private cbClients As OleDbCommandBuilder
  ''' <summary>
  ''' Typed dataset with the ClientData, Departments and ClientDepartments tables. Business rows and
  ''' employee rows share the ClientData table and are told apart by ClientType.
  ''' </summary>
  Private dsClients As dsClientData
  ''' <summary>
  ''' Points at dsClients.ClientData once SetupClientDataSet has run and is Nothing before that.
  ''' IsBusinessPresent searches this table.
  ''' </summary>
  Private dtClients As DataTable
  Private relClients As DataRelation
  ''' <summary>
  ''' Current business row. InsertBusinessData sets it, and every department, employee and
  ''' department link written afterwards takes its ClientId as EmployerId. When it is Nothing, those
  ''' row writes fail and each one is reported by its own message box.
  ''' </summary>
  Private drCompany As DataRow
  ''' <summary>
  ''' Same connection object as cnClients, read back from the client adapter so that the identity
  ''' query runs on the connection that performed the insert.
  ''' </summary>
  Private cn As OleDb.OleDbConnection
  ''' <summary>
  ''' Both RowUpdated handlers share this command to read the last identity value generated on the
  ''' connection.
  ''' </summary>
  Private cmdGetIdentity As OleDb.OleDbCommand
  ''' <summary>
  ''' Database ClientId of the business most recently inserted by InsertBusinessData. Updates to an
  ''' existing business leave it unchanged.
  ''' </summary>
  Private iBusinessId As Integer
  ''' <summary>
  ''' Scratch text for the three SELECT statements built in the constructor.
  ''' </summary>
  Private strSQL As String

  Private Const DATA_TABLE As String = "ClientData"
  Private Const DEPT_TABLE As String = "Departments"
  Private Const CLIENTDEPT_TABLE As String = "ClientDepartments"
  ''' <summary>
  ''' Values written to ClientType, as strings: business rows get CLIENT_TYPE_BUS and employee rows
  ''' get CLIENT_TYPE_EMP.
  ''' </summary>
  Private Const CLIENT_TYPE_BUS As String = "0"
  Private Const CLIENT_TYPE_EMP As String = "1"

  ''' <summary>
  ''' Zero until a business has been inserted. After a successful save it holds the database id; if
  ''' the save failed, it holds the local auto-increment id.
  ''' </summary>
  Public ReadOnly Property NewBusinessId() As Integer
    Get
      Return iBusinessId
    End Get
  End Property

  ''' <summary>
  ''' Setting a new connection here changes only cnClients. The adapters, commands and identity
  ''' query built in the constructor keep the connection they were given then.
  ''' </summary>
  Public Property Connection() As OleDb.OleDbConnection
    Get
      Return cnClients
    End Get
    Set(ByVal Value As OleDb.OleDbConnection)
      cnClients = Value
    End Set
  End Property

  ''' <summary>
  ''' The setter stores the value in a dsClientData field, so with Option Strict off a DataSet of
  ''' any other type fails with an invalid-cast error at run time.
  ''' </summary>
  Public Property ClientDataSet() As DataSet
    Get
      Return dsClients
    End Get
    Set(ByVal Value As DataSet)
      dsClients = Value
    End Set
  End Property

  ''' <summary>
  ''' Replacing this table changes which rows the duplicate-business check in IsBusinessPresent
  ''' looks at. The add and update methods keep working on dsClients.ClientData.
  ''' </summary>
  Public Property ClientDataTable() As DataTable
    Get
      Return dtClients
    End Get
    Set(ByVal Value As DataTable)
      dtClients = Value
    End Set
  End Property

  ''' <summary>
  ''' The connection is passed ByRef and opened if needed. It must be stored in cnClients before
  ''' AddUpdateCommand runs, because each command captures the connection when it is built.
  ''' </summary>
  Public Sub New(ByRef cnConnection As OleDbConnection)
    Try
      ' The connection is opened here and stays open until SetupClientDataSet closes it after
      ' filling.
      If cnConnection.State <> ConnectionState.Open Then cnConnection.Open()
      Me.cnClients = cnConnection

      ' Each SELECT reads every column of its table. The adapters use these only for Fill, because
      ' their write commands are set in AddUpdateCommand.
      strSQL = "SELECT * FROM " & DATA_TABLE
      daClients = New OleDbDataAdapter(strSQL, cnClients)
      strSQL = "SELECT * FROM " & DEPT_TABLE
      daDepartment = New OleDbDataAdapter(strSQL, cnClients)
      strSQL = "SELECT * FROM " & CLIENTDEPT_TABLE
      daClientDept = New OleDbDataAdapter(strSQL, cnClients)

      ' This runs after the three adapters exist, because it assigns their insert, update and
      ' delete commands.
      AddUpdateCommand()
      cn = daClients.SelectCommand.Connection

      ' @@IDENTITY returns the last identity value produced on its own connection, so it is tied
      ' to cn, the connection that the client and department inserts run on.
      cmdGetIdentity = New OleDb.OleDbCommand("SELECT @@IDENTITY", cn)

      ' Only the client and department adapters get handlers. ClientDepartments rows carry ids
      ' supplied by the caller, so nothing has to be read back for them.
      AddHandler daClients.RowUpdated, AddressOf HandleClientRowUpdated
      AddHandler daDepartment.RowUpdated, AddressOf HandleDepartmentRowUpdated

      ' The builder supplies only the commands an adapter lacks. AddUpdateCommand has already set
      ' all three, so the explicit commands are the ones used.
      cbClients = New OleDbCommandBuilder(daClients)

      ' Local ids start at 1 and step by 1. A row keeps its local value only until its insert is
      ' saved and the RowUpdated handler replaces it with the database id.
      dsClients = New dsClientData
      dsClients.Departments.DepartmentIdColumn.AutoIncrementSeed = 1
      dsClients.Departments.DepartmentIdColumn.AutoIncrementStep = 1
      dsClients.ClientData.ClientIdColumn.AutoIncrementSeed = 1
      dsClients.ClientData.ClientIdColumn.AutoIncrementStep = 1
    Catch e As Exception
      ' On failure the message is shown and construction still finishes. Fields set after the
      ' failing step stay Nothing, and later calls report their own errors.
      MsgBox("Setting up new objClientData failed: " & e.Message)
    End Try
  End Sub

#Region "Handle new row added to the database"

  ''' <summary>
  ''' Runs after each ClientData row is sent to the database. For inserts it copies the database
  ''' identity into the row, so later links and NewBusinessId use the real id.
  ''' </summary>
  Private Sub HandleClientRowUpdated(ByVal sender As Object, ByVal e As OleDbRowUpdatedEventArgs)
    ' Status Continue means the statement succeeded. Updated and deleted rows already carry their
    ' database id, so only inserts are handled.
    If e.Status = UpdateStatus.Continue AndAlso e.StatementType = StatementType.Insert Then
      ' ExecuteScalar returns the identity as an object. For example, a returned 42 becomes the
      ' string "42" and then the integer 42 in ClientId, replacing the local auto-increment value.
      e.Row.Item("ClientId") = Integer.Parse(cmdGetIdentity.ExecuteScalar().ToString)
      ' Makes the database id the row's original value as well, so the update and delete commands,
      ' which match on Original_ClientId, can find this row later.
      e.Row.AcceptChanges()
    End If
  End Sub

  ''' <summary>
  ''' Does the same write-back as HandleClientRowUpdated, but for DepartmentId, so employees are
  ''' linked to the department's database id.
  ''' </summary>
  Private Sub HandleDepartmentRowUpdated(ByVal sender As Object, ByVal e As OleDbRowUpdatedEventArgs)
    If e.Status = UpdateStatus.Continue AndAlso e.StatementType = StatementType.Insert Then
      e.Row.Item("DepartmentId") = Integer.Parse(cmdGetIdentity.ExecuteScalar().ToString)
      e.Row.AcceptChanges()
    End If
  End Sub

#End Region


  ''' <summary>
  ''' Loads all three tables into dsClients and points dtClients at the client table. This must run
  ''' before the business checks, which search that table.
  ''' </summary>
  Public Sub SetupClientDataSet()
    Try
      If cnClients.State <> ConnectionState.Open Then cnClients.Open()
      ' With constraints off, the tables can be filled in any order without rows being rejected
      ' for a parent that is not loaded yet. Here ClientDepartments is filled before Departments.
      Me.dsClients.EnforceConstraints = False
      ' Each fill is given the typed dataset's own table name, so the rows land in its typed
      ' tables rather than in newly created ones.
      Me.daClients.Fill(Me.dsClients, DATA_TABLE)
      Me.daClientDept.Fill(Me.dsClients, CLIENTDEPT_TABLE)
      Me.daDepartment.Fill(Me.dsClients, DEPT_TABLE)
      ' Fill leaves an already open connection open, so it is closed here. Later adapter updates
      ' open and close it themselves.
      Me.cnClients.Close()

      ' Set before constraints are turned back on, so dtClients points at the table even if that
      ' step fails.
      Me.dtClients = Me.dsClients.ClientData
      ' Turning constraints back on checks every loaded row. Data that breaks a key or relation
      ' raises an error here, which the message box below reports.
      Me.dsClients.EnforceConstraints = True
    Catch e As Exception
      MsgBox("Setting up the client data set failed: " & e.Message)
    End Try
  End Sub

  ''' <summary>
  ''' Returns True when some ClientData row has this PAYEReference, and returns False without
  ''' searching for a Nothing, empty or all-blank reference. If dtClients is still Nothing,
  ''' GetDataRow reports the error and returns Nothing, so the result is False.
  ''' </summary>
  Public Function IsBusinessPresent(ByRef strBusTaxRef As String) As Boolean
    Dim blnReturn As Boolean = False
    Dim drBusiness As DataRow

    Try
      ' AndAlso keeps Trim from being called on Nothing.
      If Not strBusTaxRef Is Nothing AndAlso strBusTaxRef.Trim() <> "" Then
        ' The search is not limited to one employer, so any ClientData row with that reference
        ' counts.
        drBusiness = GetDataRow(strBusTaxRef, "PAYEReference", Me.dtClients)
        If Not drBusiness Is Nothing Then blnReturn = True
      End If
    Catch e As Exception
      MsgBox("Checking if the business is present failed: " & e.Message)
    End Try

    Return blnReturn

  End Function

  ''' <summary>
  ''' Returns False when the user declines to add a duplicate and True once the insert has been
  ''' attempted. InsertBusinessData reports its own failures, so True does not prove the row was
  ''' saved.
  ''' </summary>
  Public Function AddBusiness(ByRef objPMW As objPMWData) As Boolean
    Try
      ' A matching tax reference does not block the add. The user is asked, and answering Yes goes
      ' on to insert a second business with the same reference.
      If IsBusinessPresent(objPMW.BusinessTaxRef) = True Then
        Dim msgResult As DialogResult

        msgResult = MessageBox.Show("There is a business already added with the same Tax Reference" & Chr(13) & Chr(10) & _
                                          "Do you still want to add this business as a new one?", _
                                          "Business already present", MessageBoxButtons.YesNo)
        If msgResult <> DialogResult.Yes Then
          ' Leaves with the function's default value, False.
          Exit Function
        End If
      End If
      AddBusiness = True
      ' Through UpdateDataSet, this saves the new row together with any other pending changes in
      ' the dataset.
      InsertBusinessData(objPMW.COMDataRow, False)
    Catch e As Exception
      MsgBox("Adding the business failed: " & e.Message)
    End Try
  End Function

  ''' <summary>
  ''' When the business exists, its row is refreshed in memory and becomes the current business.
  ''' When it does not, the user may insert it if a licence is free. Returns True only when one of
  ''' those two paths ran.
  ''' </summary>
  Public Function UpdateBusiness(ByRef objPMW As objPMWData) As Boolean
    Dim retValue As Boolean

    Try
      ' Presence is tested with BusinessTaxRef, while the update branch below finds the row by the
      ' source row's CoTaxRef.
      If IsBusinessPresent(objPMW.BusinessTaxRef) = False Then
        Dim msgResult As DialogResult

        msgResult = MessageBox.Show("There is no business with this Tax Reference" & Chr(13) & Chr(10) & _
                                    "Do you want to insert this business?", _
                                          "Business not present", MessageBoxButtons.YesNo)
        If msgResult = DialogResult.Yes Then

          ' The licence object is created only on this path, where a missing business is about to
          ' be inserted. Updating an existing business involves no licence check.
          Dim CentralLics As New Cyvovan.CCentralLicences.CLicencing(3)

          ' At least one licence must be free. For example, PackageLimit1 10 with Used 9 leaves 1
          ' and the insert goes ahead, while Used 10 leaves 0 and the warning is shown.
          If CentralLics.PackageLimit1 - CentralLics.Used > 0 Then
            InsertBusinessData(objPMW.COMDataRow, False)
            retValue = True
          Else
            'This Is To Adhere/Modify Business-Set Limits On Their Licences
            'The 'Lack Of Licences' Code Was Modified To Only When They Want To Add Businesses.
            MessageBox.Show("Unable to register business for P11D, you do not have enough licenses.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ' Nothing is inserted, and drCompany keeps whatever row it held before, so later
            ' department and employee calls attach to that row.
            retValue = False
          End If

        End If
      Else
        'Update business details that were added previously.

        InsertBusinessData(objPMW.COMDataRow, True)

        ' This path only edits the in-memory row. The change reaches the database when
        ' UpdateDataSet is called.
        retValue = True
      End If
    Catch e As Exception
      MsgBox("Adding the business failed: " & e.Message)
    End Try

    ' Stays False when the user answers No or when an error is raised before a branch sets it.
    Return retValue

  End Function

  ''' <summary>
  ''' Copies the payroll company row into drCompany. In update mode it edits the existing ClientData
  ''' row found by CoTaxRef. Otherwise it builds a new row, adds it, saves it at once and records
  ''' its database id in iBusinessId.
  ''' </summary>
  Private Sub InsertBusinessData(ByVal drBusiness As DataRow, Optional ByVal bUpdate As Boolean = False)
    Dim strAddress As String

    'Add a new row to the currently set up data set
    Try
      If bUpdate Then
        ' GetDataRow compares loosely and keeps the last matching row, so when two businesses
        ' share a reference, the later one in the table is edited.
        Me.drCompany = Me.GetDataRow(drBusiness.Item("CoTaxRef"), "PAYEReference", Me.dsClients.ClientData)
      Else
        ' The new row stays detached until Rows.Add below, and its ClientId comes from the
        ' column's auto-increment.
        Me.drCompany = Me.dsClients.ClientData.NewClientDataRow
      End If

      ' Only the update path can leave drCompany Nothing. Later department and employee calls then
      ' fail on drCompany and show their own message boxes.
      If Me.drCompany Is Nothing Then
        MsgBox("Could not find exisiting business record")
        Exit Sub
      End If
      With Me.drCompany
        ' A null source field leaves the target value as it is, so in update mode old values
        ' survive where the payroll side is empty.
        If Not drBusiness.Item("CoName") Is DBNull.Value Then
          .Item("BusName") = drBusiness.Item("CoName")
        End If

        'Build up address
        strAddress = ""
        ' Addr1 ends with a line break and each later part starts with one. For example, Addr1 "1
        ' High St" and Addr2 "Town" give "1 High St", two line breaks, then "Town".
        If Not drBusiness.Item("CoAddr1") Is DBNull.Value Then
          strAddress = drBusiness.Item("CoAddr1") & Chr(13) & Chr(10)
        End If
        If Not drBusiness.Item("CoAddr2") Is DBNull.Value Then
          strAddress = strAddress & Chr(13) & Chr(10) & drBusiness.Item("CoAddr2")
        End If
        If Not drBusiness.Item("CoAddr3") Is DBNull.Value Then
          strAddress = strAddress & Chr(13) & Chr(10) & drBusiness.Item("CoAddr3")
        End If
        ' Address is always written, as an empty string when all three parts are null, so in
        ' update mode it is cleared rather than kept.
        .Item("Address") = strAddress

        If Not drBusiness.Item("CoPCode") Is DBNull.Value Then
          .Item("Postcode") = drBusiness.Item("CoPCode")
        End If
        If Not drBusiness.Item("FBIContactPhone") Is DBNull.Value Then
          .Item("Telephone") = drBusiness.Item("FBIContactPhone")
        End If
        If Not drBusiness.Item("FBIContactFax") Is DBNull.Value Then
          .Item("Fax") = drBusiness.Item("FBIContactFax")
        End If
        If Not drBusiness.Item("FBIContactEMail") Is DBNull.Value Then
          .Item("Email") = drBusiness.Item("FBIContactEMail")
        End If
        If Not drBusiness.Item("FBIContactName") Is DBNull.Value Then
          .Item("Contact") = drBusiness.Item("FBIContactName")
        End If
        If Not drBusiness.Item("Memo") Is DBNull.Value Then
          .Item("Memo") = drBusiness.Item("Memo")
        End If
        ' PAYEReference is the field that IsBusinessPresent and the update lookup search on.
        If Not drBusiness.Item("CoTaxRef") Is DBNull.Value Then
          .Item("PAYEReference") = drBusiness.Item("CoTaxRef")
        End If
        If Not drBusiness.Item("CoTaxDistrict") Is DBNull.Value Then
          .Item("TaxDistrict") = drBusiness.Item("CoTaxDistrict")
        End If
        ' Marks the row as a business so it can be told apart from employee rows in the same
        ' table.
        .Item("ClientType") = CLIENT_TYPE_BUS
      End With

      Try
        ' In update mode the edited row is already in the table, and its change waits for
        ' UpdateDataSet.
        If bUpdate = False Then
          'When not updating, you have a new row and need to add it to the datatable
          Me.dsClients.ClientData.Rows.Add(Me.drCompany)
          ' UpdateDataSet saves every pending change in all three tables, not just this row. The
          ' RowUpdated handler then puts the database id into ClientId.
          UpdateDataSet()
          ' Read after the save so that it holds the database id. If the save failed,
          ' UpdateDataSet has shown its message and this keeps the local auto-increment id.
          Me.iBusinessId = drCompany("ClientId")
        End If
      Catch e As Exception
        ' Errors while adding or saving the row are reported here, and drCompany still points at
        ' the row, so later calls go on using it.
        MsgBox("Adding the new business row failed :" & e.Message)
      End Try
    Catch e As Exception
      MsgBox("Inserting the business failed: " & e.Message)
    End Try

  End Sub

#Region "Add or update an employee"

  ''' <summary>
  ''' For each payroll employee, pairs the EMPDataTable row with its EMP2DataTable row by EmpNo and
  ''' adds a new employee under the current business. drCompany and the departments must already be
  ''' set up.
  ''' </summary>
  Public Sub AddEmployees(ByRef objPMW As objPMWData)
    Try
      Dim drEmployee As DataRow      'from access database
      Dim drEmployee2 As DataRow     'from access database (to be added to CYVOVAN dataset)

      ' An error raised outside SetEmployeeData, for example from Find, ends the loop and the
      ' remaining employees are skipped. Errors inside SetEmployeeData are caught there, and the
      ' loop carries on.
      For Each drEmployee In objPMW.EMPDataTable.Rows
        ' Find uses EMP2DataTable's primary key. If no row matches it returns Nothing, and that
        ' employee gets no memo.
        drEmployee2 = objPMW.EMP2DataTable.Rows.Find(drEmployee.Item("EmpNo"))
        SetEmployeeData(drEmployee, drEmployee2)
      Next
    Catch e As Exception
      MsgBox("Adding the new employee row failed :" & e.Message)
    End Try
  End Sub

  ''' <summary>
  ''' Uses the same pairing as AddEmployees, but each employee is matched to an existing row under
  ''' the current business and edited in place. A new row is created only when no match exists.
  ''' </summary>
  Public Sub UpdateEmployees(ByRef objPMW As objPMWData)
    Dim drEmployee As DataRow
    Dim drEmployee2 As DataRow

    Try
      For Each drEmployee In objPMW.EMPDataTable.Rows
        drEmployee2 = objPMW.EMP2DataTable.Rows.Find(drEmployee.Item("EmpNo"))
        SetEmployeeData(drEmployee, drEmployee2, True)
      Next
    Catch e As Exception
      MsgBox("Adding the new employee row failed :" & e.Message)
    End Try
  End Sub

  ''' <summary>
  ''' Copies one payroll employee into a ClientData row and links it to its department. Null source
  ''' fields leave the target as it is. A new employee is saved at once; other changes wait for
  ''' UpdateDataSet.
  ''' </summary>
  Private Sub SetEmployeeData(ByVal drEmployee As DataRow, ByVal drEmployee2 As DataRow, Optional ByVal bUpdate As Boolean = False)
    ' Starts True so that the row is added and saved. It is cleared only when the update lookup
    ' finds an existing row.
    Dim bIsNewRow As Boolean = True
    Dim drNewEmployee As DataRow
    Dim strData As String
    Dim strBirthDate As String

    'Add a new row to the currently set up data set

    Try
      If bUpdate Then
        ' Matching is on PMWClientId = EmpNo under the current business. If no match is found, a
        ' new row is created even in update mode.
        drNewEmployee = Me.GetDataRow(drEmployee.Item("EmpNo"), "PMWClientId", Me.dsClients.ClientData, drCompany("ClientId"))

        If drNewEmployee Is Nothing Then
          drNewEmployee = Me.dsClients.ClientData.NewClientDataRow
        Else
          bIsNewRow = False
        End If
      Else
        ' Add mode never looks for an existing row, so running AddEmployees twice for the same
        ' business creates duplicate employees.
        drNewEmployee = Me.dsClients.ClientData.NewClientDataRow
      End If

      With drNewEmployee
        ' A null payroll field leaves the target field as it is, which in update mode keeps the
        ' old value.
        If Not drEmployee.Item("Forenames") Is DBNull.Value Then
          .Item("FirstName") = drEmployee.Item("Forenames")
        End If
        If Not drEmployee.Item("Surname") Is DBNull.Value Then
          .Item("Surname") = drEmployee.Item("Surname")
        End If
        If Not drEmployee.Item("Title") Is DBNull.Value Then
          .Item("Title") = drEmployee.Item("Title")
        End If
        'Addresses
        If Not drEmployee.Item("Addr1") Is DBNull.Value Then
          ' There are up to four parts. Addr1 ends with a line break and each later part starts
          ' with one, so Addr1 "2 Mill Rd", a null Addr2 and Addr3 "Leeds" give "2 Mill Rd", two
          ' line breaks, then "Leeds". strData starts as Nothing, which VB concatenation treats as
          ' an empty string.
          strData = drEmployee.Item("Addr1") & Chr(13) & Chr(10)
        End If
        If Not drEmployee.Item("Addr2") Is DBNull.Value Then
          strData = strData & Chr(13) & Chr(10) & drEmployee.Item("Addr2")
        End If
        If Not drEmployee.Item("Addr3") Is DBNull.Value Then
          strData = strData & Chr(13) & Chr(10) & drEmployee.Item("Addr3")
        End If
        If Not drEmployee.Item("Addr4") Is DBNull.Value Then
          strData = strData & Chr(13) & Chr(10) & drEmployee.Item("Addr4")
        End If
        ' Written whether or not any address part was present.
        .Item("Address") = strData

        'Postcodes
        If Not drEmployee.Item("Pcode") Is DBNull.Value Then
          .Item("Postcode") = drEmployee.Item("Pcode")
        End If
        'Phones
        If Not drEmployee.Item("Tel") Is DBNull.Value Then
          .Item("Telephone") = drEmployee.Item("Tel")
        End If
        'Birthdate
        If Not drEmployee.Item("BDate") Is DBNull.Value Then
          ' A payroll date that is not already a date, in six- or eight-character form, is
          ' rearranged into month/day/year text. An unusable value becomes an empty string.
          strBirthDate = ConvertToDate(drEmployee.Item("BDate"))
          .Item("DateOfBirth") = strBirthDate
        End If
        'Male/Female
        If Not drEmployee.Item("Sex") Is DBNull.Value Then
          ' Only the value "M" sets Male, and any other non-null value sets Female. A null Sex
          ' leaves both flags unchanged.
          If drEmployee.Item("Sex") = "M" Then
            .Item("Male") = True
            .Item("Female") = False
          Else
            .Item("Male") = False
            .Item("Female") = True
          End If
        End If
        If Not drEmployee2 Is Nothing AndAlso Not drEmployee2.Item("Memo") Is DBNull.Value Then
          ' The memo comes only from the EMP2 row and gets a trailing line break. Without a
          ' matching EMP2 row, the memo is left as it is.
          .Item("Memo") = drEmployee2.Item("Memo") & Chr(13) & Chr(10)
        End If
        'Director?
        If Not drEmployee.Item("Director") Is DBNull.Value Then
          .Item("Director") = drEmployee.Item("Director")
        End If
        'EmployeeNumber
        If Not drEmployee.Item("EmpNo") Is DBNull.Value Then
          ' PMWClientId holds the payroll employee number, which UpdateEmployees matches on. A row
          ' whose PMWClientId stays unset is never matched in update mode.
          .Item("PMWClientId") = drEmployee.Item("EmpNo")
        End If
        'National Insurance No
        If Not drEmployee.Item("NiNo") Is DBNull.Value Then
          .Item("NINO") = drEmployee.Item("NiNo")
        End If
        'Tax code
        If Not drEmployee.Item("TaxCode") Is DBNull.Value Then
          .Item("TaxCode") = drEmployee.Item("TaxCode")
        End If
        ' Ties the employee to the current business. If drCompany is Nothing this raises an error,
        ' which the outer handler reports, and the row is not added.
        .Item("EmployerId") = drCompany("ClientId")
        .Item("ClientType") = CLIENT_TYPE_EMP
      End With

      Try
        ' A new row is saved at once, so the ClientId passed to UpdateClientDepartment is the
        ' database id rather than the dataset's local auto-increment value.
        If bIsNewRow Then
          'add to table only when it is a new row, otherwise we couldn't update it
          Me.dsClients.ClientData.Rows.Add(drNewEmployee)
          ' Passing just this row sends only this row. Other pending changes in the dataset wait
          ' for UpdateDataSet.
          Me.daClients.Update(New DataRow() {drNewEmployee})
        End If

        'Add to client departments
        UpdateClientDepartment(drNewEmployee.Item("ClientId"), drEmployee.Item("Deptno"), _
                               bUpdate)
      Catch e As Exception
        ' Also catches a failed department link: a null Deptno cannot be converted to the Integer
        ' parameter of UpdateClientDepartment, and the error is reported here.
        MsgBox("Adding the new employee row failed :" & e.Message)
      End Try
    Catch e As Exception
      ' Errors raised before the save, such as drCompany being Nothing, are reported here, and the
      ' employee is not added.
      MsgBox("Inserting the employee failed: " & e.Message)
    End Try

  End Sub

#End Region

#Region "Add department"

  ''' <summary>
  ''' Adds every payroll department as a new Departments row under the current business, except
  ''' those named "Unused" or "Company Totals" (any case).
  ''' </summary>
  Public Sub AddDepartments(ByRef objPMW As objPMWData)
    Dim drDepartment As DataRow

    Try
      ' Each row goes through SetDepartmentData in add mode, so every run creates new Departments
      ' rows, even for departments added before.
      For Each drDepartment In objPMW.DEPDataTable.Rows
        ' Both comparisons run because And does not short-circuit. A null DeptName has no ToUpper,
        ' so the resulting error ends the loop and the remaining departments are skipped.
        If drDepartment.Item("DeptName").ToUpper <> "UNUSED" And _
           drDepartment.Item("DeptName").ToUpper <> "COMPANY TOTALS" Then
          SetDepartmentData(drDepartment)
        End If
      Next
    Catch e As Exception
      MsgBox("Adding the new department row failed :" & e.Message)
    End Try
  End Sub

  ''' <summary>
  ''' Uses the same filter as AddDepartments, but each department is matched by its number to an
  ''' existing row of the current business and edited. A new row is created only when none matches.
  ''' </summary>
  Public Sub UpdateDepartments(ByRef objPMW As objPMWData)
    Dim drDepartment As DataRow

    Try
      For Each drDepartment In objPMW.DEPDataTable.Rows
        If drDepartment.Item("DeptName").ToUpper <> "UNUSED" And _
           drDepartment.Item("DeptName").ToUpper <> "COMPANY TOTALS" Then
          SetDepartmentData(drDepartment, True)
        End If
      Next
    Catch e As Exception
      MsgBox("Adding the new department row failed :" & e.Message)
    End Try
  End Sub

  ''' <summary>
  ''' Copies one payroll department into a Departments row tied to drCompany. A new department is
  ''' saved at once; other changes wait for UpdateDataSet.
  ''' </summary>
  Private Sub SetDepartmentData(ByVal drDepartment As DataRow, Optional ByVal bUpdate As Boolean = False)
    ' Stays True until the update lookup finds an existing department.
    Dim bIsNewRow As Boolean = True
    Dim drNewDepartment As DataRow

    'Add a new row to the currently set up data set

    Try
      If bUpdate Then
        ' Matching is on PMWId = DeptNo under the current business. If no match is found, a new row
        ' is created even in update mode.
        drNewDepartment = Me.GetDataRow(drDepartment.Item("DeptNo"), "PMWId", Me.dsClients.Departments, drCompany.Item("ClientId"))

        If drNewDepartment Is Nothing Then
          drNewDepartment = Me.dsClients.Departments.NewDepartmentsRow
        Else
          bIsNewRow = False
        End If
      Else
        ' Add mode always starts a new row. Its DepartmentId comes from the column's
        ' auto-increment until the database id replaces it.
        drNewDepartment = Me.dsClients.Departments.NewDepartmentsRow
      End If

      With drNewDepartment
        ' A null name or number leaves the existing value, so in update mode the old name is kept.
        If Not drDepartment.Item("DeptName") Is DBNull.Value Then
          .Item("DepartmentName") = drDepartment.Item("DeptName")
        End If
        If Not drDepartment.Item("DeptNo") Is DBNull.Value Then
          ' PMWId keeps the payroll department number, which UpdateClientDepartment and
          ' UpdateDepartments match on.
          .Item("PMWId") = drDepartment.Item("DeptNo")
        End If
        ' Ties the department to the current business. UpdateClientDepartment finds it only under
        ' this EmployerId.
        .Item("EmployerId") = drCompany.Item("ClientId")
      End With

      Try
        ' An existing row edited in update mode is not saved here. Its change waits for
        ' UpdateDataSet.
        If bIsNewRow Then
          'add to table only when it is a new row, otherwise we couldn't update it
          Me.dsClients.Departments.Rows.Add(drNewDepartment)
          ' Saved at once, so employees are linked to its database DepartmentId.
          Me.daDepartment.Update(New DataRow() {drNewDepartment})
        End If
      Catch e As Exception
        ' If the save fails, the added row stays in the dataset as an unsaved insert, and the next
        ' UpdateDataSet sends it again.
        MsgBox("Adding the new department row failed :" & e.Message)
      End Try
    Catch e As Exception
      MsgBox("Inserting the department failed: " & e.Message)
    End Try

  End Sub

#End Region

#Region "Add or update client department"

  ''' <summary>
  ''' Links an employee to one department of the current business by turning the payroll department
  ''' number into the dataset's DepartmentId. The new or changed link row is left in
  ''' ClientDepartments and saved by UpdateDataSet. Both numbers are ByRef Integers, so row values
  ''' passed by callers are converted to Integer first.
  ''' </summary>
  Private Sub UpdateClientDepartment(ByRef iClientId As Integer, ByRef iDeptNum As Integer, _
                                     Optional ByVal bUpdate As Boolean = False)
    Dim bIsNewRow As Boolean = True
    Dim drNewClientDept As DataRow
    Dim drDepartment As DataRow
    ' Zero means no department was found. A link is made only when the scan sets a non-zero id.
    Dim iDeptNo As Integer = 0

    Try
      'First, get the Department Id corresponding to the supplied office number
      For Each drDepartment In Me.dsClients.Departments.Rows
        ' For example, for business ClientId 12 and payroll department 3, the row with EmployerId
        ' 12 and PMWId 3 supplies its DepartmentId, say 40. Column lookup by name falls back to a
        ' case-insensitive match, so "Employerid" finds EmployerId.
        If drDepartment.Item("Employerid") = drCompany("ClientId") _
         And drDepartment.Item("PMWId") = iDeptNum Then
          ' New departments are saved as they are added, so this is normally the database id
          ' rather than a local one.
          iDeptNo = drDepartment.Item("DepartmentId")
          Exit For
        End If
      Next

      'Insert a new (client, department) entry
      If iDeptNo <> Nothing Then
        If bUpdate Then
          ' In update mode the link is looked up by ClientId alone. If the employee already has a
          ' link, its department is replaced; otherwise a new link is created.
          drNewClientDept = Me.GetDataRow(iClientId, "ClientId", Me.dsClients.ClientDepartments)

          If drNewClientDept Is Nothing Then
            drNewClientDept = Me.dsClients.ClientDepartments.NewClientDepartmentsRow
          Else
            bIsNewRow = False
          End If
        Else
          drNewClientDept = Me.dsClients.ClientDepartments.NewClientDepartmentsRow
        End If

        ' For an existing link, ClientId is rewritten with the same value and only DepartmentId
        ' may change. The update command finds the stored row through the original values.
        drNewClientDept.Item("ClientId") = iClientId
        drNewClientDept.Item("DepartmentId") = iDeptNo
        ' New links are only added to the dataset here and are not written until UpdateDataSet. In
        ' add mode a new link is created on every call, so repeating AddEmployees adds further
        ' links.
        If bIsNewRow Then
          Me.dsClients.ClientDepartments.Rows.Add(drNewClientDept)
        End If
      End If

    Catch e As Exception
      MsgBox("Adding new client department failed: " & e.Message)
    End Try
  End Sub

#End Region

#Region "Update the dataset with possible changes"

  ''' <summary>
  ''' Sends all pending inserts, updates and deletes of the three tables. The parent tables are
  ''' written before the link table, so the clients and departments a link refers to exist in the
  ''' database first.
  ''' </summary>
  Public Sub UpdateDataSet()
    Try
      ' An error in one table, such as a concurrency failure from the original-value checks, stops
      ' the tables after it. Rows sent before the error stay saved, and the message box reports
      ' the failure.
      Me.daClients.Update(dsClients.ClientData)
      Me.daDepartment.Update(dsClients.Departments)
      Me.daClientDept.Update(dsClients.ClientDepartments)
    Catch e As Exception
      MsgBox("Updating the DataTable failed :" & e.Message)
    End Try
  End Sub

  ''' <summary>
  ''' Sends a set of changed rows through the client adapter, opening the connection first if
  ''' needed. Unlike the other methods, it passes errors up to the caller instead of showing them.
  ''' </summary>
  Private Sub UpdateDataSource(ByVal ChangedRows As DataSet)
    Try
      If Not ChangedRows Is Nothing Then
        If cnClients.State <> ConnectionState.Open Then cnClients.Open()

        Me.daClients.Update(ChangedRows)
      End If
    Catch e As Exception
      Throw e
    End Try
  End Sub

#End Region

#Region "Searching for data in the DataTable"

  ''' <summary>
  ''' Returns the row whose strField value equals strData, comparing loosely because Option Strict
  ''' is off, and whose EmployerId is oEmployerId where one is given. It returns Nothing when no
  ''' row matches.
  ''' </summary>
  Private Function GetDataRow(ByRef strData As String, ByRef strField As String, _
                              ByRef dtDataTable As DataTable, Optional ByVal oEmployerId As Object = Nothing) As DataRow
    ' Never assigned when no row matches, so the function then returns Nothing.
    Dim drRow As DataRow
    Dim i As Integer
    Dim bFound As Boolean = False

    Try
      ' The bound is (Count - 1) And (Not bFound), worked out once before the first pass. With
      ' bFound False, Not bFound is True, which is -1 as an Integer, so the bound is just Count -
      ' 1 and setting bFound does not end the loop: every row is visited and the last match is
      ' returned. For an empty table the bound is -1 and the loop does not run.
      For i = 0 To dtDataTable.Rows.Count - 1 And Not bFound
        ' Null cells are skipped, so the loose comparison below is not applied to DBNull.
        If Not dtDataTable.Rows(i).Item(strField) Is DBNull.Value Then
          ' With Option Strict off, the cell is compared with the text by value: an Integer
          ' PMWClientId of 7 matches the text "7" that a caller's 7 was turned into. The employer
          ' test runs only after a value match, and Equals needs the stored EmployerId and
          ' oEmployerId to be of the same type.
          If dtDataTable.Rows(i).Item(strField) = strData AndAlso _
             (oEmployerId Is Nothing OrElse dtDataTable.Rows(i).Item("EmployerId").Equals(oEmployerId)) Then
            bFound = True
            drRow = dtDataTable.Rows(i)
          End If
        End If
      Next
    Catch e As Exception
      ' On an error, such as a missing column or a table that is Nothing, the message names the
      ' search. The function then returns whatever row was found before the error, or Nothing.
      MsgBox("Getting the row for data: " & strData & " in field: " & strField & " failed: " & e.Message)
    End Try

    Return drRow
  End Function

#End Region

  ''' <summary>
  ''' Builds the explicit insert, update and delete commands for the three adapters. OleDb binds ?
  ''' placeholders by position, not by parameter name, so the Parameters.Add calls must follow the
  ''' exact order in which the ? marks appear in the SQL.
  ''' </summary>
  Private Sub AddUpdateCommand()

    '
    ' Insert command definition for the client data table
    '
    Me.cmClientInsert = New System.Data.OleDb.OleDbCommand
    ' ClientId is left out because the database assigns it. The statement has 27 columns and 27
    ' placeholders, matched by the 27 parameters below.
    Me.cmClientInsert.CommandText = "INSERT INTO ClientData(Address, BusCustomer, BusName, " & _
                                    "BusSupplier, ClientType, Contact, DateOfBirth, " & _
                                    "Email, EmployerId, Fax, Female, FirstName, " & _
                                    "Inital, Male, [Memo], Postcode, Surname, Telephone, " & _
                                    "Title, Director, PAYEReference, WorkNumber, NINO, PMWClientId, " & _
                                    "TaxCode, TaxDistrict, TaxReference) " & _
                                    "VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, " & _
                                    "?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?)"
    ' Bound to the connection held in cnClients when the constructor runs.
    Me.cmClientInsert.Connection = Me.cnClients
    ' These short constructors take the value from the row's current version of the named source
    ' column when the update runs.
    Me.cmClientInsert.Parameters.Add(New System.Data.OleDb.OleDbParameter("Address", System.Data.OleDb.OleDbType.VarWChar, 50, "Address"))
    Me.cmClientInsert.Parameters.Add(New System.Data.OleDb.OleDbParameter("BusCustomer", System.Data.OleDb.OleDbType.VarWChar, 50, "BusCustomer"))
    Me.cmClientInsert.Parameters.Add(New System.Data.OleDb.OleDbParameter("BusName", System.Data.OleDb.OleDbType.VarWChar, 50, "BusName"))
    Me.cmClientInsert.Parameters.Add(New System.Data.OleDb.OleDbParameter("BusSupplier", System.Data.OleDb.OleDbType.VarWChar, 50, "BusSupplier"))
    Me.cmClientInsert.Parameters.Add(New System.Data.OleDb.OleDbParameter("ClientType", System.Data.OleDb.OleDbType.VarWChar, 50, "ClientType"))
    Me.cmClientInsert.Parameters.Add(New System.Data.OleDb.OleDbParameter("Contact", System.Data.OleDb.OleDbType.VarWChar, 50, "Contact"))
    Me.cmClientInsert.Parameters.Add(New System.Data.OleDb.OleDbParameter("DateOfBirth", System.Data.OleDb.OleDbType.VarWChar, 50, "DateOfBirth"))
    Me.cmClientInsert.Parameters.Add(New System.Data.OleDb.OleDbParameter("Email", System.Data.OleDb.OleDbType.VarWChar, 50, "Email"))
    ' The long form states the same things explicitly: input direction, IsNullable False, the
    ' source column and the Current row version.
    Me.cmClientInsert.Parameters.Add(New System.Data.OleDb.OleDbParameter("EmployerId", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "EmployerId", System.Data.DataRowVersion.Current, Nothing))
    Me.cmClientInsert.Parameters.Add(New System.Data.OleDb.OleDbParameter("Fax", System.Data.OleDb.OleDbType.VarWChar, 50, "Fax"))
    Me.cmClientInsert.Parameters.Add(New System.Data.OleDb.OleDbParameter("Female", System.Data.OleDb.OleDbType.VarWChar, 50, "Female"))
    Me.cmClientInsert.Parameters.Add(New System.Data.OleDb.OleDbParameter("FirstName", System.Data.OleDb.OleDbType.VarWChar, 50, "FirstName"))
    Me.cmClientInsert.Parameters.Add(New System.Data.OleDb.OleDbParameter("Inital", System.Data.OleDb.OleDbType.VarWChar, 50, "Inital"))
    Me.cmClientInsert.Parameters.Add(New System.Data.OleDb.OleDbParameter("Male", System.Data.OleDb.OleDbType.VarWChar, 50, "Male"))
    ' Size 0 leaves the length to be taken from the value, unlike the fixed 50 of the other text
    ' parameters.
    Me.cmClientInsert.Parameters.Add(New System.Data.OleDb.OleDbParameter("Memo", System.Data.OleDb.OleDbType.VarWChar, 0, "Memo"))
    Me.cmClientInsert.Parameters.Add(New System.Data.OleDb.OleDbParameter("Postcode", System.Data.OleDb.OleDbType.VarWChar, 50, "Postcode"))
    Me.cmClientInsert.Parameters.Add(New System.Data.OleDb.OleDbParameter("Surname", System.Data.OleDb.OleDbType.VarWChar, 50, "Surname"))
    Me.cmClientInsert.Parameters.Add(New System.Data.OleDb.OleDbParameter("Telephone", System.Data.OleDb.OleDbType.VarWChar, 50, "Telephone"))
    Me.cmClientInsert.Parameters.Add(New System.Data.OleDb.OleDbParameter("Title", System.Data.OleDb.OleDbType.VarWChar, 50, "Title"))
    ' Director is the only Boolean parameter. The Male and Female flags are sent as text
    ' parameters.
    Me.cmClientInsert.Parameters.Add(New System.Data.OleDb.OleDbParameter("Director", System.Data.OleDb.OleDbType.[Boolean], 2, "Director"))
    ' PAYEReference is declared with size 20; the other text parameters use 50.
    Me.cmClientInsert.Parameters.Add(New System.Data.OleDb.OleDbParameter("PAYEReference", System.Data.OleDb.OleDbType.VarWChar, 20, System.Data.ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "PAYEReference", System.Data.DataRowVersion.Current, Nothing))
    Me.cmClientInsert.Parameters.Add(New System.Data.OleDb.OleDbParameter("WorkNumber", System.Data.OleDb.OleDbType.VarWChar, 50, "WorkNumber"))
    Me.cmClientInsert.Parameters.Add(New System.Data.OleDb.OleDbParameter("NINO", System.Data.OleDb.OleDbType.VarWChar, 50, "NINO"))
    Me.cmClientInsert.Parameters.Add(New System.Data.OleDb.OleDbParameter("PMWClientId", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "PMWClientId", System.Data.DataRowVersion.Current, Nothing))
    Me.cmClientInsert.Parameters.Add(New System.Data.OleDb.OleDbParameter("TaxCode", System.Data.OleDb.OleDbType.VarWChar, 50, "TaxCode"))
    Me.cmClientInsert.Parameters.Add(New System.Data.OleDb.OleDbParameter("TaxDistrict", System.Data.OleDb.OleDbType.VarWChar, 50, "TaxDistrict"))
    Me.cmClientInsert.Parameters.Add(New System.Data.OleDb.OleDbParameter("TaxReference", System.Data.OleDb.OleDbType.VarWChar, 50, "TaxReference"))

    '
    ' Delete command definition for the client data table
    '
    Me.cmClientDelete = New System.Data.OleDb.OleDbCommand
    ' A row is deleted only if the stored row still has the values last loaded or saved: its
    ' ClientId plus each listed column. If the row has been changed elsewhere, no row matches and
    ' the adapter raises a concurrency error, which UpdateDataSet reports. EmployerId,
    ' PAYEReference, WorkNumber and PMWClientId are not checked.
    Me.cmClientDelete.CommandText = "DELETE FROM ClientData WHERE (ClientId = ?) AND (Address = ? OR " & _
                                    "? IS NULL AND Address IS NULL) AND (BusCustomer = ? OR ? " & _
                                    "IS NULL AND BusCustomer IS NULL) AND (BusName = ? OR " & _
                                    "? IS NULL AND BusName IS NULL) AND (BusSupplier = ? OR " & _
                                    "? IS NULL AND BusSupplier IS NULL) AND (ClientType = ? OR " & _
                                    "? IS NULL AND ClientType IS NULL) AND (Contact = ? OR ? " & _
                                    "IS NULL AND Contact IS NULL) AND (DateOfBirth = ? OR ? " & _
                                    "IS NULL AND DateOfBirth IS NULL) AND (Director = ?) AND " & _
                                    "(Email = ? OR ? IS NULL AND Email IS NULL) AND (Fax = ? " & _
                                    "OR ? IS NULL AND Fax IS NULL) AND (Female = ? OR ? IS NULL " & _
                                    "AND Female IS NULL) AND (FirstName = ? OR ? IS NULL AND " & _
                                    "FirstName IS NULL) AND (Inital = ? OR ? IS NULL AND " & _
                                    "Inital IS NULL) AND (Male = ? OR ? IS NULL AND Male IS " & _
                                    "NULL) AND ([Memo] = ? OR ? IS NULL AND [Memo] IS NULL) AND (NINO = ?" & _
                                    " OR ? IS NULL AND NINO IS NULL) AND (Postcode = ? OR ? " & _
                                    "IS NULL AND Postcode IS NULL) AND (Surname = ? OR ? IS " & _
                                    "NULL AND Surname IS NULL) AND (TaxCode = ? OR ? IS NULL " & _
                                    "AND TaxCode IS NULL) AND (TaxDistrict = ? OR ? IS NULL " & _
                                    "AND TaxDistrict IS NULL) AND (TaxReference = ? OR ? IS " & _
                                    "NULL AND TaxReference IS NULL) AND (Telephone = ? OR ? " & _
                                    "IS NULL AND Telephone IS NULL) AND (Title = ? OR ? IS " & _
                                    "NULL AND Title IS NULL)"
    Me.cmClientDelete.Connection = Me.cnClients
    ' These parameters read the row's Original version, the values as last loaded or saved, not
    ' the edited ones.
    Me.cmClientDelete.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_ClientId", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "ClientId", System.Data.DataRowVersion.Original, Nothing))
    Me.cmClientDelete.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Address", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Address", System.Data.DataRowVersion.Original, Nothing))
    ' Each nullable column needs two parameters carrying the same original value, one for "col =
    ' ?" and one for "? IS NULL". For an original null Address, the first test fails, and the
    ' second, together with Address IS NULL, matches.
    Me.cmClientDelete.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Address1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Address", System.Data.DataRowVersion.Original, Nothing))
    Me.cmClientDelete.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_BusCustomer", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BusCustomer", System.Data.DataRowVersion.Original, Nothing))
    Me.cmClientDelete.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_BusCustomer1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BusCustomer", System.Data.DataRowVersion.Original, Nothing))
    Me.cmClientDelete.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_BusName", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BusName", System.Data.DataRowVersion.Original, Nothing))
    Me.cmClientDelete.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_BusName1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BusName", System.Data.DataRowVersion.Original, Nothing))
    Me.cmClientDelete.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_BusSupplier", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BusSupplier", System.Data.DataRowVersion.Original, Nothing))
    Me.cmClientDelete.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_BusSupplier1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BusSupplier", System.Data.DataRowVersion.Original, Nothing))
    Me.cmClientDelete.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_ClientType", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ClientType", System.Data.DataRowVersion.Original, Nothing))
    Me.cmClientDelete.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_ClientType1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ClientType", System.Data.DataRowVersion.Original, Nothing))
    Me.cmClientDelete.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Contact", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Contact", System.Data.DataRowVersion.Original, Nothing))
    Me.cmClientDelete.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Contact1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Contact", System.Data.DataRowVersion.Original, Nothing))
    Me.cmClientDelete.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_DateOfBirth", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateOfBirth", System.Data.DataRowVersion.Original, Nothing))
    Me.cmClientDelete.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_DateOfBirth1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateOfBirth", System.Data.DataRowVersion.Original, Nothing))
    ' Director has a single parameter and no null branch, so a row matches only when its stored
    ' Director equals the original value.
    Me.cmClientDelete.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Director", System.Data.OleDb.OleDbType.[Boolean], 2, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Director", System.Data.DataRowVersion.Original, Nothing))
    Me.cmClientDelete.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Email", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Email", System.Data.DataRowVersion.Original, Nothing))
    Me.cmClientDelete.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Email1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Email", System.Data.DataRowVersion.Original, Nothing))
    Me.cmClientDelete.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Fax", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Fax", System.Data.DataRowVersion.Original, Nothing))
    Me.cmClientDelete.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Fax1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Fax", System.Data.DataRowVersion.Original, Nothing))
    Me.cmClientDelete.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Female", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Female", System.Data.DataRowVersion.Original, Nothing))
    Me.cmClientDelete.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Female1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Female", System.Data.DataRowVersion.Original, Nothing))
    Me.cmClientDelete.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_FirstName", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "FirstName", System.Data.DataRowVersion.Original, Nothing))
    Me.cmClientDelete.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_FirstName1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "FirstName", System.Data.DataRowVersion.Original, Nothing))
    Me.cmClientDelete.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Inital", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Inital", System.Data.DataRowVersion.Original, Nothing))
    Me.cmClientDelete.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Inital1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Inital", System.Data.DataRowVersion.Original, Nothing))
    Me.cmClientDelete.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Male", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Male", System.Data.DataRowVersion.Original, Nothing))
    Me.cmClientDelete.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Male1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Male", System.Data.DataRowVersion.Original, Nothing))
    Me.cmClientDelete.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Memo", System.Data.OleDb.OleDbType.VarWChar, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Memo", System.Data.DataRowVersion.Original, Nothing))
    Me.cmClientDelete.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Memo1", System.Data.OleDb.OleDbType.VarWChar, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Memo", System.Data.DataRowVersion.Original, Nothing))
    Me.cmClientDelete.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_NINO", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "NINO", System.Data.DataRowVersion.Original, Nothing))
    Me.cmClientDelete.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_NINO1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "NINO", System.Data.DataRowVersion.Original, Nothing))
    Me.cmClientDelete.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Postcode", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Postcode", System.Data.DataRowVersion.Original, Nothing))
    Me.cmClientDelete.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Postcode1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Postcode", System.Data.DataRowVersion.Original, Nothing))
    Me.cmClientDelete.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Surname", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Surname", System.Data.DataRowVersion.Original, Nothing))
    Me.cmClientDelete.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Surname1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Surname", System.Data.DataRowVersion.Original, Nothing))
    Me.cmClientDelete.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_TaxCode", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TaxCode", System.Data.DataRowVersion.Original, Nothing))
    Me.cmClientDelete.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_TaxCode1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TaxCode", System.Data.DataRowVersion.Original, Nothing))
    Me.cmClientDelete.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_TaxDistrict", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TaxDistrict", System.Data.DataRowVersion.Original, Nothing))
    Me.cmClientDelete.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_TaxDistrict1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TaxDistrict", System.Data.DataRowVersion.Original, Nothing))
    Me.cmClientDelete.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_TaxReference", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TaxReference", System.Data.DataRowVersion.Original, Nothing))
    Me.cmClientDelete.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_TaxReference1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TaxReference", System.Data.DataRowVersion.Original, Nothing))
    Me.cmClientDelete.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Telephone", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Telephone", System.Data.DataRowVersion.Original, Nothing))
    Me.cmClientDelete.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Telephone1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Telephone", System.Data.DataRowVersion.Original, Nothing))
    Me.cmClientDelete.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Title", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Title", System.Data.DataRowVersion.Original, Nothing))
    Me.cmClientDelete.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Title1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Title", System.Data.DataRowVersion.Original, Nothing))

    '
    ' Update command definition for the client data table
    '
    Me.cmClientUpdate = New System.Data.OleDb.OleDbCommand
    ' Sets all 27 data columns from the current values, then checks ClientId and the same original
    ' values as the delete command. A row changed elsewhere since loading is therefore not
    ' overwritten, and the adapter raises a concurrency error instead.
    Me.cmClientUpdate.CommandText = "UPDATE ClientData SET Address = ?, BusCustomer = ?, BusName = ?, BusSupplier = ?, " & _
                                    "ClientType = ?, Contact = ?, DateOfBirth = ?, Email = ?, EmployerId = ?, Fax = " & _
                                    "?, Female = ?, FirstName = ?, Inital = ?, Male = ?, [Memo] = ?, Postcode = ?, Surname = " & _
                                    "?, Telephone = ?, Title = ?, Director = ?, PAYEReference = ?, WorkNumber = ?, NINO = " & _
                                    "?, PMWClientId = ?, TaxCode = ?, TaxDistrict = ?, TaxReference = ? WHERE (ClientId = ?) " & _
                                    "AND (Address = ? OR ? IS NULL AND Address IS NULL) AND (BusCustomer = ? OR ? IS NULL " & _
                                    "AND BusCustomer IS NULL) AND (BusName = ? OR ? IS NULL AND BusName IS NULL) AND " & _
                                    "(BusSupplier = ? OR ? IS NULL AND BusSupplier IS NULL) AND (ClientType = ? OR ? IS NULL " & _
                                    "AND ClientType IS NULL) AND (Contact = ? OR ? IS NULL AND Contact IS NULL) AND " & _
                                    "(DateOfBirth = ? OR ? IS NULL AND DateOfBirth IS NULL) AND (Director = ?) AND " & _
                                    "(Email = ? OR ? IS NULL AND Email IS NULL) AND (Fax = ? OR ? IS NULL AND Fax IS NULL) " & _
                                    "AND (Female = ? OR ? IS NULL AND Female IS NULL) AND (FirstName = ? OR ? IS NULL AND " & _
                                    "FirstName IS NULL) AND (Inital = ? OR ? IS NULL AND Inital IS NULL) AND (Male = ? OR ? " & _
                                    "IS NULL AND Male IS NULL) AND ([Memo] = ? OR ? IS NULL AND [Memo] IS NULL) AND (NINO = " & _
                                    "? OR ? IS NULL AND NINO IS NULL) AND (Postcode = ? OR ? IS NULL AND Postcode IS NULL) " & _
                                    "AND (Surname = ? OR ? IS NULL AND Surname IS NULL) AND (TaxCode = ? OR ? IS NULL AND " & _
                                    "TaxCode IS NULL) AND (TaxDistrict = ? OR ? IS NULL AND TaxDistrict IS NULL) AND " & _
                                    "(TaxReference = ? OR ? IS NULL AND TaxReference IS NULL) AND (Telephone = ? OR ? IS " & _
                                    "NULL AND Telephone IS NULL) AND (Title = ? OR ? IS NULL AND Title IS NULL)"
    Me.cmClientUpdate.Connection = Me.cnClients
    ' The first 27 parameters feed the SET list in its order. The 46 Original parameters that
    ' start at Original_ClientId feed the WHERE clause.
    Me.cmClientUpdate.Parameters.Add(New System.Data.OleDb.OleDbParameter("Address", System.Data.OleDb.OleDbType.VarWChar, 50, "Address"))
    Me.cmClientUpdate.Parameters.Add(New System.Data.OleDb.OleDbParameter("BusCustomer", System.Data.OleDb.OleDbType.VarWChar, 50, "BusCustomer"))
    Me.cmClientUpdate.Parameters.Add(New System.Data.OleDb.OleDbParameter("BusName", System.Data.OleDb.OleDbType.VarWChar, 50, "BusName"))
    Me.cmClientUpdate.Parameters.Add(New System.Data.OleDb.OleDbParameter("BusSupplier", System.Data.OleDb.OleDbType.VarWChar, 50, "BusSupplier"))
    Me.cmClientUpdate.Parameters.Add(New System.Data.OleDb.OleDbParameter("ClientType", System.Data.OleDb.OleDbType.VarWChar, 50, "ClientType"))
    Me.cmClientUpdate.Parameters.Add(New System.Data.OleDb.OleDbParameter("Contact", System.Data.OleDb.OleDbType.VarWChar, 50, "Contact"))
    Me.cmClientUpdate.Parameters.Add(New System.Data.OleDb.OleDbParameter("DateOfBirth", System.Data.OleDb.OleDbType.VarWChar, 50, "DateOfBirth"))
    Me.cmClientUpdate.Parameters.Add(New System.Data.OleDb.OleDbParameter("Email", System.Data.OleDb.OleDbType.VarWChar, 50, "Email"))
    Me.cmClientUpdate.Parameters.Add(New System.Data.OleDb.OleDbParameter("EmployerId", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "EmployerId", System.Data.DataRowVersion.Current, Nothing))
    Me.cmClientUpdate.Parameters.Add(New System.Data.OleDb.OleDbParameter("Fax", System.Data.OleDb.OleDbType.VarWChar, 50, "Fax"))
    Me.cmClientUpdate.Parameters.Add(New System.Data.OleDb.OleDbParameter("Female", System.Data.OleDb.OleDbType.VarWChar, 50, "Female"))
    Me.cmClientUpdate.Parameters.Add(New System.Data.OleDb.OleDbParameter("FirstName", System.Data.OleDb.OleDbType.VarWChar, 50, "FirstName"))
    Me.cmClientUpdate.Parameters.Add(New System.Data.OleDb.OleDbParameter("Inital", System.Data.OleDb.OleDbType.VarWChar, 50, "Inital"))
    Me.cmClientUpdate.Parameters.Add(New System.Data.OleDb.OleDbParameter("Male", System.Data.OleDb.OleDbType.VarWChar, 50, "Male"))
    Me.cmClientUpdate.Parameters.Add(New System.Data.OleDb.OleDbParameter("Memo", System.Data.OleDb.OleDbType.VarWChar, 0, "Memo"))
    Me.cmClientUpdate.Parameters.Add(New System.Data.OleDb.OleDbParameter("Postcode", System.Data.OleDb.OleDbType.VarWChar, 50, "Postcode"))
    Me.cmClientUpdate.Parameters.Add(New System.Data.OleDb.OleDbParameter("Surname", System.Data.OleDb.OleDbType.VarWChar, 50, "Surname"))
    Me.cmClientUpdate.Parameters.Add(New System.Data.OleDb.OleDbParameter("Telephone", System.Data.OleDb.OleDbType.VarWChar, 50, "Telephone"))
    Me.cmClientUpdate.Parameters.Add(New System.Data.OleDb.OleDbParameter("Title", System.Data.OleDb.OleDbType.VarWChar, 50, "Title"))
    Me.cmClientUpdate.Parameters.Add(New System.Data.OleDb.OleDbParameter("Director", System.Data.OleDb.OleDbType.[Boolean], 2, "Director"))
    Me.cmClientUpdate.Parameters.Add(New System.Data.OleDb.OleDbParameter("PAYEReference", System.Data.OleDb.OleDbType.VarWChar, 20, System.Data.ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "PAYEReference", System.Data.DataRowVersion.Current, Nothing))
    Me.cmClientUpdate.Parameters.Add(New System.Data.OleDb.OleDbParameter("WorkNumber", System.Data.OleDb.OleDbType.VarWChar, 50, "WorkNumber"))
    Me.cmClientUpdate.Parameters.Add(New System.Data.OleDb.OleDbParameter("NINO", System.Data.OleDb.OleDbType.VarWChar, 50, "NINO"))
    Me.cmClientUpdate.Parameters.Add(New System.Data.OleDb.OleDbParameter("PMWClientId", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "PMWClientId", System.Data.DataRowVersion.Current, Nothing))
    Me.cmClientUpdate.Parameters.Add(New System.Data.OleDb.OleDbParameter("TaxCode", System.Data.OleDb.OleDbType.VarWChar, 50, "TaxCode"))
    Me.cmClientUpdate.Parameters.Add(New System.Data.OleDb.OleDbParameter("TaxDistrict", System.Data.OleDb.OleDbType.VarWChar, 50, "TaxDistrict"))
    Me.cmClientUpdate.Parameters.Add(New System.Data.OleDb.OleDbParameter("TaxReference", System.Data.OleDb.OleDbType.VarWChar, 50, "TaxReference"))
    ' From here on, the order follows the WHERE clause: ClientId, then the pair for each checked
    ' column, with Director on its own between DateOfBirth and Email.
    Me.cmClientUpdate.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_ClientId", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "ClientId", System.Data.DataRowVersion.Original, Nothing))
    Me.cmClientUpdate.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Address", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Address", System.Data.DataRowVersion.Original, Nothing))
    Me.cmClientUpdate.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Address1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Address", System.Data.DataRowVersion.Original, Nothing))
    Me.cmClientUpdate.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_BusCustomer", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BusCustomer", System.Data.DataRowVersion.Original, Nothing))
    Me.cmClientUpdate.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_BusCustomer1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BusCustomer", System.Data.DataRowVersion.Original, Nothing))
    Me.cmClientUpdate.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_BusName", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BusName", System.Data.DataRowVersion.Original, Nothing))
    Me.cmClientUpdate.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_BusName1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BusName", System.Data.DataRowVersion.Original, Nothing))
    Me.cmClientUpdate.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_BusSupplier", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BusSupplier", System.Data.DataRowVersion.Original, Nothing))
    Me.cmClientUpdate.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_BusSupplier1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BusSupplier", System.Data.DataRowVersion.Original, Nothing))
    Me.cmClientUpdate.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_ClientType", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ClientType", System.Data.DataRowVersion.Original, Nothing))
    Me.cmClientUpdate.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_ClientType1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ClientType", System.Data.DataRowVersion.Original, Nothing))
    Me.cmClientUpdate.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Contact", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Contact", System.Data.DataRowVersion.Original, Nothing))
    Me.cmClientUpdate.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Contact1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Contact", System.Data.DataRowVersion.Original, Nothing))
    Me.cmClientUpdate.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_DateOfBirth", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateOfBirth", System.Data.DataRowVersion.Original, Nothing))
    Me.cmClientUpdate.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_DateOfBirth1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateOfBirth", System.Data.DataRowVersion.Original, Nothing))
    Me.cmClientUpdate.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Director", System.Data.OleDb.OleDbType.[Boolean], 2, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Director", System.Data.DataRowVersion.Original, Nothing))
    Me.cmClientUpdate.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Email", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Email", System.Data.DataRowVersion.Original, Nothing))
    Me.cmClientUpdate.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Email1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Email", System.Data.DataRowVersion.Original, Nothing))
    Me.cmClientUpdate.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Fax", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Fax", System.Data.DataRowVersion.Original, Nothing))
    Me.cmClientUpdate.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Fax1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Fax", System.Data.DataRowVersion.Original, Nothing))
    Me.cmClientUpdate.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Female", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Female", System.Data.DataRowVersion.Original, Nothing))
    Me.cmClientUpdate.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Female1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Female", System.Data.DataRowVersion.Original, Nothing))
    Me.cmClientUpdate.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_FirstName", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "FirstName", System.Data.DataRowVersion.Original, Nothing))
    Me.cmClientUpdate.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_FirstName1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "FirstName", System.Data.DataRowVersion.Original, Nothing))
    Me.cmClientUpdate.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Inital", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Inital", System.Data.DataRowVersion.Original, Nothing))
    Me.cmClientUpdate.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Inital1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Inital", System.Data.DataRowVersion.Original, Nothing))
    Me.cmClientUpdate.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Male", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Male", System.Data.DataRowVersion.Original, Nothing))
    Me.cmClientUpdate.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Male1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Male", System.Data.DataRowVersion.Original, Nothing))
    Me.cmClientUpdate.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Memo", System.Data.OleDb.OleDbType.VarWChar, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Memo", System.Data.DataRowVersion.Original, Nothing))
    Me.cmClientUpdate.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Memo1", System.Data.OleDb.OleDbType.VarWChar, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Memo", System.Data.DataRowVersion.Original, Nothing))
    Me.cmClientUpdate.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_NINO", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "NINO", System.Data.DataRowVersion.Original, Nothing))
    Me.cmClientUpdate.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_NINO1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "NINO", System.Data.DataRowVersion.Original, Nothing))
    Me.cmClientUpdate.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Postcode", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Postcode", System.Data.DataRowVersion.Original, Nothing))
    Me.cmClientUpdate.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Postcode1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Postcode", System.Data.DataRowVersion.Original, Nothing))
    Me.cmClientUpdate.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Surname", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Surname", System.Data.DataRowVersion.Original, Nothing))
    Me.cmClientUpdate.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Surname1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Surname", System.Data.DataRowVersion.Original, Nothing))
    Me.cmClientUpdate.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_TaxCode", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TaxCode", System.Data.DataRowVersion.Original, Nothing))
    Me.cmClientUpdate.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_TaxCode1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TaxCode", System.Data.DataRowVersion.Original, Nothing))
    Me.cmClientUpdate.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_TaxDistrict", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TaxDistrict", System.Data.DataRowVersion.Original, Nothing))
    Me.cmClientUpdate.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_TaxDistrict1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TaxDistrict", System.Data.DataRowVersion.Original, Nothing))
    Me.cmClientUpdate.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_TaxReference", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TaxReference", System.Data.DataRowVersion.Original, Nothing))
    Me.cmClientUpdate.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_TaxReference1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TaxReference", System.Data.DataRowVersion.Original, Nothing))
    Me.cmClientUpdate.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Telephone", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Telephone", System.Data.DataRowVersion.Original, Nothing))
    Me.cmClientUpdate.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Telephone1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Telephone", System.Data.DataRowVersion.Original, Nothing))
    Me.cmClientUpdate.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Title", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Title", System.Data.DataRowVersion.Original, Nothing))
    Me.cmClientUpdate.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Title1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Title", System.Data.DataRowVersion.Original, Nothing))

    'set it to the data adapter for the client data table
    Me.daClients.InsertCommand = Me.cmClientInsert
    ' From now on, daClients.Update uses these three commands for Added, Deleted and Modified
    ' rows.
    Me.daClients.DeleteCommand = Me.cmClientDelete
    Me.daClients.UpdateCommand = Me.cmClientUpdate

    '
    ' Insert command definition for the department table
    '
    Me.cmDepartmentInsert = New System.Data.OleDb.OleDbCommand
    ' DepartmentId is assigned by the database and read back by HandleDepartmentRowUpdated after
    ' the insert.
    Me.cmDepartmentInsert.CommandText = "INSERT INTO Departments(DepartmentName, EmployerId, " & _
                                        "PMWId) VALUES (?, ?, ?)"
    Me.cmDepartmentInsert.Connection = Me.cnClients
    Me.cmDepartmentInsert.Parameters.Add(New System.Data.OleDb.OleDbParameter("DepartmentName", System.Data.OleDb.OleDbType.VarWChar, 50, "DepartmentName"))
    Me.cmDepartmentInsert.Parameters.Add(New System.Data.OleDb.OleDbParameter("EmployerId", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "EmployerId", System.Data.DataRowVersion.Current, Nothing))
    Me.cmDepartmentInsert.Parameters.Add(New System.Data.OleDb.OleDbParameter("PMWId", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "PMWId", System.Data.DataRowVersion.Current, Nothing))

    '
    ' Delete command definition for the department table
    '
    Me.cmDepartmentDelete = New System.Data.OleDb.OleDbCommand
    ' Only DepartmentId and DepartmentName are checked, so a department whose EmployerId or PMWId
    ' has changed elsewhere is still deleted or updated.
    Me.cmDepartmentDelete.CommandText = "DELETE FROM Departments WHERE (DepartmentId = " & _
                                        "?) AND (DepartmentName = ? OR ? IS NULL AND DepartmentName " & _
                                        "IS NULL)"
    Me.cmDepartmentDelete.Connection = Me.cnClients
    Me.cmDepartmentDelete.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_DepartmentId", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "DepartmentId", System.Data.DataRowVersion.Original, Nothing))
    Me.cmDepartmentDelete.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_DepartmentName", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DepartmentName", System.Data.DataRowVersion.Original, Nothing))
    Me.cmDepartmentDelete.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_DepartmentName1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DepartmentName", System.Data.DataRowVersion.Original, Nothing))

    '
    ' Update command definition for the department table
    '
    Me.cmDepartmentUpdate = New System.Data.OleDb.OleDbCommand
    ' Sets the name, employer and payroll number, guarded by the same DepartmentId and name check
    ' as the delete command.
    Me.cmDepartmentUpdate.CommandText = "UPDATE Departments SET DepartmentName = ?, Employ" & _
                                        "erId = ?, PMWId = ? WHERE (DepartmentId = ?) AND (Depa" & _
                                        "rtmentName = ? OR ? IS NULL AND DepartmentName IS NULL" & _
                                        ")"
    Me.cmDepartmentUpdate.Connection = Me.cnClients
    Me.cmDepartmentUpdate.Parameters.Add(New System.Data.OleDb.OleDbParameter("DepartmentName", System.Data.OleDb.OleDbType.VarWChar, 50, "DepartmentName"))
    Me.cmDepartmentUpdate.Parameters.Add(New System.Data.OleDb.OleDbParameter("EmployerId", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "EmployerId", System.Data.DataRowVersion.Current, Nothing))
    Me.cmDepartmentUpdate.Parameters.Add(New System.Data.OleDb.OleDbParameter("PMWId", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "PMWId", System.Data.DataRowVersion.Current, Nothing))
    Me.cmDepartmentUpdate.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_DepartmentId", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "DepartmentId", System.Data.DataRowVersion.Original, Nothing))
    Me.cmDepartmentUpdate.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_DepartmentName", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DepartmentName", System.Data.DataRowVersion.Original, Nothing))
    Me.cmDepartmentUpdate.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_DepartmentName1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DepartmentName", System.Data.DataRowVersion.Original, Nothing))

    'set it to the data adapter for the department table
    Me.daDepartment.InsertCommand = Me.cmDepartmentInsert
    ' Attached to the department adapter, which SetDepartmentData and UpdateDataSet use.
    Me.daDepartment.DeleteCommand = Me.cmDepartmentDelete
    Me.daDepartment.UpdateCommand = Me.cmDepartmentUpdate

    '
    ' Insert command definition for the client department
    '
    Me.cmClientDeptInsert = New System.Data.OleDb.OleDbCommand
    ' Both ids come from the row, so no identity value has to be read back for link rows.
    Me.cmClientDeptInsert.CommandText = "INSERT INTO ClientDepartments(" & _
                                        "ClientId, DepartmentId) VALUES (?, ?)"
    Me.cmClientDeptInsert.Connection = Me.cnClients
    Me.cmClientDeptInsert.Parameters.Add(New System.Data.OleDb.OleDbParameter("ClientId", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "ClientId", System.Data.DataRowVersion.Current, Nothing))
    Me.cmClientDeptInsert.Parameters.Add(New System.Data.OleDb.OleDbParameter("DepartmentId", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "DepartmentId", System.Data.DataRowVersion.Current, Nothing))

    '
    ' Delete command definition for the client department
    '
    Me.cmClientDeptDelete = New System.Data.OleDb.OleDbCommand
    ' A link row is found by its original pair of ids.
    Me.cmClientDeptDelete.CommandText = "DELETE FROM ClientDepartments WHERE (ClientId =" & _
                                        " ?) AND (DepartmentId = ?)"
    Me.cmClientDeptDelete.Connection = Me.cnClients
    Me.cmClientDeptDelete.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_ClientId", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "ClientId", System.Data.DataRowVersion.Original, Nothing))
    Me.cmClientDeptDelete.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_DepartmentId", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "DepartmentId", System.Data.DataRowVersion.Original, Nothing))

    '
    ' Update command definition for the client department
    '
    Me.cmClientDeptUpdate = New System.Data.OleDb.OleDbCommand
    ' Either id may change. The WHERE clause uses the original pair, so UpdateClientDepartment can
    ' move an employee to another department by changing DepartmentId.
    Me.cmClientDeptUpdate.CommandText = "UPDATE ClientDepartments SET ClientId" & _
                                        " = ?, DepartmentId = ? WHERE (ClientId = ?) AND (Depart" & _
                                        "mentId = ?)"
    Me.cmClientDeptUpdate.Connection = Me.cnClients
    Me.cmClientDeptUpdate.Parameters.Add(New System.Data.OleDb.OleDbParameter("ClientId", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "ClientId", System.Data.DataRowVersion.Current, Nothing))
    Me.cmClientDeptUpdate.Parameters.Add(New System.Data.OleDb.OleDbParameter("DepartmentId", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "DepartmentId", System.Data.DataRowVersion.Current, Nothing))
    Me.cmClientDeptUpdate.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_ClientId", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "ClientId", System.Data.DataRowVersion.Original, Nothing))
    Me.cmClientDeptUpdate.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_DepartmentId", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "DepartmentId", System.Data.DataRowVersion.Original, Nothing))

    'set it to the data adapter for the client department table
    Me.daClientDept.InsertCommand = Me.cmClientDeptInsert
    ' Attached to the link adapter, which only UpdateDataSet uses.
    Me.daClientDept.DeleteCommand = Me.cmClientDeptDelete
    Me.daClientDept.UpdateCommand = Me.cmClientDeptUpdate
  End Sub

  ''' <summary>
  ''' Turns a payroll birth date into text. A value that IsDate already accepts is returned as it
  ''' is. Otherwise six- or eight-character text is read as year, day and month and rebuilt as
  ''' month/day/year, and anything IsDate then rejects becomes an empty string.
  ''' </summary>
  Private Function ConvertToDate(ByRef strDate As Object) As String
    Dim sMonth As String
    Dim sDay As String
    Dim sYear As String
    Dim sReturn As String = ""

    ' IsDate follows the current culture, so which inputs pass straight through depends on the
    ' machine's date settings.
    If IsDate(strDate) Then
      sReturn = strDate
    Else
      ' With six characters, "751203" gives year "75", day "12" and month "03", so the result is
      ' "03/12/75".
      If Len(strDate) = 6 Then
        sMonth = strDate.substring(4, 2)
        sDay = strDate.substring(2, 2)
        sYear = strDate.substring(0, 2)
      ElseIf Len(strDate) = 8 Then
        ' With eight characters, "19751203" gives year "1975", day "12" and month "03", so the
        ' result is "03/12/1975".
        sMonth = strDate.substring(6, 2)
        sDay = strDate.substring(4, 2)
        sYear = strDate.substring(0, 4)
      End If
      ' For any other length the parts stay Nothing and the text is just "//", which fails the
      ' check below.
      sReturn = sMonth & "/" & sDay & "/" & sYear

      Try
        ' The rebuilt text is kept only if IsDate accepts it. For example, "753103" becomes
        ' "03/31/75", which is valid under a month-first culture and rejected under a day-first
        ' one, so the same input can give a date on one machine and an empty string on another.
        If Not IsDate(sReturn) Then sReturn = ""
      Catch
        sReturn = ""
      End Try
    End If

    Return sReturn
  End Function


End Class
