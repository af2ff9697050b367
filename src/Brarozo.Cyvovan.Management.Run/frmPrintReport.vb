' Shows the report being printed for one client or for an employer's chosen employees, and lets
' the user confirm or change that choice before printing. The caller sets Title, Message,
' EmployerId and ClientId before showing the form, with -1 meaning an id is unset. Load writes the
' label from client fields. Print either fills dtEmployees from ClientData for the single client,
' or opens the employee selection dialog when an employer has no rows yet. The table is exposed
' through Employees, and the OleDb objects must be wired in the constructor before any click fills
' it.
Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic

Imports Brarozo.Cyvovan.Common
Imports Brarozo.Cyvovan.ClientMaintenance
Imports Brarozo.Cyvovan.Reports

Partial Public Class frmPrintReport

    ''' <summary>
    ''' Designer controls are created first; the OleDb objects are wired afterwards so daEmployees
    ''' is ready before Print can be clicked.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        InitializeDatabaseComponents()
    End Sub

    ''' <summary>
    ''' The connection string joins Globals.DataPath directly to the file name, so DataPath must end
    ''' with a separator; for example "C:\Data\" gives "C:\Data\CentralDB.mdb".
    ''' </summary>
    Private Sub InitializeDatabaseComponents()
        '
        ' daEmployees
        '
        Me.daEmployees.SelectCommand = Me.OleDbSelectEmployees
        '
        ' OleDbSelectEmployees
        '
        Me.OleDbSelectEmployees.CommandText = "SELECT ClientId, Title, FirstName, Surname, NINO, ClientType FROM ClientData WHER" & _
        "E (ClientId = ?)"
        Dim strDataPath As String = Common.Globals.DataPath
        Me.OleDbConnectionCentralDB.ConnectionString = "Provider=Microsoft.Jet.OleDb.4.0;Data Source=" & strDataPath & "CentralDB.mdb"
        Me.OleDbSelectEmployees.Connection = Me.OleDbConnectionCentralDB
        ' OleDb binds the ? placeholder by position, so the name "ClientId" is only the key Print
        ' uses to set its value; the type is Integer with precision 10 and scale 0.
        Me.OleDbSelectEmployees.Parameters.Add(New System.Data.OleDb.OleDbParameter("ClientId", System.Data.OleDb.OleDbType.Integer, 0, System.Data.ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "ClientId", System.Data.DataRowVersion.Current, Nothing))
    End Sub

    ' Message to be displayed on lblReportDetails label as message
    Private strReportDetails As String
    ''' <summary>
    ''' Prefix text for lblReportDetails; a client name or " selected employees" is appended after
    ''' it.
    ''' </summary>
    Public Property Message() As String
        Get
            Message = strReportDetails
        End Get
        Set(ByVal Value As String)
            strReportDetails = Value
        End Set
    End Property

    ' Form title
    Private strTitle As String
    Public Property Title() As String
        Get
            Title = strTitle
        End Get
        Set(ByVal Value As String)
            strTitle = Value
        End Set
    End Property

    ' EmployerId property to be used in recuperation of clients from database
    Private intEmployerId As Integer
    ''' <summary>
    ''' -1 means no employer; together with ClientId it chooses the branch taken in Load and Print.
    ''' </summary>
    Public Property EmployerId() As Integer
        Get
            EmployerId = intEmployerId
        End Get
        Set(ByVal Value As Integer)
            intEmployerId = Value
        End Set
    End Property

    ' ClientId property to be used in recuperation of clients from database
    Private intClientId As Integer
    ''' <summary>
    ''' -1 means no single client, which sends Print to the employee selection path.
    ''' </summary>
    Public Property ClientId() As Integer
        Get
            ClientId = intClientId
        End Get
        Set(ByVal Value As Integer)
            intClientId = Value
        End Set
    End Property

    ' Employees property
    Private dtEmployees As New DataTable()
    ''' <summary>
    ''' Returns the current table, but DisplayEmployeeSelect can replace dtEmployees with another
    ''' instance, so a reference read before selection may differ from the one read after it.
    ''' </summary>
    Public ReadOnly Property Employees() As DataTable
        Get
            Employees = dtEmployees
        End Get
    End Property

    Private daEmployees As New OleDb.OleDbDataAdapter()
    Private OleDbSelectEmployees As New OleDb.OleDbCommand()
    Private OleDbConnectionCentralDB As New OleDb.OleDbConnection()

    ''' <summary>
    ''' For example, ClientId 5 and EmployerId 2 fill the table once and close with OK. ClientId -1
    ''' with EmployerId 2 and an empty table opens selection instead. With EmployerId -1, neither
    ''' branch runs and no DialogResult is set here.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        If Not (intClientId = -1) And Not (intEmployerId = -1) Then
            ' Fill dataadapter
            If dtEmployees.Rows.Count <= 0 Then
                ' Fill appends rows, so the row-count guard keeps repeated clicks from adding the
                ' same client twice.
                Me.daEmployees.SelectCommand.Parameters("ClientId").Value = intClientId
                Me.daEmployees.Fill(dtEmployees)
            End If
            EnablePrintReport()
        ElseIf Not (intEmployerId = -1) And intClientId = -1 Then

            If dtEmployees.Rows.Count <= 0 Then
                Call DisplayEmployeeSelect()
                ' None keeps the modal form open, so the user can press Print again once employees
                ' are chosen.
                Me.DialogResult = DialogResult.None
            Else
                EnablePrintReport()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Setting OK closes the modal form; disabling Print blocks a second click while it closes.
    ''' </summary>
    Private Sub EnablePrintReport()
        Me.DialogResult = DialogResult.OK
        btnPrint.Enabled = False
    End Sub
    ''' <summary>
    ''' Gives the selection form the current table. On OK it takes back Employees, otherwise
    ''' CopyEmployees. More than one row labels " selected employees", one row shows that row's
    ''' client name, and zero rows with a ClientId shows that client. When CreateEmployeeList
    ''' returns False, the table and label stay unchanged.
    ''' </summary>
    Private Function DisplayEmployeeSelect() As Boolean
        If Not (intEmployerId = -1) Then
            Dim objfrmEmployeeSelect As New frmEmployeeSelect()
            objfrmEmployeeSelect.EmployerId = intEmployerId
            objfrmEmployeeSelect.ClientId = intClientId
            objfrmEmployeeSelect.Employees = dtEmployees

            If objfrmEmployeeSelect.CreateEmployeeList() Then
                If objfrmEmployeeSelect.ShowDialog() = DialogResult.OK Then
                    dtEmployees = objfrmEmployeeSelect.Employees
                Else
                    dtEmployees = objfrmEmployeeSelect.CopyEmployees
                End If

                If dtEmployees.Rows.Count > 1 Then
                    lblReportDetails.Text = strReportDetails & " selected employees"
                ElseIf dtEmployees.Rows.Count = 1 Then
                    Dim objClientMaintenance As New objClientMaintenance()
                    ' This local shadows the field intClientId, so the field keeps its value.
                    Dim intClientId As Integer = CInt(dtEmployees.Rows(0).Item("ClientId"))
                    Dim FirstName, Surname, Title As String
                    objClientMaintenance.GetClientField(intClientId, "Title", Title)
                    objClientMaintenance.GetClientField(intClientId, "FirstName", FirstName)
                    objClientMaintenance.GetClientField(intClientId, "Surname", Surname)
                    lblReportDetails.Text = strReportDetails & " " & Title & " " & FirstName & " " & Surname
                ElseIf Not (intClientId = -1) Then
                    Dim objClientMaintenance As New objClientMaintenance()
                    Dim FirstName, Surname, Title As String
                    objClientMaintenance.GetClientField(intClientId, "Title", Title)
                    objClientMaintenance.GetClientField(intClientId, "FirstName", FirstName)
                    objClientMaintenance.GetClientField(intClientId, "Surname", Surname)
                    lblReportDetails.Text = strReportDetails & " " & Title & " " & FirstName & " " & Surname
                End If
            End If
            objfrmEmployeeSelect.Dispose()
        End If
    End Function

    ''' <summary>
    ''' Print is enabled only once selection leaves at least one row; None stops this button from
    ''' closing the dialog.
    ''' </summary>
    Private Sub btnSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelect.Click

        Call DisplayEmployeeSelect()

        If dtEmployees.Rows.Count > 0 Then
            btnPrint.Enabled = True
        End If

        Me.DialogResult = DialogResult.None
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Cancel changes
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' When both ids are set, the name is shown and Print enabled if the table has rows or any name
    ''' field came back non-Nothing. Otherwise the label reads "No Clients Currently Selected". The
    ''' employer-only case leaves Print's enabled state untouched.
    ''' </summary>
    Private Sub frmPrintReport_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = strTitle
        If Not (intEmployerId = -1) And Not (intClientId = -1) Then
            Dim objClientMaintenance As New objClientMaintenance()
            Dim FirstName, Surname, Title As String
            objClientMaintenance.GetClientField(intClientId, "Title", Title)
            objClientMaintenance.GetClientField(intClientId, "FirstName", FirstName)
            objClientMaintenance.GetClientField(intClientId, "Surname", Surname)
            If dtEmployees.Rows.Count > 0 Or Not (IsNothing(Title)) Or Not (IsNothing(FirstName)) Or Not (IsNothing(Surname)) Then
                lblReportDetails.Text = strReportDetails & " " & Title & " " & FirstName & " " & Surname
                btnPrint.Enabled = True
            Else
                lblReportDetails.Text = "No Clients Currently Selected"
                btnPrint.Enabled = False
            End If
        ElseIf Not (intEmployerId = -1) And intClientId = -1 Then
            lblReportDetails.Text = strReportDetails & " selected employees"
        End If
    End Sub

End Class
