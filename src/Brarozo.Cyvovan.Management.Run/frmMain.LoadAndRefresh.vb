Imports Brarozo.Cyvovan.Common
Imports Brarozo.Cyvovan.ClientTreeView
Imports Brarozo.Cyvovan.Reports

''' <summary>
''' The members the other frmMain pieces call: loading the form and the client tree, selecting a
''' client, reloading the benefit tabs after each editor, and the File, Help, client and toolbar
''' handlers.
''' </summary>
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Called once from the constructor, before CanShow makes or upgrades P11d.mdb, so it reads
    ''' CentralDb only; an error here is shown there and clears bCanLoad.
    ''' </summary>
    Private Sub LoadForm()
        dtColumnWidths = fillColumnWidthsTable()
        ReloadClients()
        clienttreeviewClient.ContextMenu = ctxmnuClienttreeView
        ' The grids are read-only, so their lists offer no new row (Mono's DataGrid fails when an
        ' empty grid that offers one gets the focus).
        For Each sTable As String In New String() {"General", "Loans", "Cars", "BusinessCars", "Mileage", "AccommodationRecords", "Relocation"}
            CType(CType(Me.BindingContext(DsBenefits1, sTable), CurrencyManager).List, DataView).AllowNew = False
        Next
        SetupStatusBar()
        SetupStatusBarClient()
        SetCaption()
        SetupReportNames(m_taxYear)
        SetClaimFormMenuItems()
        SetTaxYearMenuItem()
        m_ClientName = ""
        m_EmployerId = 0
        m_bIsEmployeeSelected = False
        ' The licence check without its messages (Main's shows them): unlicensed, the reports are off.
        bNotLicensed = Not New CCentralLicences.CLicencing(3).IsLicencedSilent()
        If bNotLicensed Then SetMenuOptions(m_ClientId, False, "0")
        ' The column widths are only known from here on, so the grids are sized from now.
        AddHandler Me.Resize, AddressOf frmMain_Resize
    End Sub

    ''' <summary>
    ''' Keeps the clients of ClientTable that the tree shows: all of them for ClientId 0, else the
    ''' business ClientId (when bIncludeEmployer) and its employees.
    ''' </summary>
    Private Sub FillClientDataSet(ByVal ClientTable As DataTable, ByVal ClientId As Integer, ByVal bIncludeEmployer As Boolean)
        DsBenefits1.Client.Clear()
        For Each rowClient As DataRow In ClientTable.Rows
            If ClientId = 0 OrElse (bIncludeEmployer AndAlso CInt(rowClient("ClientID")) = ClientId) OrElse rowClient("EmployerID").ToString = ClientId.ToString Then
                DsBenefits1.Client.ImportRow(rowClient)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Rebuilds the tree from DsBenefits1.Client (in the current NameFormat) and selects the current
    ''' client again.
    ''' </summary>
    Private Sub LoadTreeView()
        clienttreeviewClient.LoadTreeView(Me, DsBenefits1.Client)
        If m_ClientId <> -1 Then clienttreeviewClient.SelectClient(m_ClientId)
    End Sub

    Private Sub clienttreeviewClient_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles clienttreeviewClient.AfterSelect
        Dim tagSelected As ClientTreeView.ClientTreeView.tagClient = CType(e.Node.Tag, ClientTreeView.ClientTreeView.tagClient)
        m_ClientName = e.Node.Text
        If tagSelected.ClientType = "1" Then
            m_EmployerId = tagSelected.BusinessId
        Else
            m_EmployerId = tagSelected.ClientId
        End If
        SetEmployeeSelected(tagSelected.ClientType, tagSelected.ClientId)
    End Sub

    ''' <summary>
    ''' Makes ClientId the current client ("1" an employee, else a business) and fills the tabs,
    ''' menus and status bar for it in the current tax year.
    ''' </summary>
    Private Sub SetEmployeeSelected(ByVal ClientType As String, ByVal ClientId As Integer)
        m_ClientId = ClientId
        m_bIsEmployeeSelected = (ClientType = "1")
        daClientStatus.Fill(DsBenefits1.ClientStatus)
        RefreshBenefitsTable(ClientId)
        RefreshLoansTable(ClientId)
        RefreshAccommodationTable(ClientId)
        RefreshRelocationTable(ClientId)
        RefreshMileageTable(ClientId)
        RefreshCarsTable(ClientId)
        SetMenuEmployee(m_bIsEmployeeSelected, ClientId)
        ChangeTabControl(tabcontrolBenefits.SelectedTab.Name)
    End Sub

#Region "Refresh the benefit tabs"
    Private Sub RefreshBenefitsTable(ByVal ClientId As Integer)
        daGeneralBenefits.SelectCommand.Parameters("ClientID").Value = ClientId
        daGeneralBenefits.SelectCommand.Parameters("TaxYear").Value = m_taxYear
        RefillGrid(dgridGeneralBenefits, DsBenefits1.General, daGeneralBenefits)
    End Sub

    Private Sub RefreshLoansTable(ByVal ClientId As Integer)
        daLoanBenefits.SelectCommand.Parameters("ClientID").Value = ClientId
        daLoanBenefits.SelectCommand.Parameters("TaxYear").Value = m_taxYear
        RefillGrid(dgridLoanBenefits, DsBenefits1.Loans, daLoanBenefits)
    End Sub

    Private Sub RefreshAccommodationTable(ByVal ClientId As Integer)
        daAccommodation.SelectCommand.Parameters("ClientID").Value = ClientId
        daAccommodation.SelectCommand.Parameters("TaxYear").Value = m_taxYear
        RefillGrid(dgridAccom, DsBenefits1.AccommodationRecords, daAccommodation)
    End Sub

    Private Sub RefreshRelocationTable(ByVal ClientId As Integer)
        daRelocation.SelectCommand.Parameters("ClientId").Value = ClientId
        daRelocation.SelectCommand.Parameters("TaxYear").Value = m_taxYear
        RefillGrid(dgridRelocation, DsBenefits1.Relocation, daRelocation)
    End Sub

    Private Sub RefreshMileageTable(ByVal ClientId As Integer)
        daMileage.SelectCommand.Parameters("ClientId").Value = ClientId
        daMileage.SelectCommand.Parameters("TaxYear").Value = m_taxYear
        RefillGrid(dgridMileage, DsBenefits1.Mileage, daMileage)
    End Sub

    ''' <summary>
    ''' An employee's car allocations (Cars tab), or a business's own cars (BusinessCars).
    ''' </summary>
    Private Sub RefreshCarsTable(ByVal ClientId As Integer)
        daClientCars.SelectCommand.Parameters("ClientId").Value = ClientId
        daBusinessCars.SelectCommand.Parameters("BusinessId").Value = ClientId
        ' The other view's table is emptied.
        RefillGrid(dgridCars, DsBenefits1.Cars, If(m_bIsEmployeeSelected, daClientCars, Nothing))
        RefillGrid(dgridBusinessCars, DsBenefits1.BusinessCars, If(m_bIsEmployeeSelected, Nothing, daBusinessCars))
    End Sub

    ''' <summary>
    ''' Reads a tab's rows again (with no adapter, empties them) with the grid unbound meanwhile.
    ''' Mono's DataGrid throws inside its CurrentCell setter when its table is emptied or refilled
    ''' while bound, and from then on ignores the CurrentCell that the edit and delete handlers read,
    ''' or keeps an empty row list that throws when the grid is entered. The selected rows are
    ''' dropped first: Mono's DataGrid keeps them by number past a refill and throws at the next
    ''' click when one is gone.
    ''' </summary>
    Private Sub RefillGrid(ByVal grid As DataGrid, ByVal table As DataTable, ByVal adapter As OleDb.OleDbDataAdapter)
        Dim sMember As String = grid.DataMember
        For i As Integer = 0 To table.Rows.Count - 1 : grid.UnSelect(i) : Next
        grid.SetDataBinding(Nothing, "")
        table.Clear()
        If adapter IsNot Nothing Then adapter.Fill(table)
        grid.SetDataBinding(DsBenefits1, sMember)
    End Sub
