' Loads client records from an OLE DB ClientData table into a collection of Business objects, and
' writes changes back to that table. Rows with ClientType "1" become Employee objects, and rows in
' the Departments table become Department objects, each attached to its business by EmployerId.
' Every object gets one shared connection, and the dsBusinesses DataSet is reused across loading
' steps. SaveBusinesses reads the business rows again and inserts, updates or deletes one row for
' each changed business. A single business is deleted in two steps: one DeleteBusiness overload
' stores the target in fields, then hands the other overload to a progress form as a callback.
Option Strict Off
Option Explicit On 
Imports Brarozo.Cyvovan.Common
Imports System.Data.OleDb
Imports System.Collections.Generic
Public Class Businesses
    Inherits CollectionBase

    ''' <summary>
    ''' This one connection is passed to every Business, Employee and Department created here. Each
    ''' method opens it when needed and closes it when done.
    ''' </summary>
    Private cnConn As OleDbConnection
    ''' <summary>
    ''' LoadBusinesses creates this DataSet and LoadDepartments adds its Departments table to the
    ''' same instance, so LoadDepartments needs LoadBusinesses to have run first. SaveBusinesses and
    ''' DeleteBusiness replace it with a new DataSet.
    ''' </summary>
    Private dsBusinesses As DataSet
    ''' <summary>
    ''' The three-argument DeleteBusiness sets this field and cnReceipts before the progress
    ''' callback runs. The callback overload reads both fields, so calling that overload on its own
    ''' would find them still Nothing.
    ''' </summary>
    Private m_Business As Business
    Private cnReceipts As OleDbConnection

#Region " Collection Properties and Methods "

    ''' <summary>
    ''' Appends without checking for duplicates and returns the same object it was given.
    ''' </summary>
    Public Function Add(ByVal Value As Business) As Business
        MyBase.InnerList.Add(Value)
        Return Value
    End Function

    ''' <summary>
    ''' Returns Nothing only when the list is empty. When the list has items, an index out of range
    ''' throws from the inner list.
    ''' </summary>
    Public Function Item(ByVal Index As Integer) As Business
        If Me.InnerList.Count > 0 Then
            Return CType(Me.InnerList(Index), Business)
        Else
            Return Nothing
        End If
    End Function

    Public Function Current() As Business

    End Function

    ''' <summary>
    ''' Does a linear scan and returns the first business with a matching ClientId. The Found flag
    ''' is needed because a For Each variable declared outside the loop keeps the last element when
    ''' the loop ends without Exit For.
    ''' </summary>
    Public Function GetBusiness(ByVal BusinessID As Integer) As Business
        Dim Business As Business
        Dim Found As Boolean = False

        For Each Business In InnerList
            If Business.ClientId = BusinessID Then
                Found = True
                Exit For
            End If
        Next

        If Not Found Then
            Business = Nothing
        End If

        Return Business
    End Function

    ''' <summary>
    ''' Uses the same scan pattern, but compares PAYEReference exactly, without trimming, unlike the
    ''' name lookups below.
    ''' </summary>
    Public Function GetBusinessPAYEReference(ByVal PAYEReference As String) As Business
        Dim Business As Business
        Dim Found As Boolean = False

        For Each Business In Me.InnerList
            If Business.PAYEReference = PAYEReference Then
                Found = True
                Exit For
            End If
        Next

        If Not Found Then
            Business = Nothing
        End If

        Return Business
    End Function

    ''' <summary>
    ''' Both values must match after trimming on both sides, so a stored BusName of "Acme  " matches
    ''' "Acme". The And operator does not short-circuit, so both Trim calls run, and neither
    ''' property may be Nothing on any business scanned.
    ''' </summary>
    Public Function GetBusinessDataFileBusName(ByVal BusName As String, _
                                    ByVal DataFileName As String) As Business
        Dim Business As Business
        Dim Found As Boolean = False

        For Each Business In Me.InnerList
            If Business.PMWDataFile.Trim = DataFileName.Trim And _
                        Business.BusName.Trim = BusName.Trim Then
                Found = True
                Exit For
            End If
        Next

        If Not Found Then
            Business = Nothing
        End If

        Return Business
    End Function

    ''' <summary>
    ''' Trims both the stored name and the argument, and returns the first match or Nothing.
    ''' </summary>
    Public Function GetBusinessBusName(ByVal BusName As String) As Business
        Dim Business As Business
        Dim Found As Boolean

        For Each Business In Me.InnerList
            If Business.BusName.Trim = BusName.Trim Then
                Found = True
                Exit For
            End If
        Next

        If Not Found Then
            Business = Nothing
        End If

        Return Business
    End Function

