''' <summary>
''' Lets the user tick which of an employer's clients to select and hands the ticked ones back as
''' rows. The caller sets EmployerId, ClientId and Employees, then calls CreateEmployeeList. That
''' method loads the employer's ClientData rows, shows each as a "Title FirstName Surname" check
''' item and ticks those already chosen. On OK, GetCheckedItems refills Employees with one row per
''' ticked item. It finds each ClientId through aClientIds, which maps list positions to ClientIds.
''' Both adapters share one Jet connection to CentralDB.mdb.
''' </summary>
Public Class frmEmployeeSelect
    Inherits System.Windows.Forms.Form

''' <summary>
''' A value of -1 means there is no client to tick by default.
''' </summary>
Private intClientId As Integer
Private intEmployerId As Integer
Public Property EmployerId() As Integer
    Get
        Return intEmployerId
    End Get
    Set(ByVal Value As Integer)
        intEmployerId = Value
    End Set
End Property
Public Property ClientId() As Integer
    Get
        Return intClientId
    End Get
    Set(ByVal Value As Integer)
        intClientId = Value
    End Set
End Property
''' <summary>
''' Holds the caller's current selection on entry, the employer's full client list while the dialog
''' is open, and the ticked rows after OK.
''' </summary>
Private dtEmployees As New DataTable
Public Property Employees() As DataTable
    Get
        Return dtEmployees
    End Get
    Set(ByVal Value As DataTable)
        dtEmployees = Value
    End Set
End Property
''' <summary>
''' A snapshot of the selection passed in, taken by CreateEmployeeList before Employees is refilled.
''' </summary>
Private dtCopyEmployees As New DataTable
Public Property CopyEmployees() As DataTable
    Get
        Return dtCopyEmployees
    End Get
    Set(ByVal Value As DataTable)
        dtCopyEmployees = Value
    End Set
End Property
    Private daCompanyEmployees As New OleDb.OleDbDataAdapter
    Private OleDbSelectCompanyEmployees As New OleDb.OleDbCommand
    Private OleDbConnectionCentralDB As New OleDb.OleDbConnection

    Private daEmployees As New OleDb.OleDbDataAdapter
    Private OleDbSelectEmployees As New OleDb.OleDbCommand

    ''' <summary>
    ''' Indexed by position in chkListEmployees; each element holds that item's ClientId. It is
    ''' sized in CreateEmployeeList.
    ''' </summary>
    Private aClientIds() As Integer

Public Sub New()
    MyBase.New()

    'Required by the Windows Form Designer
    InitializeComponent()
    InitializeDatabaseComponents()
End Sub
    Private Sub InitializeDatabaseComponents()
        '
        ' daCompanyEmployees
        '
        daCompanyEmployees.SelectCommand = OleDbSelectCompanyEmployees
        '
        'OleDbSelectCompanyEmployees
        '
        OleDbSelectCompanyEmployees.CommandText = "SELECT * FROM ClientData WHERE (EmployerId = ?)"
        ' The file name is appended directly, so DataPath must already end with a path separator.
        Dim sDBConn As String = Common.Globals.DataPath
        '
        'OleDbConnectionCentralDB
        '
        OleDbConnectionCentralDB.ConnectionString = "Provider=Microsoft.Jet.OleDb.4.0;Data Source=" & sDBConn & "CentralDB.mdb"
        OleDbSelectCompanyEmployees.Connection = OleDbConnectionCentralDB
        OleDbSelectCompanyEmployees.Parameters.Add(New OleDb.OleDbParameter("EmployerId", OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "EmployerId", System.Data.DataRowVersion.Current, Nothing))
        '
        ' daEmployees
        '
        daEmployees.SelectCommand = OleDbSelectEmployees
        '
        'OleDbSelectEmployees
        '
        OleDbSelectEmployees.CommandText = "SELECT ClientId, Title, FirstName, Surname, NINO, ClientType FROM ClientData WHE" & _
        "RE (ClientId = ?)"
        OleDbSelectEmployees.Connection = OleDbConnectionCentralDB
        OleDbSelectEmployees.Parameters.Add(New OleDb.OleDbParameter("ClientId", OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "ClientId", System.Data.DataRowVersion.Current, Nothing))
    End Sub