#End Region

    ''' <summary>
    ''' True when another copy of this program is running.
    ''' </summary>
    Private Function PreviousInstance() As Boolean
        Dim pCurrent As Process = Process.GetCurrentProcess()
        Return Process.GetProcessesByName(pCurrent.ProcessName).Length > 1
    End Function

    ''' <summary>
    ''' Reads the clients and rebuilds the tree: at load, and after clients were added, edited or
    ''' restored.
    ''' </summary>
    Private Sub ReloadClients()
        FillClientDataSet(objClient.GetClientTable(m_ProductCode, 0, True), 0, True)
        LoadTreeView()
    End Sub

    Private Sub backupRestore()
        Dim frmBackup As New frmBackupResore
        frmBackup.ShowDialog(Me)
        ' A restore replaces both data files, so everything shown is read again.
        DsBenefits1.ClientStatus.Clear()
        daClientStatus.Fill(DsBenefits1.ClientStatus)
        ReloadClients()
        If m_ClientId <> -1 Then SetEmployeeSelected(IIf(m_bIsEmployeeSelected, "1", "0"), m_ClientId)
    End Sub

    ''' <summary>
    ''' Builds the worksheets chosen in frmWorkSheetSelect for the current client and shows each.
    ''' Work sheet 3 is offered blank too, so it shows when the client has no vans.
    ''' </summary>
    Private Sub WorkSheets()
        If m_ClientId = -1 Then Exit Sub
        Dim frmSelect As New frmWorkSheetSelect
        If frmSelect.ShowDialog(Me) <> DialogResult.OK Then Exit Sub
        Dim objReports As New cReports(m_taxYear)
        If frmSelect.chkboxWorksheet1.Checked AndAlso objReports.GenerateWS1(m_ClientId, m_taxYear) Then CallReport(sWS1Report)
        If frmSelect.chkboxWorksheet2.Checked AndAlso objReports.GenerateWS2(m_ClientId, m_taxYear) Then CallReport(sWS2Report)
        If frmSelect.chkboxWorksheet3.Checked Then objReports.GenerateWS3(m_ClientId, m_taxYear) : CallReport(sWS3Report)
        If frmSelect.chkboxWorksheet4.Checked AndAlso objReports.GenerateWS4(m_ClientId, m_taxYear) Then CallReport(sWS4Report)
        If frmSelect.chkboxWorksheet5.Checked AndAlso objReports.GenerateWS5(m_ClientId, m_taxYear) Then CallReport(sWS5Report)
        If frmSelect.chkboxWorksheet6.Checked AndAlso objReports.GenerateWS6(m_ClientId, m_taxYear) Then CallReport(sWS6Report)
    End Sub

    Private Sub frmMain_Resize(ByVal sender As Object, ByVal e As System.EventArgs)
        ResizeColumns(dgridGeneralBenefits)
        ResizeColumns(dgridLoanBenefits)
        ResizeColumns(dgridCars)
        ResizeColumns(dgridBusinessCars)
        ResizeColumns(dgridMileage)
        ResizeColumns(dgridAccom)
        ResizeColumns(dgridRelocation)
    End Sub

#Region "File and Help menus"
    Private Sub mnuExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuExit.Click
        Me.Close()
    End Sub

    Private Sub mnuAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAbout.Click
        Dim frmAboutBox As New frmAbout
        frmAboutBox.ShowDialog(Me)
    End Sub
#End Region

#Region "Clients"
    Private Sub mnuAddClient_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAddClient.Click
        objClient.NewClient()
        ReloadClients()
    End Sub

    Private Sub mnuEditClient_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEditClient.Click
        If m_ClientId <> -1 Then
            objClient.EditClient(m_ClientId)
            ReloadClients()
        End If
    End Sub

    Private Sub mnuClientSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuClientSelect.Click
        Dim iClientId As Integer = objClient.ClientSelect(m_taxYear, statusPanel1)
        ReloadClients()
        If iClientId <> 0 Then clienttreeviewClient.SelectClient(iClientId)
    End Sub

    ''' <summary>
    ''' The buttons are told apart by their Tag; Reports and Benefits open their drop-down menus.
    ''' </summary>
    Private Sub toolbarMain_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles toolbarMain.ButtonClick
        Select Case CStr(e.Button.Tag)
            Case "3"
                WorkSheets()
            Case "4"
                Dim frmSupportBox As New frmSupport
                frmSupportBox.ShowDialog(Me)
            Case "5"
                Help.ShowHelp(Me, Globals.HelpPath & "p11d.chm")
            Case "6"
                objClient.NewClient(m_EmployerId)
                ReloadClients()
            Case "8"
                objClient.NewClient(0, 0)
                ReloadClients()
            Case "14"
                objClient.NewClient()
                ReloadClients()
        End Select
    End Sub
#End Region

End Class