#End Region

    ''' <summary>
    ''' Prepare the collection to hold the data for the selected businesses
    ''' </summary>
    Sub New(ByVal ConnectionString As String)
        ' The order matters here: businesses must be in the collection before LoadDepartments can
        ' find each department's business by id.
        cnConn = New OleDbConnection(ConnectionString)
        LoadBusinesses()
        LoadDepartments()
    End Sub

    ''' <summary>
    ''' Creates a new business object, give it back to the callee
    ''' and add it to the collection.
    ''' </summary>
    Public Function NewBusiness() As Business
        ' The new business shares the collection's connection and goes straight into InnerList,
        ' just as Add would put it.
        Dim Business As New Business(cnConn)
        Me.InnerList.Add(Business)
        Return Business
    End Function

    ''' <summary>
    ''' Passes the licensing object to each business's own Cleanup, in list order.
    ''' </summary>
    Sub Cleanup(ByVal CLicence As CCentralLicences.CLicencing)
        Dim Business As Business

        For Each Business In Me.InnerList
            Business.Cleanup(CLicence)
        Next

    End Sub

    ''' <summary>
    ''' Load all the businesses in the data file
    ''' </summary>
    Private Sub LoadBusinesses()
        Dim Business As Business
        Dim AdoAdapter As OleDbDataAdapter
        Dim AdoRec As DataRow
        Dim ClientType As String = "0"

        Dim EmployerId As Integer
        Dim Employee As Employee

        Dim CmdText As String

        dsBusinesses = New DataSet

        ' Sorting by ClientType puts the "0" business rows before the "1" employee rows. Each
        ' employee's employer is therefore already in the collection when GetBusiness looks it up.
        CmdText = "SELECT * FROM ClientData " & _
                    "ORDER BY ClientType"

        AdoAdapter = New OleDbDataAdapter(CmdText, cnConn)
        ' Fill opens the closed connection itself and closes it again afterwards.
        AdoAdapter.Fill(dsBusinesses, "ClientData")

        For Each AdoRec In dsBusinesses.Tables("ClientData").Rows
            ' With Option Strict Off, the field is compared to "0" through late binding. Rows
            ' whose ClientType is neither "0" nor "1" are skipped.
            If AdoRec("ClientType") = "0" Then
                Business = New Business(CInt(AdoRec("ClientID")), cnConn)
                ' Each column is copied only when it is not null, so a null column leaves the
                ' Business property at its own default.
                If AdoRec("AccountsOffice") IsNot DBNull.Value Then : Business.AccountsOffice = AdoRec("AccountsOffice") : End If
                If AdoRec("Address") IsNot DBNull.Value Then : Business.Address = AdoRec("Address") : End If
                If AdoRec("BusCustomer") IsNot DBNull.Value Then : Business.BusCustomer = AdoRec("BusCustomer") : End If
                If AdoRec("BusName") IsNot DBNull.Value Then : Business.BusName = AdoRec("BusName") : End If
                If AdoRec("PMWDataFile") IsNot DBNull.Value Then : Business.PMWDataFile = AdoRec("PMWDataFile") : End If
                If AdoRec("BusSupplier") IsNot DBNull.Value Then : Business.BusSupplier = AdoRec("BusSupplier") : End If
                If AdoRec("ClientId") IsNot DBNull.Value Then : Business.ClientId = AdoRec("ClientId") : End If
                If AdoRec("ClientType") IsNot DBNull.Value Then : Business.ClientType = AdoRec("ClientType") : End If
                If AdoRec("Contact") IsNot DBNull.Value Then : Business.Contact = AdoRec("Contact") : End If
                If AdoRec("Email") IsNot DBNull.Value Then : Business.Email = AdoRec("Email") : End If
                If AdoRec("EmployerId") IsNot DBNull.Value Then : Business.EmployerId = AdoRec("EmployerId") : End If
                If AdoRec("Fax") IsNot DBNull.Value Then : Business.Fax = AdoRec("Fax") : End If
                If AdoRec("Memo") IsNot DBNull.Value Then : Business.Memo = AdoRec("Memo") : End If
                If AdoRec("PAYEReference") IsNot DBNull.Value Then : Business.PAYEReference = AdoRec("PAYEReference") : End If
                If AdoRec("PMWClientId") IsNot DBNull.Value Then : Business.PMWClientId = AdoRec("PMWClientId") : End If
                If AdoRec("Postcode") IsNot DBNull.Value Then : Business.Postcode = AdoRec("Postcode") : End If
                If AdoRec("TaxDistrict") IsNot DBNull.Value Then : Business.TaxDistrict = AdoRec("TaxDistrict") : End If
                If AdoRec("TaxReference") IsNot DBNull.Value Then : Business.TaxReference = AdoRec("TaxReference") : End If
                If AdoRec("Telephone") IsNot DBNull.Value Then : Business.Telephone = AdoRec("Telephone") : End If
                Me.Add(Business)

            ElseIf AdoRec("ClientType") = "1" Then
                ' A missing EmployerId becomes -1. The employee is attached only when a business
                ' with that ClientId is in the collection; otherwise the row is dropped without
                ' notice.
                EmployerId = -1
                If AdoRec("EmployerId") IsNot DBNull.Value Then : EmployerId = CInt(AdoRec("EmployerId")) : End If

                Business = GetBusiness(EmployerId)
                If Not Business Is Nothing Then
                    Employee = New Employee(cnConn)
                    If AdoRec("DateOfBirth") IsNot DBNull.Value Then : Employee.DateOfBirth = AdoRec("DateOfBirth") : End If
                    If AdoRec("Female") IsNot DBNull.Value Then : Employee.Female = AdoRec("Female") : End If
                    If AdoRec("FirstName") IsNot DBNull.Value Then : Employee.FirstName = AdoRec("FirstName") : End If
                    If AdoRec("Inital") IsNot DBNull.Value Then : Employee.Inital = AdoRec("Inital") : End If
                    If AdoRec("Male") IsNot DBNull.Value Then : Employee.Male = AdoRec("Male") : End If
                    If AdoRec("NINO") IsNot DBNull.Value Then : Employee.NINO = AdoRec("NINO") : End If
                    If AdoRec("Surname") IsNot DBNull.Value Then : Employee.Surname = AdoRec("Surname") : End If
                    If AdoRec("TaxCode") IsNot DBNull.Value Then : Employee.TaxCode = AdoRec("TaxCode") : End If
                    If AdoRec("Title") IsNot DBNull.Value Then : Employee.Title = AdoRec("Title") : End If
                    If AdoRec("WorkNumber") IsNot DBNull.Value Then : Employee.WorkNumber = AdoRec("WorkNumber") : End If
                    If AdoRec("Address") IsNot DBNull.Value Then : Employee.Address = AdoRec("Address") : End If
                    If AdoRec("ClientId") IsNot DBNull.Value Then : Employee.ClientId = AdoRec("ClientId") : End If
                    If AdoRec("ClientType") IsNot DBNull.Value Then : Employee.ClientType = AdoRec("ClientType") : End If
                    If AdoRec("Director") IsNot DBNull.Value Then : Employee.Director = AdoRec("Director") : End If
                    If AdoRec("Email") IsNot DBNull.Value Then : Employee.Email = AdoRec("Email") : End If
                    If AdoRec("EmployerId") IsNot DBNull.Value Then : Employee.EmployerId = AdoRec("EmployerId") : End If
                    If AdoRec("Fax") IsNot DBNull.Value Then : Employee.Fax = AdoRec("Fax") : End If
                    If AdoRec("Memo") IsNot DBNull.Value Then : Employee.Memo = AdoRec("Memo") : End If
                    If AdoRec("PMWClientId") IsNot DBNull.Value Then : Employee.PMWClientId = AdoRec("PMWClientId") : End If
                    If AdoRec("Postcode") IsNot DBNull.Value Then : Employee.Postcode = AdoRec("Postcode") : End If
                    If AdoRec("Telephone") IsNot DBNull.Value Then : Employee.Telephone = AdoRec("Telephone") : End If
                    ' EmployeeId keeps the highest employee ClientId seen for this business. For
                    ' example, employees 105, 112 and 108 leave it at 112.
                    If AdoRec("ClientId") > Business.EmployeeId Then : Business.EmployeeId = AdoRec("ClientId") : End If

                    Business.Employees.Add(Employee)
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Save all the businesses in the data file
    ''' </summary>
    Sub SaveBusinesses()
        Dim AdoCommand As OleDbCommandBuilder
        Dim AddMode As Boolean
        Dim Business As Business
        Dim AdoAdapter As OleDbDataAdapter
        Dim AdoRec As DataRow
        Dim ClientType As String = "0"
        Dim CmdText As String
        Dim Ex As Exception
        Dim SavedList As New List(Of Business)

        ' A fresh DataSet makes the rows filled here reflect the current table rather than the
        ' load-time snapshot. It also drops the Departments table that was loaded earlier.
        dsBusinesses = New DataSet

        ' Only business columns and ClientType "0" rows are selected, so the command builder's
        ' generated commands cover just this column set, and employee rows are never touched here.
        CmdText = "SELECT AccountsOffice, Address, BusCustomer, BusName, BusSupplier, ClientId, ClientType, Contact, Email, EmployerId, Fax, Memo, PAYEReference, PMWClientId, Postcode, TaxDistrict, TaxReference, Telephone, PMWDataFile FROM ClientData " & _
                    "WHERE ClientType = '" & ClientType & "'"

        AdoAdapter = New OleDbDataAdapter(CmdText, cnConn)
        ' The command builder derives INSERT, UPDATE and DELETE commands from this SELECT, which
        ' needs a primary key among the selected columns. The bracket quotes let column names that
        ' clash with SQL keywords work.
        AdoCommand = New OleDbCommandBuilder(AdoAdapter)
        AdoCommand.QuotePrefix = "["
        AdoCommand.QuoteSuffix = "]"

        If cnConn.State <> ConnectionState.Open Then
            cnConn.Open()
        End If
        AdoAdapter.Fill(dsBusinesses, "ClientData")

        ' Only businesses flagged Changed are written.
        For Each Business In Me.InnerList
            If Business.Changed Then
                ' Looks up the existing row by ClientID. Nothing means the business has no row yet
                ' and must be inserted.
                AdoRec = GetDataRow(dsBusinesses.Tables("ClientData"), _
                                    Business.ClientId, "ClientID")
                If AdoRec Is Nothing Then
                    AdoRec = dsBusinesses.Tables("ClientData").NewRow
                    AddMode = True
                Else
                    AddMode = False
                End If
                ' A business marked Delete that has no row is simply never added. One that has a
                ' row is marked Deleted, so Update issues a DELETE for it.
                If Business.Delete Then
                    If Not AddMode Then AdoRec.Delete()
                Else
                    AdoRec("AccountsOffice") = Business.AccountsOffice
                    AdoRec("Address") = Business.Address
                    AdoRec("BusCustomer") = Business.BusCustomer
                    AdoRec("BusName") = Business.BusName
                    AdoRec("BusSupplier") = Business.BusSupplier
                    AdoRec("ClientId") = Business.ClientId
                    AdoRec("ClientType") = Business.ClientType
                    AdoRec("Contact") = Business.Contact
                    AdoRec("Email") = Business.Email
                    AdoRec("EmployerId") = Business.EmployerId
                    AdoRec("Fax") = Business.Fax
                    AdoRec("Memo") = Business.Memo
                    AdoRec("PAYEReference") = Business.PAYEReference
                    AdoRec("PMWClientId") = Business.PMWClientId
                    AdoRec("Postcode") = Business.Postcode
                    AdoRec("TaxDistrict") = Business.TaxDistrict
                    AdoRec("TaxReference") = Business.TaxReference
                    AdoRec("Telephone") = Business.Telephone
                    AdoRec("PMWDataFile") = Business.PMWDataFile
                    ' Employees and departments are saved here, before the ClientData Update
                    ' below, whether or not that Update later succeeds.
                    Business.SaveEmployees()
                    Business.SaveDepartments()
                End If
                ' Deleted businesses are recorded too, so they also get Saved set after a
                ' successful Update.
                SavedList.Add(Business)
                ' A new row is added to the table only after all its fields are filled.
                If AddMode And Not Business.Delete Then
                    dsBusinesses.Tables("ClientData").Rows.Add(AdoRec)
                End If
            End If
        Next

        Try
            AdoAdapter.Update(dsBusinesses, "ClientData")
            ' Changed is cleared for every business, changed or not, once Update succeeds.
            For Each Business In Me.InnerList
                Business.Changed = False
            Next
            ' Saved is set only on the businesses processed in the loop above.
            For Each Business In SavedList
                Business.Saved = True
            Next
        Catch ex
            ' On failure, the Changed flags stay set, so a later call writes the same businesses
            ' again.
            MsgBox("Unable to update Businesses: " & ex.Message)
        End Try
        ' The connection is closed whether or not the Update failed.
        cnConn.Close()
    End Sub

    ''' <summary>
    ''' Deletes the business ( and associated employees ) for which the
    ''' form was opened.
    ''' </summary>
    Sub DeleteBusiness(ByVal pgbInfo As ProgressBar, ByVal lblProgress As Label)
        Dim AdoCommand As OleDbCommandBuilder
        Dim AdoAdapter As OleDbDataAdapter
        Dim AdoRec As DataRow
        Dim ClientType As String = "0"
        Dim CmdText As String
        Dim Ex As Exception

        pgbInfo.Minimum = 0
        ' The range allows one step per employee plus the three Increment calls made in this
        ' method. The bar and label are also passed on to DeleteEmployees.
        pgbInfo.Maximum = m_Business.Employees.Count + 3
        pgbInfo.Value = pgbInfo.Minimum
        pgbInfo.Parent.Text = "Delete business"
        lblProgress.Text = "Deleting business"
        pgbInfo.Parent.Refresh()
        Cursor.Current = Cursors.WaitCursor

        Try
            ' The receipts connection is opened only for DeleteReceipts and closed straight
            ' afterwards, so DeleteEmployees receives it closed.
            If cnReceipts.State <> ConnectionState.Open Then
                cnReceipts.Open()
            End If
            m_Business.DeleteReceipts("Cars", cnReceipts)
            cnReceipts.Close()

            pgbInfo.Increment(1)
            lblProgress.Text = "Deleting departments"
            pgbInfo.Parent.Refresh()
            m_Business.DeleteDepartments()

            m_Business.DeleteEmployees(cnReceipts, pgbInfo, lblProgress)

            pgbInfo.Increment(1)
            lblProgress.Text = "Deleting employees"
            pgbInfo.Parent.Refresh()
            dsBusinesses = New DataSet

            ' OLE DB binds the ? placeholder by position, so the name given to AddWithValue is
            ' only a label.
            CmdText = "SELECT * FROM ClientData " & _
                        "WHERE ClientId = ?"

            AdoAdapter = New OleDbDataAdapter(CmdText, cnConn)
            AdoAdapter.SelectCommand.Parameters.AddWithValue("ClientId", m_Business.ClientId)
            AdoCommand = New OleDbCommandBuilder(AdoAdapter)
            AdoCommand.QuotePrefix = "["
            AdoCommand.QuoteSuffix = "]"

            If cnConn.State <> ConnectionState.Open Then
                cnConn.Open()
            End If
            AdoAdapter.Fill(dsBusinesses, "ClientData")

            ' Rows filled from the database are Unchanged, so Delete only marks them Deleted and
            ' leaves them in the collection. That is why deleting inside this loop does not
            ' disturb the iteration.
            For Each AdoRec In dsBusinesses.Tables("ClientData").Rows
                AdoRec.Delete()
            Next
            pgbInfo.Increment(1)
            lblProgress.Text = "Delete business"
            pgbInfo.Parent.Refresh()
            AdoAdapter.Update(dsBusinesses, "ClientData")

            cnConn.Close()

            ' The business leaves the in-memory list only after the database Update succeeds. If
            ' any step throws, the Catch shows the message and the business stays in the list,
            ' even though receipts, departments or employees may already be gone.
            Me.InnerList.Remove(m_Business)

        Catch ex
            MsgBox(ex.Message)
        End Try

        ' The cursor is reset on both success and failure.
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' The delegate type expected by ShowProgressBarWithCallback decides which overload AddressOf
    ''' picks here, namely the one taking a ProgressBar and a Label. The fields set below are what
    ''' that overload works on.
    ''' </summary>
    Sub DeleteBusiness(ByVal Parent As Form, _
                ByVal BusinessDelete As Business, _
                ByVal ReceiptsConnection As OleDb.OleDbConnection)
        Dim frmProgress As New frmProgress

        cnReceipts = ReceiptsConnection
        m_Business = BusinessDelete

        frmProgress.Text = "Checking Data file"
        frmProgress.btnCancel.Visible = False
        frmProgress.ShowProgressBarWithCallback(Parent, _
                            AddressOf Me.DeleteBusiness)

    End Sub

    ''' <summary>
    ''' Load all the departments in the data file, associate them with
    ''' the appropriate business.
    ''' </summary>
    Private Sub LoadDepartments()
        Dim AdoAdapter As OleDbDataAdapter
        Dim AdoRec As DataRow
        Dim Business As Business
        Dim EmployerId As Integer
        Dim CmdText As String
        Dim Department As Department

        CmdText = "SELECT * FROM Departments"

        AdoAdapter = New OleDbDataAdapter(CmdText, cnConn)

        ' Unlike LoadBusinesses, this method opens the connection explicitly and closes it at the
        ' end.
        If cnConn.State <> ConnectionState.Open Then cnConn.Open()
        ' The Departments table goes into the same DataSet that LoadBusinesses created.
        AdoAdapter.Fill(dsBusinesses, "Departments")

        For Each AdoRec In dsBusinesses.Tables("Departments").Rows
            ' A null EmployerId becomes -1, and a department with no matching business is skipped.
            EmployerId = -1
            If AdoRec("EmployerId") IsNot DBNull.Value Then : EmployerId = CInt(AdoRec("EmployerId")) : End If

            Business = GetBusiness(EmployerId)
            If Not Business Is Nothing Then
                Department = New Department(cnConn)
                If AdoRec("DepartmentId") IsNot DBNull.Value Then : Department.DepartmentId = AdoRec("DepartmentId") : End If
                If AdoRec("DepartmentName") IsNot DBNull.Value Then : Department.DepartmentName = AdoRec("DepartmentName") : End If
                If AdoRec("EmployerId") IsNot DBNull.Value Then : Department.EmployerId = AdoRec("EmployerId") : End If
                If AdoRec("PMWId") IsNot DBNull.Value Then : Department.PMWId = AdoRec("PMWId") : End If

                Business.Departments.Add(Department)

            End If
        Next
        cnConn.Close()
    End Sub

    Private Function GetDataRow(ByVal Table As DataTable, _
                    ByVal Id As Integer, _
                    ByVal IdName As String) As DataRow
        Dim AdoRec As DataRow
        Dim RecId As Integer
        Dim Found As Boolean = False

        ' Find the specified record in the recordset
        For Each AdoRec In Table.Rows
            ' Rows already marked Deleted are skipped, because reading their field values throws.
            If AdoRec.RowState <> DataRowState.Deleted Then
                ' A null id is read as -1, so it never matches a business's own id.
                If AdoRec(IdName) IsNot DBNull.Value Then
                    RecId = AdoRec(IdName)
                Else
                    RecId = -1
                End If
                If RecId = Id Then
                    Found = True
                    Exit For
                End If
            End If
        Next

        ' Did we find the record ?
        If Not Found Then
            ' When no row matches, the loop variable still holds the last row scanned, so it must
            ' be reset to Nothing here.
            AdoRec = Nothing
        End If
        Return AdoRec
    End Function

End Class