Public Function CreateEmployeeList() As Boolean
    ' The snapshot has to come before Clear, or the earlier selection would be lost before it can
    ' decide the ticks.
    dtCopyEmployees = dtEmployees.Copy
    dtEmployees.Clear()
    chkListEmployees.Items.Clear()

    Dim drEmployee As DataRow
    Dim sName As String
    ' With EmployerId -1 nothing is loaded, the list stays empty and the method still returns
    ' True.
    If intEmployerId <> -1 Then
            daCompanyEmployees.SelectCommand.Parameters("EmployerId").Value = intEmployerId
            daCompanyEmployees.Fill(dtEmployees)

        If dtEmployees.Rows.Count > 0 Then
            ReDim aClientIds(dtEmployees.Rows.Count - 1)
            For Each drEmployee In dtEmployees.Rows
                sName = ""
                If Not (drEmployee.Item("Title") Is System.DBNull.Value) Then
                    sName = CStr(drEmployee.Item("Title")) & " "
                End If
                If Not (drEmployee.Item("FirstName") Is System.DBNull.Value) Then
                    sName = sName & CStr(drEmployee.Item("FirstName")) & " "
                End If
                If Not (drEmployee.Item("Surname") Is System.DBNull.Value) Then
                    sName = sName & CStr(drEmployee.Item("Surname"))
                End If
                ' ClientId is ticked by default only when no earlier selection exists. For
                ' example, with ClientId 7 and an empty snapshot, row 7 is ticked. If the snapshot
                ' holds clients 3 and 5, only 3 and 5 are ticked, and 7 is ticked only if it is in
                ' the snapshot.
                If (intClientId <> -1) And (intClientId = CInt(drEmployee.Item("ClientId"))) And (dtCopyEmployees.Rows.Count <= 0) Then
                    chkListEmployees.Items.Add(sName, True)
                Else
                    If AlreadySelected(CInt(drEmployee.Item("ClientId")), dtCopyEmployees) Then
                        chkListEmployees.Items.Add(sName, True)
                    Else
                        chkListEmployees.Items.Add(sName, False)
                    End If
                End If
            Next
            ' This second pass links each row to its list position by name. IndexOf returns the
            ' first match, so the loop skips positions already assigned. For example, two rows
            ' both named "Mr John Smith" get positions 0 and 1 rather than both getting 0.
            Dim aAssigned(dtEmployees.Rows.Count - 1) As Boolean
            Dim intIndex As Integer
            For Each drEmployee In dtEmployees.Rows
                sName = ""
                If Not (drEmployee.Item("Title") Is System.DBNull.Value) Then
                    sName = CStr(drEmployee.Item("Title")) & " "
                End If
                If Not (drEmployee.Item("FirstName") Is System.DBNull.Value) Then
                    sName = sName & CStr(drEmployee.Item("FirstName")) & " "
                End If
                If Not (drEmployee.Item("Surname") Is System.DBNull.Value) Then
                    sName = sName & CStr(drEmployee.Item("Surname"))
                End If
                intIndex = chkListEmployees.Items.IndexOf(sName)
                Do While aAssigned(intIndex) OrElse CStr(chkListEmployees.Items(intIndex)) <> sName
                    intIndex += 1
                Loop
                aAssigned(intIndex) = True
                aClientIds(intIndex) = CInt(drEmployee.Item("ClientId"))
            Next
        Else
            ' An employer with no clients closes the dialog, and the method returns False so the
            ' caller can skip showing it.
            MsgBox("This company has no employees", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "No Employees")
            Me.Close()
            Return False
        End If
    End If
        Return True
End Function
''' <summary>
''' Does a linear scan of the table for a matching ClientId. The parameters shadow the fields of the
''' same names.
''' </summary>
Private Function AlreadySelected(ByVal intClientId As Integer, ByVal dtCopyEmployees As DataTable) As Boolean
    Dim drCopyEmployee As DataRow
    For Each drCopyEmployee In dtCopyEmployees.Rows
        If intClientId = CInt(drCopyEmployee.Item("ClientId")) Then Return True
    Next
    Return False
End Function
Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
    ' Employees is rebuilt before DialogResult is set, so the caller reads the ticked rows once
    ' the dialog returns. Disabling the button stops a second click from re-querying.
    GetCheckedItems()
    Me.DialogResult = System.Windows.Forms.DialogResult.OK
    Me.btnOK.Enabled = False
End Sub
Private Sub GetCheckedItems()
    ' Each query appends one row, so the rows come out in list order, not in the order they were
    ' ticked.
    dtEmployees.Clear()

    Dim I As Integer
    For I = 0 To chkListEmployees.CheckedIndices.Count - 1
        daEmployees.SelectCommand.Parameters("ClientId").Value = aClientIds(chkListEmployees.CheckedIndices(I))
        daEmployees.Fill(dtEmployees)
    Next
End Sub

Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
    Me.DialogResult = Windows.Forms.DialogResult.Cancel
    Me.Close()
End Sub

Private Sub btnSelectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectAll.Click
    ' Static keeps the value between clicks. The first click ticks every item, the next clears
    ' them all, and so on, with the caption naming the next action.
    Static blnSelectAll As Boolean = True
    Dim I As Integer
    For I = 0 To chkListEmployees.Items.Count - 1
        chkListEmployees.SetItemChecked(I, blnSelectAll)
    Next
    blnSelectAll = Not (blnSelectAll)
    If blnSelectAll = True Then
        btnSelectAll.Text = "Select All"
    Else
        btnSelectAll.Text = "Clear All"
    End If
    ' Leaves DialogResult as None so this click does not end the dialog.
    Me.DialogResult = Windows.Forms.DialogResult.None
End Sub
End Class
