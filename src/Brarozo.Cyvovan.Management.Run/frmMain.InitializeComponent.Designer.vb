Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmMain))
        Me.mnuExit = New System.Windows.Forms.MenuItem()
        Me.mnuFile = New System.Windows.Forms.MenuItem()
        Me.MenuIBackup = New System.Windows.Forms.MenuItem()
        Me.MenuItem15 = New System.Windows.Forms.MenuItem()
        Me.MenuItem11 = New System.Windows.Forms.MenuItem()
        Me.MenuItem9 = New System.Windows.Forms.MenuItem()
        Me.mnuEdit = New System.Windows.Forms.MenuItem()
        Me.panelClients = New System.Windows.Forms.Panel()
        Me.txtClientSearch = New System.Windows.Forms.TextBox()
        Me.splitterClientSearch = New System.Windows.Forms.Splitter()
        Me.comboClientSelect = New System.Windows.Forms.ComboBox()
        Me.mnuHelp = New System.Windows.Forms.MenuItem()
        Me.mnuHelpContents = New System.Windows.Forms.MenuItem()
        Me.mnuHelpIndex = New System.Windows.Forms.MenuItem()
        Me.MenuItem10 = New System.Windows.Forms.MenuItem()
        Me.MnuUpdateNotes = New System.Windows.Forms.MenuItem()
        Me.MenuItem5 = New System.Windows.Forms.MenuItem()
        Me.mnuAbout = New System.Windows.Forms.MenuItem()
        Me.panelButtons = New System.Windows.Forms.Panel()
        Me.btnDeleteBenefit = New System.Windows.Forms.Button()
        Me.btnEditCar = New System.Windows.Forms.Button()
        Me.btnEditBenefit = New System.Windows.Forms.Button()
        Me.btnAddCar = New System.Windows.Forms.Button()
        Me.btnAddBenefit = New System.Windows.Forms.Button()
        Me.imagelistButtons = New System.Windows.Forms.ImageList(Me.components)
        Me.OleDbUpdateCommandClientBenefit = New System.Data.OleDb.OleDbCommand()
        Me.OleDbInsertCommandClientBenefit = New System.Data.OleDb.OleDbCommand()
        Me.clienttreeviewClient = New Brarozo.Cyvovan.ClientTreeView.ClientTreeView()
        Me.ctxmnuClienttreeView = New System.Windows.Forms.ContextMenu()
        Me.mnuAddClient = New System.Windows.Forms.MenuItem()
        Me.mnuEditClient = New System.Windows.Forms.MenuItem()
        Me.splitterVertical = New System.Windows.Forms.Splitter()
        Me.tabcontrolBenefits = New System.Windows.Forms.TabControl()
        Me.tabGeneralBenefit = New System.Windows.Forms.TabPage()
        Me.dgridGeneralBenefits = New System.Windows.Forms.DataGrid()
        Me.ctxtmnuBenefits = New System.Windows.Forms.ContextMenu()
        Me.mnuitemNew = New System.Windows.Forms.MenuItem()
        Me.mnuitemEdit = New System.Windows.Forms.MenuItem()
        Me.DsBenefits1 = New dsBenefits()
        Me.DataGridTableStyle2 = New System.Windows.Forms.DataGridTableStyle()
        Me.DataGridTextBoxColumn5 = New System.Windows.Forms.DataGridTextBoxColumn()
        Me.DataGridTextBoxColumn6 = New System.Windows.Forms.DataGridTextBoxColumn()
        Me.DataGridTextBoxColumn7 = New System.Windows.Forms.DataGridTextBoxColumn()
        Me.DataGridTextBoxColumn8 = New System.Windows.Forms.DataGridTextBoxColumn()
        Me.tabCars = New System.Windows.Forms.TabPage()
        Me.ctxmnuCars = New System.Windows.Forms.ContextMenu()
        Me.mnuAddAllocation = New System.Windows.Forms.MenuItem()
        Me.mnuEditAllocation = New System.Windows.Forms.MenuItem()
        Me.mnuAddCar = New System.Windows.Forms.MenuItem()
        Me.mnuEditCar = New System.Windows.Forms.MenuItem()
        Me.dgridBusinessCars = New System.Windows.Forms.DataGrid()
        Me.dgridstylesBusinessCars = New System.Windows.Forms.DataGridTableStyle()
        Me.DataGridTextBoxColumnReg = New System.Windows.Forms.DataGridTextBoxColumn()
        Me.DataGridTextBoxColumnDescription = New System.Windows.Forms.DataGridTextBoxColumn()
        Me.DataGridTextBoxColumnMake = New System.Windows.Forms.DataGridTextBoxColumn()
        Me.DataGridTextBoxColumnModel = New System.Windows.Forms.DataGridTextBoxColumn()
        Me.dgridCars = New System.Windows.Forms.DataGrid()
        Me.dgridstylesCars = New System.Windows.Forms.DataGridTableStyle()
        Me.DataGridTextBoxColumn10 = New System.Windows.Forms.DataGridTextBoxColumn()
        Me.DataGridTextBoxColumn11 = New System.Windows.Forms.DataGridTextBoxColumn()
        Me.DataGridTextBoxColumn12 = New System.Windows.Forms.DataGridTextBoxColumn()
        Me.DataGridTextBoxColumn13 = New System.Windows.Forms.DataGridTextBoxColumn()
        Me.tabRelocation = New System.Windows.Forms.TabPage()
        Me.dgridRelocation = New System.Windows.Forms.DataGrid()
        Me.ctxmnuRelocation = New System.Windows.Forms.ContextMenu()
        Me.mnuAddRelocation = New System.Windows.Forms.MenuItem()
        Me.mnuEditRelocation = New System.Windows.Forms.MenuItem()
        Me.dridstyleRelocation = New System.Windows.Forms.DataGridTableStyle()
        Me.DataGridTextBoxGross = New System.Windows.Forms.DataGridTextBoxColumn()
        Me.DataGridTextBoxCostEmployer = New System.Windows.Forms.DataGridTextBoxColumn()
        Me.DataGridTextBoxCostEmployee = New System.Windows.Forms.DataGridTextBoxColumn()
        Me.DataGridTextBoxCostAccom = New System.Windows.Forms.DataGridTextBoxColumn()
        Me.DataGridTextBoxQualExpenses = New System.Windows.Forms.DataGridTextBoxColumn()
        Me.tabMileage = New System.Windows.Forms.TabPage()
        Me.ctxmnuMileage = New System.Windows.Forms.ContextMenu()
        Me.mnuAddMileage = New System.Windows.Forms.MenuItem()
        Me.mnuEditMileage = New System.Windows.Forms.MenuItem()
        Me.dgridMileage = New System.Windows.Forms.DataGrid()
        Me.dridstylesMileage = New System.Windows.Forms.DataGridTableStyle()
        Me.DataGridTextBoxVehicleType = New System.Windows.Forms.DataGridTextBoxColumn()
        Me.DataGridTextBoxAllowance = New System.Windows.Forms.DataGridTextBoxColumn()
        Me.DataGridTextBoxBusinessMiles = New System.Windows.Forms.DataGridTextBoxColumn()
        Me.DataGridTextBoxTotalPassengerMiles = New System.Windows.Forms.DataGridTextBoxColumn()
        Me.DataGridTextBoxTotalPasengerPayments = New System.Windows.Forms.DataGridTextBoxColumn()
        Me.DataGridTextBoxTaxDeducted = New System.Windows.Forms.DataGridTextBoxColumn()
        Me.tabLoanBenefits = New System.Windows.Forms.TabPage()
        Me.dgridLoanBenefits = New System.Windows.Forms.DataGrid()
        Me.ctxtmnuLoanBenefits = New System.Windows.Forms.ContextMenu()
        Me.mnuitemAddLoan = New System.Windows.Forms.MenuItem()
        Me.mnuitemEditLoan = New System.Windows.Forms.MenuItem()
        Me.dgridstyleLoans = New System.Windows.Forms.DataGridTableStyle()
        Me.columnBorrowers = New System.Windows.Forms.DataGridTextBoxColumn()
        Me.columnOutstandingMade = New System.Windows.Forms.DataGridTextBoxColumn()
        Me.columnOutstandingDischarged = New System.Windows.Forms.DataGridTextBoxColumn()
        Me.columnInterestPaid = New System.Windows.Forms.DataGridTextBoxColumn()
        Me.columnCashEquivalent = New System.Windows.Forms.DataGridTextBoxColumn()
        Me.tabAccommodation = New System.Windows.Forms.TabPage()
        Me.ctxmnuAccom = New System.Windows.Forms.ContextMenu()
        Me.mnuAddAccom = New System.Windows.Forms.MenuItem()
        Me.mnuEditAccom = New System.Windows.Forms.MenuItem()
        Me.dgridAccom = New System.Windows.Forms.DataGrid()
        Me.dgridstyleAccom = New System.Windows.Forms.DataGridTableStyle()
        Me.DataGridTextBoxAddress = New System.Windows.Forms.DataGridTextBoxColumn()
        Me.DataGridTextBoxDescription = New System.Windows.Forms.DataGridTextBoxColumn()
        Me.DataGridTextBoxFromDate = New System.Windows.Forms.DataGridTextBoxColumn()
        Me.DataGridTextBoxToDate = New System.Windows.Forms.DataGridTextBoxColumn()
        Me.DataGridTextBoxAnnualValue = New System.Windows.Forms.DataGridTextBoxColumn()
        Me.ctxmnuBusinessCar = New System.Windows.Forms.ContextMenu()
        Me.mnuBusinessAddCar = New System.Windows.Forms.MenuItem()
        Me.mnuBusinessEditCar = New System.Windows.Forms.MenuItem()
        Me.ctxmnuVans = New System.Windows.Forms.ContextMenu()
        Me.mnuAddVan = New System.Windows.Forms.MenuItem()
        Me.mnuEditVan = New System.Windows.Forms.MenuItem()
        Me.DsAdjustments1 = New dsAdjustments()
        Me.statusPanel2 = New System.Windows.Forms.StatusBarPanel()
        Me.toolbarMain = New System.Windows.Forms.ToolBar()
        Me.toolbarbtnBenefits = New System.Windows.Forms.ToolBarButton()
        Me.ctxtmnuAllBenefits = New System.Windows.Forms.ContextMenu()
        Me.mnuitemAddGeneral = New System.Windows.Forms.MenuItem()
        Me.mnuitemAddLoanBenefit = New System.Windows.Forms.MenuItem()
        Me.mnuitemAddCar = New System.Windows.Forms.MenuItem()
        Me.mnuitemAddMileage = New System.Windows.Forms.MenuItem()
        Me.mnuitemAddAccommodation = New System.Windows.Forms.MenuItem()
        Me.mnuitemAddRelocation = New System.Windows.Forms.MenuItem()
        Me.toolbarbtnSeparator = New System.Windows.Forms.ToolBarButton()
        Me.toolbarbtnWorkSheets = New System.Windows.Forms.ToolBarButton()
        Me.toolbarbtnSeparator2 = New System.Windows.Forms.ToolBarButton()
        Me.toolbarbtnReports = New System.Windows.Forms.ToolBarButton()
        Me.ctxmnuReports = New System.Windows.Forms.ContextMenu()
        Me.mnuP11dreport = New System.Windows.Forms.MenuItem()
        Me.mnuitemP11dbReport = New System.Windows.Forms.MenuItem()
        Me.mnuitemP46CarReport = New System.Windows.Forms.MenuItem()
        Me.menuitemP9dReport = New System.Windows.Forms.MenuItem()
        Me.toolbarbtnseparator3 = New System.Windows.Forms.ToolBarButton()
        Me.ToolBarBtnAddEmployee = New System.Windows.Forms.ToolBarButton()
        Me.toolbarbtnSeparator4 = New System.Windows.Forms.ToolBarButton()
        Me.ToolBarbtnAddCompany = New System.Windows.Forms.ToolBarButton()
        Me.ToolBarSeperator5 = New System.Windows.Forms.ToolBarButton()
        Me.toolbarbtnSupport = New System.Windows.Forms.ToolBarButton()
        Me.ToolBarSeperator6 = New System.Windows.Forms.ToolBarButton()
        Me.toolbarbtnHelp = New System.Windows.Forms.ToolBarButton()
        Me.ToolBarSeperator7 = New System.Windows.Forms.ToolBarButton()
        Me.ToolBarBtnAddClient = New System.Windows.Forms.ToolBarButton()
        Me.imagelistToolbar = New System.Windows.Forms.ImageList(Me.components)
        Me.OleDbSelectBenefits = New System.Data.OleDb.OleDbCommand()
        Me.mnuAdd = New System.Windows.Forms.MenuItem()
        Me.statusPanel1 = New System.Windows.Forms.StatusBarPanel()
        Me.OleDbDeleteCommandClientBenefit = New System.Data.OleDb.OleDbCommand()
        Me.statusMain = New System.Windows.Forms.StatusBar()
        Me.OleDbSelectCommandBenefit = New System.Data.OleDb.OleDbCommand()
        Me.mnuMain = New System.Windows.Forms.MainMenu()
        Me.menuEdit = New System.Windows.Forms.MenuItem()
        Me.mnuClientSelect = New System.Windows.Forms.MenuItem()
        Me.mnuP9dStatus = New System.Windows.Forms.MenuItem()
        Me.mnuP11dStatus = New System.Windows.Forms.MenuItem()
        Me.mnuNoDetailsStatus = New System.Windows.Forms.MenuItem()
        Me.mnuInProgreeStatus = New System.Windows.Forms.MenuItem()
        Me.mnuFinishedStatus = New System.Windows.Forms.MenuItem()
        Me.mnuSentToEmployeeStatus = New System.Windows.Forms.MenuItem()
        Me.mnuAdjustments = New System.Windows.Forms.MenuItem()
        Me.mnuMileageRates = New System.Windows.Forms.MenuItem()
        Me.mnuReports = New System.Windows.Forms.MenuItem()
        Me.mnuP11d = New System.Windows.Forms.MenuItem()
        Me.mnuP9d = New System.Windows.Forms.MenuItem()
        Me.mnuP11db = New System.Windows.Forms.MenuItem()
        Me.mnuP46 = New System.Windows.Forms.MenuItem()
        Me.mnuS198Claim = New System.Windows.Forms.MenuItem()
        Me.mnuS336Claim = New System.Windows.Forms.MenuItem()
        Me.mnuS232Claim = New System.Windows.Forms.MenuItem()
        Me.MenuItem6 = New System.Windows.Forms.MenuItem()
        Me.MenuItem12 = New System.Windows.Forms.MenuItem()
        Me.mnuOtherReport1 = New System.Windows.Forms.MenuItem()
        Me.mnuOtherReport2 = New System.Windows.Forms.MenuItem()
        Me.MenuItem13 = New System.Windows.Forms.MenuItem()
        Me.mnuPrintBlank = New System.Windows.Forms.MenuItem()
        Me.mnuBlankP11D = New System.Windows.Forms.MenuItem()
        Me.mnuBlankP9D = New System.Windows.Forms.MenuItem()
        Me.mnuBlankP11Db = New System.Windows.Forms.MenuItem()
        Me.mnuBlankP46Car = New System.Windows.Forms.MenuItem()
        Me.MenuItem8 = New System.Windows.Forms.MenuItem()
        Me.mnuWorksheets = New System.Windows.Forms.MenuItem()
        Me.MenuItem7 = New System.Windows.Forms.MenuItem()
        Me.mnuP11dStatusReport = New System.Windows.Forms.MenuItem()
        Me.mnuUtils = New System.Windows.Forms.MenuItem()
        Me.mnuLicencing = New System.Windows.Forms.MenuItem()
        Me.mnuBringForward = New System.Windows.Forms.MenuItem()
        Me.mnuTaxYear = New System.Windows.Forms.MenuItem()
        Me.mnuTaxYear2003 = New System.Windows.Forms.MenuItem()
        Me.mnuTaxYear2004 = New System.Windows.Forms.MenuItem()
        Me.mnuTaxYear2005 = New System.Windows.Forms.MenuItem()
        Me.mnuTaxYear2006 = New System.Windows.Forms.MenuItem()
        Me.mnuTaxYear2007 = New System.Windows.Forms.MenuItem()
        Me.mnuTaxYear2008 = New System.Windows.Forms.MenuItem()
        Me.mnuTaxYear2009 = New System.Windows.Forms.MenuItem()
        Me.mnuTaxYear2010 = New System.Windows.Forms.MenuItem()
        Me.mnuTaxYear2011 = New System.Windows.Forms.MenuItem()
        Me.mnuTaxYear2012 = New System.Windows.Forms.MenuItem()
        Me.mnuTaxYear2013 = New System.Windows.Forms.MenuItem()
        Me.mnuTaxYear2014 = New System.Windows.Forms.MenuItem()
        Me.mnuSort = New System.Windows.Forms.MenuItem()
        Me.mnuSortSF = New System.Windows.Forms.MenuItem()
        Me.mnuSortSFT = New System.Windows.Forms.MenuItem()
        Me.mnuSortTFS = New System.Windows.Forms.MenuItem()
        Me.MenuItem1 = New System.Windows.Forms.MenuItem()
        Me.MenuItem2 = New System.Windows.Forms.MenuItem()
        Me.MenuItem3 = New System.Windows.Forms.MenuItem()
        Me.MenuItem4 = New System.Windows.Forms.MenuItem()
        Me.OleDbCommandAllClientsBenefits = New System.Data.OleDb.OleDbCommand()
        Me.daGeneralBenefits = New System.Data.OleDb.OleDbDataAdapter()
        Me.OleDbSelectGeneralBenefits = New System.Data.OleDb.OleDbCommand()
        Me.OleDbConnectionP11d = New System.Data.OleDb.OleDbConnection()
        Me.OleDbConnectionCentralDB = New System.Data.OleDb.OleDbConnection()
        Me.daLoanBenefits = New System.Data.OleDb.OleDbDataAdapter()
        Me.OleDbSelectLoans = New System.Data.OleDb.OleDbCommand()
        Me.daClientStatus = New System.Data.OleDb.OleDbDataAdapter()
        Me.OleDbDeleteClientStatus = New System.Data.OleDb.OleDbCommand()
        Me.OleDbInsertClientStatus = New System.Data.OleDb.OleDbCommand()
        Me.OleDbSelectClientStatus = New System.Data.OleDb.OleDbCommand()
        Me.OleDbUpdateClientStatus = New System.Data.OleDb.OleDbCommand()
        Me.daClientCars = New System.Data.OleDb.OleDbDataAdapter()
        Me.OleDbSelectCars = New System.Data.OleDb.OleDbCommand()
        Me.daCompanyEmployees = New System.Data.OleDb.OleDbDataAdapter()
        Me.OleDbSelectCompanyEmployees = New System.Data.OleDb.OleDbCommand()
        Me.daEmployeesCars = New System.Data.OleDb.OleDbDataAdapter()
        Me.OleDbSelectEmployeesCars = New System.Data.OleDb.OleDbCommand()
        Me.daMileage = New System.Data.OleDb.OleDbDataAdapter()
        Me.OleDbSelectCommand1 = New System.Data.OleDb.OleDbCommand()
        Me.daAccommodation = New System.Data.OleDb.OleDbDataAdapter()
        Me.OleDbSelectAccommodation = New System.Data.OleDb.OleDbCommand()
        Me.daRelocation = New System.Data.OleDb.OleDbDataAdapter()
        Me.OleDbSelectRelocation = New System.Data.OleDb.OleDbCommand()
        Me.statusPanelClient1 = New System.Windows.Forms.StatusBarPanel()
        Me.statusbarClient = New System.Windows.Forms.StatusBar()
        Me.daBusinessCars = New System.Data.OleDb.OleDbDataAdapter()
        Me.OleDbSelectBusinessCars = New System.Data.OleDb.OleDbCommand()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnP9D = New System.Windows.Forms.Button()
        Me.btnP46 = New System.Windows.Forms.Button()
        Me.btnP11Db = New System.Windows.Forms.Button()
        Me.btnP11D = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.panelClients.SuspendLayout()
        Me.panelButtons.SuspendLayout()
        Me.tabcontrolBenefits.SuspendLayout()
        Me.tabGeneralBenefit.SuspendLayout()
        CType(Me.dgridGeneralBenefits, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsBenefits1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabCars.SuspendLayout()
        CType(Me.dgridBusinessCars, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgridCars, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabRelocation.SuspendLayout()
        CType(Me.dgridRelocation, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabMileage.SuspendLayout()
        CType(Me.dgridMileage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabLoanBenefits.SuspendLayout()
        CType(Me.dgridLoanBenefits, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabAccommodation.SuspendLayout()
        CType(Me.dgridAccom, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsAdjustments1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.statusPanel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.statusPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.statusPanelClient1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'mnuExit
        '
        Me.mnuExit.Index = 4
        Me.mnuExit.Text = "E&xit"
        '
        'mnuFile
        '
        Me.mnuFile.Index = 0
        Me.mnuFile.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuIBackup, Me.MenuItem15, Me.MenuItem11, Me.MenuItem9, Me.mnuExit})
        Me.mnuFile.Text = "&File"
        '
        'MenuIBackup
        '
        Me.MenuIBackup.Index = 0
        Me.MenuIBackup.Text = "&Backup and Restore"
        '
        'MenuItem15
        '
        Me.MenuItem15.Index = 1
        Me.MenuItem15.Text = "-"
        '
        'MenuItem11
        '
        Me.MenuItem11.Index = 2
        Me.MenuItem11.Text = "&Change Product Password"
        '
        'MenuItem9
        '
        Me.MenuItem9.Index = 3
        Me.MenuItem9.Text = "-"
        '
        'mnuEdit
        '
        Me.mnuEdit.Index = -1
        Me.mnuEdit.Text = "Edit current"
        '
        'panelClients
        '
        Me.panelClients.BackColor = System.Drawing.SystemColors.ControlDark
        Me.panelClients.Controls.Add(Me.txtClientSearch)
        Me.panelClients.Controls.Add(Me.splitterClientSearch)
        Me.panelClients.Controls.Add(Me.comboClientSelect)
        Me.panelClients.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.panelClients.Location = New System.Drawing.Point(2, 479)
        Me.panelClients.Name = "panelClients"
        Me.panelClients.Size = New System.Drawing.Size(892, 24)
        Me.panelClients.TabIndex = 26
        '
        'txtClientSearch
        '
        Me.txtClientSearch.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtClientSearch.Location = New System.Drawing.Point(195, 0)
        Me.txtClientSearch.Name = "txtClientSearch"
        Me.txtClientSearch.Size = New System.Drawing.Size(697, 20)
        Me.txtClientSearch.TabIndex = 1
        Me.txtClientSearch.Text = ""
        Me.txtClientSearch.Visible = False
        '
        'splitterClientSearch
        '
        Me.splitterClientSearch.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.splitterClientSearch.Location = New System.Drawing.Point(192, 0)
        Me.splitterClientSearch.Name = "splitterClientSearch"
        Me.splitterClientSearch.Size = New System.Drawing.Size(3, 24)
        Me.splitterClientSearch.TabIndex = 2
        Me.splitterClientSearch.TabStop = False
        '
        'comboClientSelect
        '
        Me.comboClientSelect.Dock = System.Windows.Forms.DockStyle.Left
        Me.comboClientSelect.ItemHeight = 13
        Me.comboClientSelect.Location = New System.Drawing.Point(0, 0)
        Me.comboClientSelect.Name = "comboClientSelect"
        Me.comboClientSelect.Size = New System.Drawing.Size(192, 21)
        Me.comboClientSelect.TabIndex = 0
        Me.comboClientSelect.Visible = False
        '
        'mnuHelp
        '
        Me.mnuHelp.Index = 4
        Me.mnuHelp.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuHelpContents, Me.mnuHelpIndex, Me.MenuItem10, Me.MnuUpdateNotes, Me.MenuItem5, Me.mnuAbout})
        Me.mnuHelp.Text = "&Help"
        '
        'mnuHelpContents
        '
        Me.mnuHelpContents.Index = 0
        Me.mnuHelpContents.Shortcut = System.Windows.Forms.Shortcut.F1
        Me.mnuHelpContents.Text = "&Contents..."
        '
        'mnuHelpIndex
        '
        Me.mnuHelpIndex.Index = 1
        Me.mnuHelpIndex.Text = "&Index..."
        '
        'MenuItem10
        '
        Me.MenuItem10.Index = 2
        Me.MenuItem10.Text = "-"
        '
        'MnuUpdateNotes
        '
        Me.MnuUpdateNotes.Index = 3
        Me.MnuUpdateNotes.Text = "&Updates"
        '
        'MenuItem5
        '
        Me.MenuItem5.Index = 4
        Me.MenuItem5.Text = "-"
        '
        'mnuAbout
        '
        Me.mnuAbout.Index = 5
        Me.mnuAbout.Text = "Text Comes from AssemblyInfo"
        '
        'panelButtons
        '
        Me.panelButtons.BackColor = System.Drawing.SystemColors.Control
        Me.panelButtons.Controls.Add(Me.btnDeleteBenefit)
        Me.panelButtons.Controls.Add(Me.btnEditCar)
        Me.panelButtons.Controls.Add(Me.btnEditBenefit)
        Me.panelButtons.Controls.Add(Me.btnAddCar)
        Me.panelButtons.Controls.Add(Me.btnAddBenefit)
        Me.panelButtons.Dock = System.Windows.Forms.DockStyle.Top
        Me.panelButtons.Location = New System.Drawing.Point(196, 99)
        Me.panelButtons.Name = "panelButtons"
        Me.panelButtons.Size = New System.Drawing.Size(698, 37)
        Me.panelButtons.TabIndex = 23
        Me.panelButtons.TabStop = True
        '
        'btnDeleteBenefit
        '
        Me.btnDeleteBenefit.BackColor = System.Drawing.Color.Silver
        Me.btnDeleteBenefit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnDeleteBenefit.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnDeleteBenefit.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnDeleteBenefit.Location = New System.Drawing.Point(240, 5)
        Me.btnDeleteBenefit.Name = "btnDeleteBenefit"
        Me.btnDeleteBenefit.Size = New System.Drawing.Size(112, 28)
        Me.btnDeleteBenefit.TabIndex = 2
        Me.btnDeleteBenefit.Text = "&Delete Benefit"
        '
        'btnEditCar
        '
        Me.btnEditCar.BackColor = System.Drawing.Color.Silver
        Me.btnEditCar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnEditCar.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnEditCar.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnEditCar.Location = New System.Drawing.Point(472, 5)
        Me.btnEditCar.Name = "btnEditCar"
        Me.btnEditCar.Size = New System.Drawing.Size(112, 28)
        Me.btnEditCar.TabIndex = 3
        Me.btnEditCar.Text = "&Edit Car"
        Me.btnEditCar.Visible = False
        '
        'btnEditBenefit
        '
        Me.btnEditBenefit.BackColor = System.Drawing.Color.Silver
        Me.btnEditBenefit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnEditBenefit.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnEditBenefit.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnEditBenefit.Location = New System.Drawing.Point(124, 5)
        Me.btnEditBenefit.Name = "btnEditBenefit"
        Me.btnEditBenefit.Size = New System.Drawing.Size(112, 28)
        Me.btnEditBenefit.TabIndex = 1
        Me.btnEditBenefit.Text = "Edit &Benefit"
        '
        'btnAddCar
        '
        Me.btnAddCar.BackColor = System.Drawing.Color.Silver
        Me.btnAddCar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAddCar.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnAddCar.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnAddCar.Location = New System.Drawing.Point(356, 5)
        Me.btnAddCar.Name = "btnAddCar"
        Me.btnAddCar.Size = New System.Drawing.Size(112, 28)
        Me.btnAddCar.TabIndex = 4
        Me.btnAddCar.Text = "Add &Car"
        Me.btnAddCar.Visible = False
        '
        'btnAddBenefit
        '
        Me.btnAddBenefit.BackColor = System.Drawing.Color.Silver
        Me.btnAddBenefit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAddBenefit.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnAddBenefit.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnAddBenefit.Location = New System.Drawing.Point(8, 5)
        Me.btnAddBenefit.Name = "btnAddBenefit"
        Me.btnAddBenefit.Size = New System.Drawing.Size(112, 28)
        Me.btnAddBenefit.TabIndex = 0
        Me.btnAddBenefit.Text = "&Add Benefit"
        '
        'imagelistButtons
        '
        Me.imagelistButtons.ImageSize = New System.Drawing.Size(52, 52)
        Me.imagelistButtons.ImageStream = CType(resources.GetObject("imagelistButtons.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imagelistButtons.TransparentColor = System.Drawing.Color.Transparent
        '
        'OleDbUpdateCommandClientBenefit
        '
        Me.OleDbUpdateCommandClientBenefit.CommandText = "UPDATE ClientBenefit SET Amount = ?, Benefit_id = ?, Benefit_number = ?, Client_id" & _
            " = ?, [Date] = ? WHERE (Benefit_number = ?) AND (Amount = ? OR ? IS NULL AND Amo" & _
            "unt IS NULL) AND ([Date] = ? OR ? IS NULL AND [Date] IS NULL)"
        Me.OleDbUpdateCommandClientBenefit.Parameters.Add(New System.Data.OleDb.OleDbParameter("Amount", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "Amount", System.Data.DataRowVersion.Current, Nothing))
        Me.OleDbUpdateCommandClientBenefit.Parameters.Add(New System.Data.OleDb.OleDbParameter("Benefit_id", System.Data.OleDb.OleDbType.Integer, 0, System.Data.ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "Benefit_id", System.Data.DataRowVersion.Current, Nothing))
        Me.OleDbUpdateCommandClientBenefit.Parameters.Add(New System.Data.OleDb.OleDbParameter("Benefit_number", System.Data.OleDb.OleDbType.Integer, 0, System.Data.ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "Benefit_number", System.Data.DataRowVersion.Current, Nothing))
        Me.OleDbUpdateCommandClientBenefit.Parameters.Add(New System.Data.OleDb.OleDbParameter("Client_id", System.Data.OleDb.OleDbType.Integer, 0, System.Data.ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "Client_id", System.Data.DataRowVersion.Current, Nothing))
        Me.OleDbUpdateCommandClientBenefit.Parameters.Add(New System.Data.OleDb.OleDbParameter("Date", System.Data.OleDb.OleDbType.DBDate, 0, "Date"))
        Me.OleDbUpdateCommandClientBenefit.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Benefit_number", System.Data.OleDb.OleDbType.Integer, 0, System.Data.ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "Benefit_number", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommandClientBenefit.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Amount", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "Amount", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommandClientBenefit.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Amount1", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "Amount", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommandClientBenefit.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Date", System.Data.OleDb.OleDbType.DBDate, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Date", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommandClientBenefit.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Date1", System.Data.OleDb.OleDbType.DBDate, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Date", System.Data.DataRowVersion.Original, Nothing))
        '
        'OleDbInsertCommandClientBenefit
        '
        Me.OleDbInsertCommandClientBenefit.CommandText = "INSERT INTO ClientBenefit(Amount, Benefit_id, Benefit_number, Client_id, [Date]) V" & _
            "ALUES (?, ?, ?, ?, ?)"
        Me.OleDbInsertCommandClientBenefit.Parameters.Add(New System.Data.OleDb.OleDbParameter("Amount", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "Amount", System.Data.DataRowVersion.Current, Nothing))
        Me.OleDbInsertCommandClientBenefit.Parameters.Add(New System.Data.OleDb.OleDbParameter("Benefit_id", System.Data.OleDb.OleDbType.Integer, 0, System.Data.ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "Benefit_id", System.Data.DataRowVersion.Current, Nothing))
        Me.OleDbInsertCommandClientBenefit.Parameters.Add(New System.Data.OleDb.OleDbParameter("Benefit_number", System.Data.OleDb.OleDbType.Integer, 0, System.Data.ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "Benefit_number", System.Data.DataRowVersion.Current, Nothing))
        Me.OleDbInsertCommandClientBenefit.Parameters.Add(New System.Data.OleDb.OleDbParameter("Client_id", System.Data.OleDb.OleDbType.Integer, 0, System.Data.ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "Client_id", System.Data.DataRowVersion.Current, Nothing))
        Me.OleDbInsertCommandClientBenefit.Parameters.Add(New System.Data.OleDb.OleDbParameter("Date", System.Data.OleDb.OleDbType.DBDate, 0, "Date"))
        '
        'clienttreeviewClient
        '
        Me.clienttreeviewClient.Dock = System.Windows.Forms.DockStyle.Left
        Me.clienttreeviewClient.HideSelection = False
        Me.clienttreeviewClient.ImageIndex = -1
        Me.clienttreeviewClient.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.clienttreeviewClient.Indent = 0
        Me.clienttreeviewClient.ItemHeight = 16
        Me.clienttreeviewClient.Location = New System.Drawing.Point(2, 78)
        Me.clienttreeviewClient.Name = "clienttreeviewClient"
        Me.clienttreeviewClient.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.clienttreeviewClient.SelectedImageIndex = -1
        Me.clienttreeviewClient.Size = New System.Drawing.Size(190, 401)
        Me.clienttreeviewClient.Sorted = True
        Me.clienttreeviewClient.TabIndex = 25
        '
        'ctxmnuClienttreeView
        '
        Me.ctxmnuClienttreeView.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuAddClient, Me.mnuEditClient})
        Me.ctxmnuClienttreeView.RightToLeft = System.Windows.Forms.RightToLeft.No
        '
        'mnuAddClient
        '
        Me.mnuAddClient.Index = 0
        Me.mnuAddClient.Text = "&Add Client"
        '
        'mnuEditClient
        '
        Me.mnuEditClient.Index = 1
        Me.mnuEditClient.Text = "&Edit Client"
        '
        'splitterVertical
        '
        Me.splitterVertical.Cursor = System.Windows.Forms.Cursors.VSplit
        Me.splitterVertical.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.splitterVertical.Location = New System.Drawing.Point(192, 78)
        Me.splitterVertical.Name = "splitterVertical"
        Me.splitterVertical.Size = New System.Drawing.Size(4, 401)
        Me.splitterVertical.TabIndex = 30
        Me.splitterVertical.TabStop = False
        '
        'tabcontrolBenefits
        '
        Me.tabcontrolBenefits.Controls.Add(Me.tabGeneralBenefit)
        Me.tabcontrolBenefits.Controls.Add(Me.tabCars)
        Me.tabcontrolBenefits.Controls.Add(Me.tabRelocation)
        Me.tabcontrolBenefits.Controls.Add(Me.tabMileage)
        Me.tabcontrolBenefits.Controls.Add(Me.tabLoanBenefits)
        Me.tabcontrolBenefits.Controls.Add(Me.tabAccommodation)
        Me.tabcontrolBenefits.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabcontrolBenefits.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.tabcontrolBenefits.ItemSize = New System.Drawing.Size(50, 18)
        Me.tabcontrolBenefits.Location = New System.Drawing.Point(196, 136)
        Me.tabcontrolBenefits.Name = "tabcontrolBenefits"
        Me.tabcontrolBenefits.Padding = New System.Drawing.Point(0, 0)
        Me.tabcontrolBenefits.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tabcontrolBenefits.SelectedIndex = 0
        Me.tabcontrolBenefits.Size = New System.Drawing.Size(570, 343)
        Me.tabcontrolBenefits.TabIndex = 24
        '
        'tabGeneralBenefit
        '
        Me.tabGeneralBenefit.Controls.Add(Me.dgridGeneralBenefits)
        Me.tabGeneralBenefit.Location = New System.Drawing.Point(4, 22)
        Me.tabGeneralBenefit.Name = "tabGeneralBenefit"
        Me.tabGeneralBenefit.Size = New System.Drawing.Size(562, 317)
        Me.tabGeneralBenefit.TabIndex = 2
        Me.tabGeneralBenefit.Text = "General Benefits"
        Me.tabGeneralBenefit.Visible = False
        '
        'dgridGeneralBenefits
        '
        Me.dgridGeneralBenefits.AllowNavigation = False
        Me.dgridGeneralBenefits.AllowSorting = False
        Me.dgridGeneralBenefits.AlternatingBackColor = System.Drawing.Color.LightGray
        Me.dgridGeneralBenefits.BackColor = System.Drawing.Color.Gainsboro
        Me.dgridGeneralBenefits.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.dgridGeneralBenefits.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgridGeneralBenefits.CaptionBackColor = System.Drawing.Color.LightSteelBlue
        Me.dgridGeneralBenefits.CaptionForeColor = System.Drawing.Color.MidnightBlue
        Me.dgridGeneralBenefits.ContextMenu = Me.ctxtmnuBenefits
        Me.dgridGeneralBenefits.DataMember = "General"
        Me.dgridGeneralBenefits.DataSource = Me.DsBenefits1
        Me.dgridGeneralBenefits.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgridGeneralBenefits.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.dgridGeneralBenefits.ForeColor = System.Drawing.Color.Black
        Me.dgridGeneralBenefits.GridLineColor = System.Drawing.Color.DimGray
        Me.dgridGeneralBenefits.GridLineStyle = System.Windows.Forms.DataGridLineStyle.None
        Me.dgridGeneralBenefits.HeaderBackColor = System.Drawing.Color.MidnightBlue
        Me.dgridGeneralBenefits.HeaderFont = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.dgridGeneralBenefits.HeaderForeColor = System.Drawing.Color.White
        Me.dgridGeneralBenefits.LinkColor = System.Drawing.Color.MidnightBlue
        Me.dgridGeneralBenefits.Location = New System.Drawing.Point(0, 0)
        Me.dgridGeneralBenefits.Name = "dgridGeneralBenefits"
        Me.dgridGeneralBenefits.ParentRowsBackColor = System.Drawing.Color.DarkGray
        Me.dgridGeneralBenefits.ParentRowsForeColor = System.Drawing.Color.Black
        Me.dgridGeneralBenefits.ReadOnly = True
        Me.dgridGeneralBenefits.RowHeadersVisible = False
        Me.dgridGeneralBenefits.SelectionBackColor = System.Drawing.Color.CadetBlue
        Me.dgridGeneralBenefits.SelectionForeColor = System.Drawing.Color.White
        Me.dgridGeneralBenefits.Size = New System.Drawing.Size(562, 317)
        Me.dgridGeneralBenefits.TabIndex = 4
        Me.dgridGeneralBenefits.TableStyles.AddRange(New System.Windows.Forms.DataGridTableStyle() {Me.DataGridTableStyle2})
        '
        'ctxtmnuBenefits
        '
        Me.ctxtmnuBenefits.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuitemNew, Me.mnuitemEdit})
        Me.ctxtmnuBenefits.RightToLeft = System.Windows.Forms.RightToLeft.No
        '
        'mnuitemNew
        '
        Me.mnuitemNew.Index = 0
        Me.mnuitemNew.Text = "Add new"
        '
        'mnuitemEdit
        '
        Me.mnuitemEdit.Index = 1
        Me.mnuitemEdit.Text = "Edit current"
        '
        'DsBenefits1
        '
        Me.DsBenefits1.DataSetName = "dsBenefits"
        Me.DsBenefits1.Locale = New System.Globalization.CultureInfo("en-GB")
        '
        'DataGridTableStyle2
        '
        Me.DataGridTableStyle2.AllowSorting = False
        Me.DataGridTableStyle2.DataGrid = Me.dgridGeneralBenefits
        Me.DataGridTableStyle2.GridColumnStyles.AddRange(New System.Windows.Forms.DataGridColumnStyle() {Me.DataGridTextBoxColumn5, Me.DataGridTextBoxColumn6, Me.DataGridTextBoxColumn7, Me.DataGridTextBoxColumn8})
        Me.DataGridTableStyle2.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridTableStyle2.MappingName = "General"
        Me.DataGridTableStyle2.RowHeadersVisible = False
        '
        'DataGridTextBoxColumn5
        '
        Me.DataGridTextBoxColumn5.Format = ""
        Me.DataGridTextBoxColumn5.FormatInfo = Nothing
        Me.DataGridTextBoxColumn5.HeaderText = "Description"
        Me.DataGridTextBoxColumn5.MappingName = "BenefitDescription"
        Me.DataGridTextBoxColumn5.NullText = ""
        Me.DataGridTextBoxColumn5.Width = 75
        '
        'DataGridTextBoxColumn6
        '
        Me.DataGridTextBoxColumn6.Format = "0.00"
        Me.DataGridTextBoxColumn6.FormatInfo = Nothing
        Me.DataGridTextBoxColumn6.HeaderText = "Cost"
        Me.DataGridTextBoxColumn6.MappingName = "Cost"
        Me.DataGridTextBoxColumn6.NullText = "0.00"
        Me.DataGridTextBoxColumn6.Width = 75
        '
        'DataGridTextBoxColumn7
        '
        Me.DataGridTextBoxColumn7.Format = "0.00"
        Me.DataGridTextBoxColumn7.FormatInfo = Nothing
        Me.DataGridTextBoxColumn7.HeaderText = "Made Good / Tax / Fuel Charge"
        Me.DataGridTextBoxColumn7.MappingName = "AmountGood"
        Me.DataGridTextBoxColumn7.NullText = "0.00"
        Me.DataGridTextBoxColumn7.Width = 170
        '
        'DataGridTextBoxColumn8
        '
        Me.DataGridTextBoxColumn8.Format = "0.00"
        Me.DataGridTextBoxColumn8.FormatInfo = Nothing
        Me.DataGridTextBoxColumn8.HeaderText = "Total"
        Me.DataGridTextBoxColumn8.MappingName = "Total"
        Me.DataGridTextBoxColumn8.NullText = "0.00"
        Me.DataGridTextBoxColumn8.Width = 75
        '
        'tabCars
        '
        Me.tabCars.ContextMenu = Me.ctxmnuCars
        Me.tabCars.Controls.Add(Me.dgridBusinessCars)
        Me.tabCars.Controls.Add(Me.dgridCars)
        Me.tabCars.Location = New System.Drawing.Point(4, 22)
        Me.tabCars.Name = "tabCars"
        Me.tabCars.Size = New System.Drawing.Size(562, 317)
        Me.tabCars.TabIndex = 3
        Me.tabCars.Text = "Cars"
        '
        'ctxmnuCars
        '
        Me.ctxmnuCars.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuAddAllocation, Me.mnuEditAllocation, Me.mnuAddCar, Me.mnuEditCar})
        Me.ctxmnuCars.RightToLeft = System.Windows.Forms.RightToLeft.No
        '
        'mnuAddAllocation
        '
        Me.mnuAddAllocation.Index = 0
        Me.mnuAddAllocation.Text = "&Add Allocation"
        '
        'mnuEditAllocation
        '
        Me.mnuEditAllocation.Index = 1
        Me.mnuEditAllocation.Text = "&Edit Allocation"
        '
        'mnuAddCar
        '
        Me.mnuAddCar.Index = 2
        Me.mnuAddCar.Text = "Add &Car"
        '
        'mnuEditCar
        '
        Me.mnuEditCar.Index = 3
        Me.mnuEditCar.Text = "E&dit Car"
        '
        'dgridBusinessCars
        '
        Me.dgridBusinessCars.AllowNavigation = False
        Me.dgridBusinessCars.AllowSorting = False
        Me.dgridBusinessCars.AlternatingBackColor = System.Drawing.Color.LightGray
        Me.dgridBusinessCars.BackColor = System.Drawing.Color.Gainsboro
        Me.dgridBusinessCars.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.dgridBusinessCars.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgridBusinessCars.CaptionBackColor = System.Drawing.Color.LightSteelBlue
        Me.dgridBusinessCars.CaptionForeColor = System.Drawing.Color.MidnightBlue
        Me.dgridBusinessCars.ContextMenu = Me.ctxmnuCars
        Me.dgridBusinessCars.DataMember = "BusinessCars"
        Me.dgridBusinessCars.DataSource = Me.DsBenefits1
        Me.dgridBusinessCars.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgridBusinessCars.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.dgridBusinessCars.ForeColor = System.Drawing.Color.Black
        Me.dgridBusinessCars.GridLineColor = System.Drawing.Color.DimGray
        Me.dgridBusinessCars.GridLineStyle = System.Windows.Forms.DataGridLineStyle.None
        Me.dgridBusinessCars.HeaderBackColor = System.Drawing.Color.MidnightBlue
        Me.dgridBusinessCars.HeaderFont = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.dgridBusinessCars.HeaderForeColor = System.Drawing.Color.White
        Me.dgridBusinessCars.LinkColor = System.Drawing.Color.MidnightBlue
        Me.dgridBusinessCars.Location = New System.Drawing.Point(0, 0)
        Me.dgridBusinessCars.Name = "dgridBusinessCars"
        Me.dgridBusinessCars.ParentRowsBackColor = System.Drawing.Color.DarkGray
        Me.dgridBusinessCars.ParentRowsForeColor = System.Drawing.Color.Black
        Me.dgridBusinessCars.PreferredColumnWidth = 120
        Me.dgridBusinessCars.ReadOnly = True
        Me.dgridBusinessCars.RowHeadersVisible = False
        Me.dgridBusinessCars.RowHeaderWidth = 50
        Me.dgridBusinessCars.SelectionBackColor = System.Drawing.Color.CadetBlue
        Me.dgridBusinessCars.SelectionForeColor = System.Drawing.Color.White
        Me.dgridBusinessCars.Size = New System.Drawing.Size(562, 317)
        Me.dgridBusinessCars.TabIndex = 4
        Me.dgridBusinessCars.TableStyles.AddRange(New System.Windows.Forms.DataGridTableStyle() {Me.dgridstylesBusinessCars})
        '
        'dgridstylesBusinessCars
        '
        Me.dgridstylesBusinessCars.AllowSorting = False
        Me.dgridstylesBusinessCars.DataGrid = Me.dgridBusinessCars
        Me.dgridstylesBusinessCars.GridColumnStyles.AddRange(New System.Windows.Forms.DataGridColumnStyle() {Me.DataGridTextBoxColumnReg, Me.DataGridTextBoxColumnDescription, Me.DataGridTextBoxColumnMake, Me.DataGridTextBoxColumnModel})
        Me.dgridstylesBusinessCars.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.dgridstylesBusinessCars.MappingName = "BusinessCars"
        Me.dgridstylesBusinessCars.PreferredColumnWidth = 120
        Me.dgridstylesBusinessCars.RowHeadersVisible = False
        Me.dgridstylesBusinessCars.RowHeaderWidth = 50
        '
        'DataGridTextBoxColumnReg
        '
        Me.DataGridTextBoxColumnReg.Format = ""
        Me.DataGridTextBoxColumnReg.FormatInfo = Nothing
        Me.DataGridTextBoxColumnReg.HeaderText = "Registration"
        Me.DataGridTextBoxColumnReg.MappingName = "regNo"
        Me.DataGridTextBoxColumnReg.NullText = ""
        Me.DataGridTextBoxColumnReg.Width = 120
        '
        'DataGridTextBoxColumnDescription
        '
        Me.DataGridTextBoxColumnDescription.Format = ""
        Me.DataGridTextBoxColumnDescription.FormatInfo = Nothing
        Me.DataGridTextBoxColumnDescription.HeaderText = "Description"
        Me.DataGridTextBoxColumnDescription.MappingName = "Description"
        Me.DataGridTextBoxColumnDescription.NullText = ""
        Me.DataGridTextBoxColumnDescription.Width = 150
        '
        'DataGridTextBoxColumnMake
        '
        Me.DataGridTextBoxColumnMake.Format = ""
        Me.DataGridTextBoxColumnMake.FormatInfo = Nothing
        Me.DataGridTextBoxColumnMake.HeaderText = "Make"
        Me.DataGridTextBoxColumnMake.MappingName = "Make"
        Me.DataGridTextBoxColumnMake.NullText = ""
        Me.DataGridTextBoxColumnMake.Width = 130
        '
        'DataGridTextBoxColumnModel
        '
        Me.DataGridTextBoxColumnModel.Format = ""
        Me.DataGridTextBoxColumnModel.FormatInfo = Nothing
        Me.DataGridTextBoxColumnModel.HeaderText = "Model"
        Me.DataGridTextBoxColumnModel.MappingName = "Model"
        Me.DataGridTextBoxColumnModel.NullText = ""
        Me.DataGridTextBoxColumnModel.Width = 130
        '
        'dgridCars
        '
        Me.dgridCars.AllowNavigation = False
        Me.dgridCars.AllowSorting = False
        Me.dgridCars.AlternatingBackColor = System.Drawing.Color.LightGray
        Me.dgridCars.BackColor = System.Drawing.Color.Gainsboro
        Me.dgridCars.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.dgridCars.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgridCars.CaptionBackColor = System.Drawing.Color.LightSteelBlue
        Me.dgridCars.CaptionForeColor = System.Drawing.Color.MidnightBlue
        Me.dgridCars.ContextMenu = Me.ctxmnuCars
        Me.dgridCars.DataMember = "Cars"
        Me.dgridCars.DataSource = Me.DsBenefits1
        Me.dgridCars.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgridCars.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.dgridCars.ForeColor = System.Drawing.Color.Black
        Me.dgridCars.GridLineColor = System.Drawing.Color.DimGray
        Me.dgridCars.GridLineStyle = System.Windows.Forms.DataGridLineStyle.None
        Me.dgridCars.HeaderBackColor = System.Drawing.Color.MidnightBlue
        Me.dgridCars.HeaderFont = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.dgridCars.HeaderForeColor = System.Drawing.Color.White
        Me.dgridCars.LinkColor = System.Drawing.Color.MidnightBlue
        Me.dgridCars.Location = New System.Drawing.Point(0, 0)
        Me.dgridCars.Name = "dgridCars"
        Me.dgridCars.ParentRowsBackColor = System.Drawing.Color.DarkGray
        Me.dgridCars.ParentRowsForeColor = System.Drawing.Color.Black
        Me.dgridCars.ReadOnly = True
        Me.dgridCars.RowHeadersVisible = False
        Me.dgridCars.SelectionBackColor = System.Drawing.Color.CadetBlue
        Me.dgridCars.SelectionForeColor = System.Drawing.Color.White
        Me.dgridCars.Size = New System.Drawing.Size(562, 317)
        Me.dgridCars.TabIndex = 0
        Me.dgridCars.TableStyles.AddRange(New System.Windows.Forms.DataGridTableStyle() {Me.dgridstylesCars})
        '
        'dgridstylesCars
        '
        Me.dgridstylesCars.AllowSorting = False
        Me.dgridstylesCars.DataGrid = Me.dgridCars
        Me.dgridstylesCars.GridColumnStyles.AddRange(New System.Windows.Forms.DataGridColumnStyle() {Me.DataGridTextBoxColumn10, Me.DataGridTextBoxColumn11, Me.DataGridTextBoxColumn12, Me.DataGridTextBoxColumn13})
        Me.dgridstylesCars.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.dgridstylesCars.MappingName = "Cars"
        Me.dgridstylesCars.RowHeadersVisible = False
        '
        'DataGridTextBoxColumn10
        '
        Me.DataGridTextBoxColumn10.Format = ""
        Me.DataGridTextBoxColumn10.FormatInfo = Nothing
        Me.DataGridTextBoxColumn10.HeaderText = "Registration"
        Me.DataGridTextBoxColumn10.MappingName = "regNo"
        Me.DataGridTextBoxColumn10.NullText = ""
        Me.DataGridTextBoxColumn10.Width = 75
        '
        'DataGridTextBoxColumn11
        '
        Me.DataGridTextBoxColumn11.Format = ""
        Me.DataGridTextBoxColumn11.FormatInfo = Nothing
        Me.DataGridTextBoxColumn11.HeaderText = "Description"
        Me.DataGridTextBoxColumn11.MappingName = "Description"
        Me.DataGridTextBoxColumn11.NullText = ""
        Me.DataGridTextBoxColumn11.Width = 75
        '
        'DataGridTextBoxColumn12
        '
        Me.DataGridTextBoxColumn12.Format = ""
        Me.DataGridTextBoxColumn12.FormatInfo = Nothing
        Me.DataGridTextBoxColumn12.HeaderText = "Make"
        Me.DataGridTextBoxColumn12.MappingName = "Make"
        Me.DataGridTextBoxColumn12.NullText = ""
        Me.DataGridTextBoxColumn12.Width = 75
        '
        'DataGridTextBoxColumn13
        '
        Me.DataGridTextBoxColumn13.Format = ""
        Me.DataGridTextBoxColumn13.FormatInfo = Nothing
        Me.DataGridTextBoxColumn13.HeaderText = "Model"
        Me.DataGridTextBoxColumn13.MappingName = "Model"
        Me.DataGridTextBoxColumn13.NullText = ""
        Me.DataGridTextBoxColumn13.Width = 75
        '
        'tabRelocation
        '
        Me.tabRelocation.Controls.Add(Me.dgridRelocation)
        Me.tabRelocation.Location = New System.Drawing.Point(4, 22)
        Me.tabRelocation.Name = "tabRelocation"
        Me.tabRelocation.Size = New System.Drawing.Size(562, 317)
        Me.tabRelocation.TabIndex = 6
        Me.tabRelocation.Text = "Relocation Expenses"
        '
        'dgridRelocation
        '
        Me.dgridRelocation.AllowNavigation = False
        Me.dgridRelocation.AllowSorting = False
        Me.dgridRelocation.AlternatingBackColor = System.Drawing.Color.LightGray
        Me.dgridRelocation.BackColor = System.Drawing.Color.Gainsboro
        Me.dgridRelocation.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.dgridRelocation.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgridRelocation.CaptionBackColor = System.Drawing.Color.LightSteelBlue
        Me.dgridRelocation.CaptionForeColor = System.Drawing.Color.MidnightBlue
        Me.dgridRelocation.ContextMenu = Me.ctxmnuRelocation
        Me.dgridRelocation.DataMember = "Relocation"
        Me.dgridRelocation.DataSource = Me.DsBenefits1
        Me.dgridRelocation.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgridRelocation.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.dgridRelocation.ForeColor = System.Drawing.Color.Black
        Me.dgridRelocation.GridLineColor = System.Drawing.Color.DimGray
        Me.dgridRelocation.GridLineStyle = System.Windows.Forms.DataGridLineStyle.None
        Me.dgridRelocation.HeaderBackColor = System.Drawing.Color.MidnightBlue
        Me.dgridRelocation.HeaderFont = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.dgridRelocation.HeaderForeColor = System.Drawing.Color.White
        Me.dgridRelocation.LinkColor = System.Drawing.Color.MidnightBlue
        Me.dgridRelocation.Location = New System.Drawing.Point(0, 0)
        Me.dgridRelocation.Name = "dgridRelocation"
        Me.dgridRelocation.ParentRowsBackColor = System.Drawing.Color.DarkGray
        Me.dgridRelocation.ParentRowsForeColor = System.Drawing.Color.Black
        Me.dgridRelocation.ReadOnly = True
        Me.dgridRelocation.RowHeadersVisible = False
        Me.dgridRelocation.SelectionBackColor = System.Drawing.Color.CadetBlue
        Me.dgridRelocation.SelectionForeColor = System.Drawing.Color.White
        Me.dgridRelocation.Size = New System.Drawing.Size(562, 317)
        Me.dgridRelocation.TabIndex = 0
        Me.dgridRelocation.TableStyles.AddRange(New System.Windows.Forms.DataGridTableStyle() {Me.dridstyleRelocation})
        '
        'ctxmnuRelocation
        '
        Me.ctxmnuRelocation.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuAddRelocation, Me.mnuEditRelocation})
        Me.ctxmnuRelocation.RightToLeft = System.Windows.Forms.RightToLeft.No
        '
        'mnuAddRelocation
        '
        Me.mnuAddRelocation.Index = 0
        Me.mnuAddRelocation.Text = "&Add expenses"
        '
        'mnuEditRelocation
        '
        Me.mnuEditRelocation.Index = 1
        Me.mnuEditRelocation.Text = "&Edit expenses"
        '
        'dridstyleRelocation
        '
        Me.dridstyleRelocation.AllowSorting = False
        Me.dridstyleRelocation.DataGrid = Me.dgridRelocation
        Me.dridstyleRelocation.GridColumnStyles.AddRange(New System.Windows.Forms.DataGridColumnStyle() {Me.DataGridTextBoxGross, Me.DataGridTextBoxCostEmployer, Me.DataGridTextBoxCostEmployee, Me.DataGridTextBoxCostAccom, Me.DataGridTextBoxQualExpenses})
        Me.dridstyleRelocation.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.dridstyleRelocation.MappingName = "Relocation"
        Me.dridstyleRelocation.RowHeadersVisible = False
        '
        'DataGridTextBoxGross
        '
        Me.DataGridTextBoxGross.Format = "0.00"
        Me.DataGridTextBoxGross.FormatInfo = Nothing
        Me.DataGridTextBoxGross.HeaderText = "Qualifying expense"
        Me.DataGridTextBoxGross.MappingName = "GrossExpense"
        Me.DataGridTextBoxGross.NullText = "0.00"
        Me.DataGridTextBoxGross.Width = 80
        '
        'DataGridTextBoxCostEmployer
        '
        Me.DataGridTextBoxCostEmployer.Format = "0.00"
        Me.DataGridTextBoxCostEmployer.FormatInfo = Nothing
        Me.DataGridTextBoxCostEmployer.HeaderText = "Cost to employer"
        Me.DataGridTextBoxCostEmployer.MappingName = "CostEmployer"
        Me.DataGridTextBoxCostEmployer.NullText = "0.00"
        Me.DataGridTextBoxCostEmployer.Width = 90
        '
        'DataGridTextBoxCostEmployee
        '
        Me.DataGridTextBoxCostEmployee.Format = "0.00"
        Me.DataGridTextBoxCostEmployee.FormatInfo = Nothing
        Me.DataGridTextBoxCostEmployee.HeaderText = "Cost to employee"
        Me.DataGridTextBoxCostEmployee.MappingName = "CostEmployee"
        Me.DataGridTextBoxCostEmployee.NullText = "0.00"
        Me.DataGridTextBoxCostEmployee.Width = 90
        '
        'DataGridTextBoxCostAccom
        '
        Me.DataGridTextBoxCostAccom.Format = "0.00"
        Me.DataGridTextBoxCostAccom.FormatInfo = Nothing
        Me.DataGridTextBoxCostAccom.HeaderText = "Cost of accommodation"
        Me.DataGridTextBoxCostAccom.MappingName = "CostAccommodation"
        Me.DataGridTextBoxCostAccom.NullText = "0.00"
        Me.DataGridTextBoxCostAccom.Width = 120
        '
        'DataGridTextBoxQualExpenses
        '
        Me.DataGridTextBoxQualExpenses.Format = "0.00"
        Me.DataGridTextBoxQualExpenses.FormatInfo = Nothing
        Me.DataGridTextBoxQualExpenses.HeaderText = "Expenses in 2002-03"
        Me.DataGridTextBoxQualExpenses.MappingName = "QualifyingExpenses"
        Me.DataGridTextBoxQualExpenses.NullText = "0.00"
        Me.DataGridTextBoxQualExpenses.Width = 110
        '
        'tabMileage
        '
        Me.tabMileage.ContextMenu = Me.ctxmnuMileage
        Me.tabMileage.Controls.Add(Me.dgridMileage)
        Me.tabMileage.Location = New System.Drawing.Point(4, 22)
        Me.tabMileage.Name = "tabMileage"
        Me.tabMileage.Size = New System.Drawing.Size(562, 317)
        Me.tabMileage.TabIndex = 4
        Me.tabMileage.Text = "Mileage Allowance"
        '
        'ctxmnuMileage
        '
        Me.ctxmnuMileage.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuAddMileage, Me.mnuEditMileage})
        Me.ctxmnuMileage.RightToLeft = System.Windows.Forms.RightToLeft.No
        '
        'mnuAddMileage
        '
        Me.mnuAddMileage.Index = 0
        Me.mnuAddMileage.Text = "&Add allowance"
        '
        'mnuEditMileage
        '
        Me.mnuEditMileage.Index = 1
        Me.mnuEditMileage.Text = "&Edit allowance"
        '
        'dgridMileage
        '
        Me.dgridMileage.AllowNavigation = False
        Me.dgridMileage.AllowSorting = False
        Me.dgridMileage.AlternatingBackColor = System.Drawing.Color.LightGray
        Me.dgridMileage.BackColor = System.Drawing.Color.Gainsboro
        Me.dgridMileage.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.dgridMileage.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgridMileage.CaptionBackColor = System.Drawing.Color.LightSteelBlue
        Me.dgridMileage.CaptionForeColor = System.Drawing.Color.MidnightBlue
        Me.dgridMileage.ContextMenu = Me.ctxmnuMileage
        Me.dgridMileage.DataMember = "Mileage"
        Me.dgridMileage.DataSource = Me.DsBenefits1
        Me.dgridMileage.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgridMileage.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.dgridMileage.ForeColor = System.Drawing.Color.Black
        Me.dgridMileage.GridLineColor = System.Drawing.Color.DimGray
        Me.dgridMileage.GridLineStyle = System.Windows.Forms.DataGridLineStyle.None
        Me.dgridMileage.HeaderBackColor = System.Drawing.Color.MidnightBlue
        Me.dgridMileage.HeaderFont = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.dgridMileage.HeaderForeColor = System.Drawing.Color.White
        Me.dgridMileage.LinkColor = System.Drawing.Color.MidnightBlue
        Me.dgridMileage.Location = New System.Drawing.Point(0, 0)
        Me.dgridMileage.Name = "dgridMileage"
        Me.dgridMileage.ParentRowsBackColor = System.Drawing.Color.DarkGray
        Me.dgridMileage.ParentRowsForeColor = System.Drawing.Color.Black
        Me.dgridMileage.ReadOnly = True
        Me.dgridMileage.SelectionBackColor = System.Drawing.Color.CadetBlue
        Me.dgridMileage.SelectionForeColor = System.Drawing.Color.White
        Me.dgridMileage.Size = New System.Drawing.Size(562, 317)
        Me.dgridMileage.TabIndex = 0
        Me.dgridMileage.TableStyles.AddRange(New System.Windows.Forms.DataGridTableStyle() {Me.dridstylesMileage})
        '
        'dridstylesMileage
        '
        Me.dridstylesMileage.DataGrid = Me.dgridMileage
        Me.dridstylesMileage.GridColumnStyles.AddRange(New System.Windows.Forms.DataGridColumnStyle() {Me.DataGridTextBoxVehicleType, Me.DataGridTextBoxAllowance, Me.DataGridTextBoxBusinessMiles, Me.DataGridTextBoxTotalPassengerMiles, Me.DataGridTextBoxTotalPasengerPayments, Me.DataGridTextBoxTaxDeducted})
        Me.dridstylesMileage.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.dridstylesMileage.MappingName = "Mileage"
        Me.dridstylesMileage.RowHeadersVisible = False
        '
        'DataGridTextBoxVehicleType
        '
        Me.DataGridTextBoxVehicleType.Format = ""
        Me.DataGridTextBoxVehicleType.FormatInfo = Nothing
        Me.DataGridTextBoxVehicleType.HeaderText = "Vehicle type"
        Me.DataGridTextBoxVehicleType.MappingName = "Description"
        Me.DataGridTextBoxVehicleType.NullText = ""
        Me.DataGridTextBoxVehicleType.Width = 75
        '
        'DataGridTextBoxAllowance
        '
        Me.DataGridTextBoxAllowance.Format = ""
        Me.DataGridTextBoxAllowance.FormatInfo = Nothing
        Me.DataGridTextBoxAllowance.HeaderText = "Total mileage"
        Me.DataGridTextBoxAllowance.MappingName = "TotalMileage"
        Me.DataGridTextBoxAllowance.NullText = "0"
        Me.DataGridTextBoxAllowance.Width = 75
        '
        'DataGridTextBoxBusinessMiles
        '
        Me.DataGridTextBoxBusinessMiles.Format = "0.00"
        Me.DataGridTextBoxBusinessMiles.FormatInfo = Nothing
        Me.DataGridTextBoxBusinessMiles.HeaderText = "Paid by employer"
        Me.DataGridTextBoxBusinessMiles.MappingName = "TotalEmployerPaid"
        Me.DataGridTextBoxBusinessMiles.NullText = "0.00"
        Me.DataGridTextBoxBusinessMiles.Width = 90
        '
        'DataGridTextBoxTotalPassengerMiles
        '
        Me.DataGridTextBoxTotalPassengerMiles.Format = ""
        Me.DataGridTextBoxTotalPassengerMiles.FormatInfo = Nothing
        Me.DataGridTextBoxTotalPassengerMiles.HeaderText = "Total passenger miles"
        Me.DataGridTextBoxTotalPassengerMiles.MappingName = "TotalPassengerMiles"
        Me.DataGridTextBoxTotalPassengerMiles.NullText = "0.00"
        Me.DataGridTextBoxTotalPassengerMiles.Width = 110
        '
        'DataGridTextBoxTotalPasengerPayments
        '
        Me.DataGridTextBoxTotalPasengerPayments.Format = "0.00"
        Me.DataGridTextBoxTotalPasengerPayments.FormatInfo = Nothing
        Me.DataGridTextBoxTotalPasengerPayments.HeaderText = "Total passenger payments"
        Me.DataGridTextBoxTotalPasengerPayments.MappingName = "TotalPassengerPaid"
        Me.DataGridTextBoxTotalPasengerPayments.NullText = "0.00"
        Me.DataGridTextBoxTotalPasengerPayments.Width = 135
        '
        'DataGridTextBoxTaxDeducted
        '
        Me.DataGridTextBoxTaxDeducted.Format = "0.00"
        Me.DataGridTextBoxTaxDeducted.FormatInfo = Nothing
        Me.DataGridTextBoxTaxDeducted.HeaderText = "Mileage allowance"
        Me.DataGridTextBoxTaxDeducted.MappingName = "MileageAllowance"
        Me.DataGridTextBoxTaxDeducted.NullText = "0.00"
        Me.DataGridTextBoxTaxDeducted.Width = 75
        '
        'tabLoanBenefits
        '
        Me.tabLoanBenefits.Controls.Add(Me.dgridLoanBenefits)
        Me.tabLoanBenefits.Location = New System.Drawing.Point(4, 22)
        Me.tabLoanBenefits.Name = "tabLoanBenefits"
        Me.tabLoanBenefits.Size = New System.Drawing.Size(562, 317)
        Me.tabLoanBenefits.TabIndex = 0
        Me.tabLoanBenefits.Text = "Loan Benefits"
        '
        'dgridLoanBenefits
        '
        Me.dgridLoanBenefits.AllowNavigation = False
        Me.dgridLoanBenefits.AllowSorting = False
        Me.dgridLoanBenefits.AlternatingBackColor = System.Drawing.Color.LightGray
        Me.dgridLoanBenefits.BackColor = System.Drawing.Color.Gainsboro
        Me.dgridLoanBenefits.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.dgridLoanBenefits.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgridLoanBenefits.CaptionBackColor = System.Drawing.Color.LightSteelBlue
        Me.dgridLoanBenefits.CaptionForeColor = System.Drawing.Color.MidnightBlue
        Me.dgridLoanBenefits.ContextMenu = Me.ctxtmnuLoanBenefits
        Me.dgridLoanBenefits.DataMember = "Loans"
        Me.dgridLoanBenefits.DataSource = Me.DsBenefits1
        Me.dgridLoanBenefits.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgridLoanBenefits.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.dgridLoanBenefits.ForeColor = System.Drawing.Color.Black
        Me.dgridLoanBenefits.GridLineColor = System.Drawing.Color.DimGray
        Me.dgridLoanBenefits.GridLineStyle = System.Windows.Forms.DataGridLineStyle.None
        Me.dgridLoanBenefits.HeaderBackColor = System.Drawing.Color.MidnightBlue
        Me.dgridLoanBenefits.HeaderFont = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.dgridLoanBenefits.HeaderForeColor = System.Drawing.Color.White
        Me.dgridLoanBenefits.LinkColor = System.Drawing.Color.MidnightBlue
        Me.dgridLoanBenefits.Location = New System.Drawing.Point(0, 0)
        Me.dgridLoanBenefits.Name = "dgridLoanBenefits"
        Me.dgridLoanBenefits.ParentRowsBackColor = System.Drawing.Color.DarkGray
        Me.dgridLoanBenefits.ParentRowsForeColor = System.Drawing.Color.Black
        Me.dgridLoanBenefits.ReadOnly = True
        Me.dgridLoanBenefits.RowHeadersVisible = False
        Me.dgridLoanBenefits.SelectionBackColor = System.Drawing.Color.CadetBlue
        Me.dgridLoanBenefits.SelectionForeColor = System.Drawing.Color.White
        Me.dgridLoanBenefits.Size = New System.Drawing.Size(562, 317)
        Me.dgridLoanBenefits.TabIndex = 0
        Me.dgridLoanBenefits.TableStyles.AddRange(New System.Windows.Forms.DataGridTableStyle() {Me.dgridstyleLoans})
        '
        'ctxtmnuLoanBenefits
        '
        Me.ctxtmnuLoanBenefits.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuitemAddLoan, Me.mnuitemEditLoan})
        Me.ctxtmnuLoanBenefits.RightToLeft = System.Windows.Forms.RightToLeft.No
        '
        'mnuitemAddLoan
        '
        Me.mnuitemAddLoan.Index = 0
        Me.mnuitemAddLoan.Text = "Add new"
        '
        'mnuitemEditLoan
        '
        Me.mnuitemEditLoan.Index = 1
        Me.mnuitemEditLoan.Text = "Edit current"
        '
        'dgridstyleLoans
        '
        Me.dgridstyleLoans.AllowSorting = False
        Me.dgridstyleLoans.DataGrid = Me.dgridLoanBenefits
        Me.dgridstyleLoans.GridColumnStyles.AddRange(New System.Windows.Forms.DataGridColumnStyle() {Me.columnBorrowers, Me.columnOutstandingMade, Me.columnOutstandingDischarged, Me.columnInterestPaid, Me.columnCashEquivalent})
        Me.dgridstyleLoans.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.dgridstyleLoans.MappingName = "Loans"
        Me.dgridstyleLoans.ReadOnly = True
        Me.dgridstyleLoans.RowHeadersVisible = False
        '
        'columnBorrowers
        '
        Me.columnBorrowers.Format = ""
        Me.columnBorrowers.FormatInfo = Nothing
        Me.columnBorrowers.HeaderText = "Borrowers"
        Me.columnBorrowers.MappingName = "JointBorrowers"
        Me.columnBorrowers.NullText = "0"
        Me.columnBorrowers.Width = 75
        '
        'columnOutstandingMade
        '
        Me.columnOutstandingMade.Format = "0.00"
        Me.columnOutstandingMade.FormatInfo = Nothing
        Me.columnOutstandingMade.HeaderText = "Amount at start of year"
        Me.columnOutstandingMade.MappingName = "OutstandingMade"
        Me.columnOutstandingMade.NullText = "0.00"
        Me.columnOutstandingMade.Width = 120
        '
        'columnOutstandingDischarged
        '
        Me.columnOutstandingDischarged.Format = "0.00"
        Me.columnOutstandingDischarged.FormatInfo = Nothing
        Me.columnOutstandingDischarged.HeaderText = "Amount at end of year"
        Me.columnOutstandingDischarged.MappingName = "OutstandingDischarged"
        Me.columnOutstandingDischarged.NullText = "0.00"
        Me.columnOutstandingDischarged.Width = 120
        '
        'columnInterestPaid
        '
        Me.columnInterestPaid.Format = "0.00"
        Me.columnInterestPaid.FormatInfo = Nothing
        Me.columnInterestPaid.HeaderText = "Interest paid"
        Me.columnInterestPaid.MappingName = "InterestPaid"
        Me.columnInterestPaid.NullText = "0.00"
        Me.columnInterestPaid.Width = 75
        '
        'columnCashEquivalent
        '
        Me.columnCashEquivalent.Format = "0.00"
        Me.columnCashEquivalent.FormatInfo = Nothing
        Me.columnCashEquivalent.HeaderText = "Cash equivalent"
        Me.columnCashEquivalent.MappingName = "CashEquivalent"
        Me.columnCashEquivalent.NullText = "0.00"
        Me.columnCashEquivalent.Width = 90
        '
        'tabAccommodation
        '
        Me.tabAccommodation.ContextMenu = Me.ctxmnuAccom
        Me.tabAccommodation.Controls.Add(Me.dgridAccom)
        Me.tabAccommodation.Location = New System.Drawing.Point(4, 22)
        Me.tabAccommodation.Name = "tabAccommodation"
        Me.tabAccommodation.Size = New System.Drawing.Size(562, 317)
        Me.tabAccommodation.TabIndex = 5
        Me.tabAccommodation.Text = "Accommodation"
        '
        'ctxmnuAccom
        '
        Me.ctxmnuAccom.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuAddAccom, Me.mnuEditAccom})
        Me.ctxmnuAccom.RightToLeft = System.Windows.Forms.RightToLeft.No
        '
        'mnuAddAccom
        '
        Me.mnuAddAccom.Index = 0
        Me.mnuAddAccom.Text = "&Add accommodation"
        '
        'mnuEditAccom
        '
        Me.mnuEditAccom.Index = 1
        Me.mnuEditAccom.Text = "&Edit accommodation"
        '
        'dgridAccom
        '
        Me.dgridAccom.AllowNavigation = False
        Me.dgridAccom.AllowSorting = False
        Me.dgridAccom.AlternatingBackColor = System.Drawing.Color.LightGray
        Me.dgridAccom.BackColor = System.Drawing.Color.Gainsboro
        Me.dgridAccom.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.dgridAccom.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgridAccom.CaptionBackColor = System.Drawing.Color.LightSteelBlue
        Me.dgridAccom.CaptionForeColor = System.Drawing.Color.MidnightBlue
        Me.dgridAccom.DataMember = "AccommodationRecords"
        Me.dgridAccom.DataSource = Me.DsBenefits1
        Me.dgridAccom.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgridAccom.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.dgridAccom.ForeColor = System.Drawing.Color.Black
        Me.dgridAccom.GridLineColor = System.Drawing.Color.DimGray
        Me.dgridAccom.GridLineStyle = System.Windows.Forms.DataGridLineStyle.None
        Me.dgridAccom.HeaderBackColor = System.Drawing.Color.MidnightBlue
        Me.dgridAccom.HeaderFont = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.dgridAccom.HeaderForeColor = System.Drawing.Color.White
        Me.dgridAccom.LinkColor = System.Drawing.Color.MidnightBlue
        Me.dgridAccom.Location = New System.Drawing.Point(0, 0)
        Me.dgridAccom.Name = "dgridAccom"
        Me.dgridAccom.ParentRowsBackColor = System.Drawing.Color.DarkGray
        Me.dgridAccom.ParentRowsForeColor = System.Drawing.Color.Black
        Me.dgridAccom.ReadOnly = True
        Me.dgridAccom.RowHeadersVisible = False
        Me.dgridAccom.SelectionBackColor = System.Drawing.Color.CadetBlue
        Me.dgridAccom.SelectionForeColor = System.Drawing.Color.White
        Me.dgridAccom.Size = New System.Drawing.Size(562, 317)
        Me.dgridAccom.TabIndex = 0
        Me.dgridAccom.TableStyles.AddRange(New System.Windows.Forms.DataGridTableStyle() {Me.dgridstyleAccom})
        '
        'dgridstyleAccom
        '
        Me.dgridstyleAccom.AllowSorting = False
        Me.dgridstyleAccom.DataGrid = Me.dgridAccom
        Me.dgridstyleAccom.GridColumnStyles.AddRange(New System.Windows.Forms.DataGridColumnStyle() {Me.DataGridTextBoxAddress, Me.DataGridTextBoxDescription, Me.DataGridTextBoxFromDate, Me.DataGridTextBoxToDate, Me.DataGridTextBoxAnnualValue})
        Me.dgridstyleAccom.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.dgridstyleAccom.MappingName = "AccommodationRecords"
        Me.dgridstyleAccom.RowHeadersVisible = False
        '
        'DataGridTextBoxAddress
        '
        Me.DataGridTextBoxAddress.Format = ""
        Me.DataGridTextBoxAddress.FormatInfo = Nothing
        Me.DataGridTextBoxAddress.HeaderText = "Address"
        Me.DataGridTextBoxAddress.MappingName = "PropertyAddress"
        Me.DataGridTextBoxAddress.NullText = ""
        Me.DataGridTextBoxAddress.Width = 75
        '
        'DataGridTextBoxDescription
        '
        Me.DataGridTextBoxDescription.Format = ""
        Me.DataGridTextBoxDescription.FormatInfo = Nothing
        Me.DataGridTextBoxDescription.HeaderText = "Description"
        Me.DataGridTextBoxDescription.MappingName = "Description"
        Me.DataGridTextBoxDescription.NullText = ""
        Me.DataGridTextBoxDescription.Width = 75
        '
        'DataGridTextBoxFromDate
        '
        Me.DataGridTextBoxFromDate.Format = ""
        Me.DataGridTextBoxFromDate.FormatInfo = Nothing
        Me.DataGridTextBoxFromDate.HeaderText = "Date from"
        Me.DataGridTextBoxFromDate.MappingName = "FromDate"
        Me.DataGridTextBoxFromDate.NullText = ""
        Me.DataGridTextBoxFromDate.Width = 75
        '
        'DataGridTextBoxToDate
        '
        Me.DataGridTextBoxToDate.Format = ""
        Me.DataGridTextBoxToDate.FormatInfo = Nothing
        Me.DataGridTextBoxToDate.HeaderText = "Date to"
        Me.DataGridTextBoxToDate.MappingName = "ToDate"
        Me.DataGridTextBoxToDate.NullText = ""
        Me.DataGridTextBoxToDate.Width = 75
        '
        'DataGridTextBoxAnnualValue
        '
        Me.DataGridTextBoxAnnualValue.Format = "0.00"
        Me.DataGridTextBoxAnnualValue.FormatInfo = Nothing
        Me.DataGridTextBoxAnnualValue.HeaderText = "Cash Equivalent"
        Me.DataGridTextBoxAnnualValue.MappingName = "CashEquivalent"
        Me.DataGridTextBoxAnnualValue.NullText = "0.00"
        Me.DataGridTextBoxAnnualValue.Width = 75
        '
        'ctxmnuBusinessCar
        '
        Me.ctxmnuBusinessCar.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuBusinessAddCar, Me.mnuBusinessEditCar})
        Me.ctxmnuBusinessCar.RightToLeft = System.Windows.Forms.RightToLeft.No
        '
        'mnuBusinessAddCar
        '
        Me.mnuBusinessAddCar.Index = 0
        Me.mnuBusinessAddCar.Text = "Add &car"
        '
        'mnuBusinessEditCar
        '
        Me.mnuBusinessEditCar.Index = 1
        Me.mnuBusinessEditCar.Text = "&Edit car"
        '
        'ctxmnuVans
        '
        Me.ctxmnuVans.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuAddVan, Me.mnuEditVan})
        Me.ctxmnuVans.RightToLeft = System.Windows.Forms.RightToLeft.No
        '
        'mnuAddVan
        '
        Me.mnuAddVan.Index = 0
        Me.mnuAddVan.Text = "&Add van"
        '
        'mnuEditVan
        '
        Me.mnuEditVan.Index = 1
        Me.mnuEditVan.Text = "&Edit van"
        '
        'DsAdjustments1
        '
        Me.DsAdjustments1.DataSetName = "dsAdjustments"
        Me.DsAdjustments1.Locale = New System.Globalization.CultureInfo("en-GB")
        '
        'statusPanel2
        '
        Me.statusPanel2.Text = "Status panel 2"
        '
        'toolbarMain
        '
        Me.toolbarMain.Appearance = System.Windows.Forms.ToolBarAppearance.Flat
        Me.toolbarMain.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.toolbarMain.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.toolbarbtnBenefits, Me.toolbarbtnSeparator, Me.toolbarbtnWorkSheets, Me.toolbarbtnSeparator2, Me.toolbarbtnReports, Me.toolbarbtnseparator3, Me.ToolBarBtnAddEmployee, Me.toolbarbtnSeparator4, Me.ToolBarbtnAddCompany, Me.ToolBarSeperator5, Me.toolbarbtnSupport, Me.ToolBarSeperator6, Me.toolbarbtnHelp, Me.ToolBarSeperator7, Me.ToolBarBtnAddClient})
        Me.toolbarMain.ButtonSize = New System.Drawing.Size(16, 16)
        Me.toolbarMain.Cursor = System.Windows.Forms.Cursors.Default
        Me.toolbarMain.DropDownArrows = True
        Me.toolbarMain.ImageList = Me.imagelistToolbar
        Me.toolbarMain.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.toolbarMain.Location = New System.Drawing.Point(2, 2)
        Me.toolbarMain.Name = "toolbarMain"
        Me.toolbarMain.ShowToolTips = True
        Me.toolbarMain.Size = New System.Drawing.Size(892, 76)
        Me.toolbarMain.TabIndex = 28
        '
        'toolbarbtnBenefits
        '
        Me.toolbarbtnBenefits.DropDownMenu = Me.ctxtmnuAllBenefits
        Me.toolbarbtnBenefits.ImageIndex = 0
        Me.toolbarbtnBenefits.Tag = "1"
        Me.toolbarbtnBenefits.Text = "Benefits"
        Me.toolbarbtnBenefits.Visible = False
        '
        'ctxtmnuAllBenefits
        '
        Me.ctxtmnuAllBenefits.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuitemAddGeneral, Me.mnuitemAddLoanBenefit, Me.mnuitemAddCar, Me.mnuitemAddMileage, Me.mnuitemAddAccommodation, Me.mnuitemAddRelocation})
        Me.ctxtmnuAllBenefits.RightToLeft = System.Windows.Forms.RightToLeft.No
        '
        'mnuitemAddGeneral
        '
        Me.mnuitemAddGeneral.Index = 0
        Me.mnuitemAddGeneral.Text = "Add general benefit"
        '
        'mnuitemAddLoanBenefit
        '
        Me.mnuitemAddLoanBenefit.Index = 1
        Me.mnuitemAddLoanBenefit.Text = "Add loan benefit"
        '
        'mnuitemAddCar
        '
        Me.mnuitemAddCar.Index = 2
        Me.mnuitemAddCar.Text = "Add &car"
        '
        'mnuitemAddMileage
        '
        Me.mnuitemAddMileage.Index = 3
        Me.mnuitemAddMileage.Text = "Add mileage allowance"
        '
        'mnuitemAddAccommodation
        '
        Me.mnuitemAddAccommodation.Index = 4
        Me.mnuitemAddAccommodation.Text = "Add accommodation"
        '
        'mnuitemAddRelocation
        '
        Me.mnuitemAddRelocation.Index = 5
        Me.mnuitemAddRelocation.Text = "Add relocation expense"
        '
        'toolbarbtnSeparator
        '
        Me.toolbarbtnSeparator.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        Me.toolbarbtnSeparator.Tag = "2"
        '
        'toolbarbtnWorkSheets
        '
        Me.toolbarbtnWorkSheets.ImageIndex = 2
        Me.toolbarbtnWorkSheets.Tag = "3"
        Me.toolbarbtnWorkSheets.Text = "Work sheets"
        '
        'toolbarbtnSeparator2
        '
        Me.toolbarbtnSeparator2.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'toolbarbtnReports
        '
        Me.toolbarbtnReports.DropDownMenu = Me.ctxmnuReports
        Me.toolbarbtnReports.ImageIndex = 1
        Me.toolbarbtnReports.Style = System.Windows.Forms.ToolBarButtonStyle.DropDownButton
        Me.toolbarbtnReports.Tag = "0"
        Me.toolbarbtnReports.Text = "Reports"
        Me.toolbarbtnReports.Visible = False
        '
        'ctxmnuReports
        '
        Me.ctxmnuReports.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuP11dreport, Me.mnuitemP11dbReport, Me.mnuitemP46CarReport, Me.menuitemP9dReport})
        Me.ctxmnuReports.RightToLeft = System.Windows.Forms.RightToLeft.No
        '
        'mnuP11dreport
        '
        Me.mnuP11dreport.Index = 0
        Me.mnuP11dreport.Text = "P11D"
        '
        'mnuitemP11dbReport
        '
        Me.mnuitemP11dbReport.Index = 1
        Me.mnuitemP11dbReport.Text = "P11D (b)"
        '
        'mnuitemP46CarReport
        '
        Me.mnuitemP46CarReport.Index = 2
        Me.mnuitemP46CarReport.Text = "P46 (Car)"
        '
        'menuitemP9dReport
        '
        Me.menuitemP9dReport.Index = 3
        Me.menuitemP9dReport.Text = "P9D"
        '
        'toolbarbtnseparator3
        '
        Me.toolbarbtnseparator3.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        Me.toolbarbtnseparator3.Visible = False
        '
        'ToolBarBtnAddEmployee
        '
        Me.ToolBarBtnAddEmployee.ImageIndex = 5
        Me.ToolBarBtnAddEmployee.Tag = "6"
        Me.ToolBarBtnAddEmployee.Text = "Add Employee"
        '
        'toolbarbtnSeparator4
        '
        Me.toolbarbtnSeparator4.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'ToolBarbtnAddCompany
        '
        Me.ToolBarbtnAddCompany.ImageIndex = 6
        Me.ToolBarbtnAddCompany.Tag = "8"
        Me.ToolBarbtnAddCompany.Text = "Add Company"
        '
        'ToolBarSeperator5
        '
        Me.ToolBarSeperator5.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'toolbarbtnSupport
        '
        Me.toolbarbtnSupport.ImageIndex = 4
        Me.toolbarbtnSupport.Tag = "4"
        Me.toolbarbtnSupport.Text = "Support"
        '
        'ToolBarSeperator6
        '
        Me.ToolBarSeperator6.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'toolbarbtnHelp
        '
        Me.toolbarbtnHelp.ImageIndex = 3
        Me.toolbarbtnHelp.Tag = "5"
        Me.toolbarbtnHelp.Text = "Help"
        '
        'ToolBarSeperator7
        '
        Me.ToolBarSeperator7.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'ToolBarBtnAddClient
        '
        Me.ToolBarBtnAddClient.ImageIndex = 2
        Me.ToolBarBtnAddClient.Tag = "14"
        Me.ToolBarBtnAddClient.Text = "Add Client"
        Me.ToolBarBtnAddClient.Visible = False
        '
        'imagelistToolbar
        '
        Me.imagelistToolbar.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.imagelistToolbar.ImageSize = New System.Drawing.Size(48, 48)
        Me.imagelistToolbar.ImageStream = CType(resources.GetObject("imagelistToolbar.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imagelistToolbar.TransparentColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(199, Byte), Integer))
        '
        'OleDbSelectBenefits
        '
        Me.OleDbSelectBenefits.CommandText = "SELECT Benefit_number, Category, Description, Type FROM Benefit"
        '
        'mnuAdd
        '
        Me.mnuAdd.Index = -1
        Me.mnuAdd.Text = "Add new"
        '
        'statusPanel1
        '
        Me.statusPanel1.Text = "Status panel 1"
        '
        'OleDbDeleteCommandClientBenefit
        '
        Me.OleDbDeleteCommandClientBenefit.CommandText = "DELETE FROM ClientBenefit WHERE (Benefit_number = ?) AND (Amount = ? OR ? IS NULL" & _
            " AND Amount IS NULL) AND ([Date] = ? OR ? IS NULL AND [Date] IS NULL)"
        Me.OleDbDeleteCommandClientBenefit.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Benefit_number", System.Data.OleDb.OleDbType.Integer, 0, System.Data.ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "Benefit_number", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommandClientBenefit.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Amount", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "Amount", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommandClientBenefit.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Amount1", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "Amount", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommandClientBenefit.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Date", System.Data.OleDb.OleDbType.DBDate, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Date", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommandClientBenefit.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Date1", System.Data.OleDb.OleDbType.DBDate, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Date", System.Data.DataRowVersion.Original, Nothing))
        '
        'statusMain
        '
        Me.statusMain.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.statusMain.Location = New System.Drawing.Point(2, 503)
        Me.statusMain.Name = "statusMain"
        Me.statusMain.Panels.AddRange(New System.Windows.Forms.StatusBarPanel() {Me.statusPanel1, Me.statusPanel2})
        Me.statusMain.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.statusMain.ShowPanels = True
        Me.statusMain.Size = New System.Drawing.Size(892, 24)
        Me.statusMain.SizingGrip = False
        Me.statusMain.TabIndex = 29
        Me.statusMain.Text = "Status panel"
        '
        'OleDbSelectCommandBenefit
        '
        Me.OleDbSelectCommandBenefit.CommandText = "SELECT Amount, Benefit_id, Benefit_number, Client_id, [Date] FROM ClientBenefit"
        '
        'mnuMain
        '
        Me.mnuMain.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuFile, Me.menuEdit, Me.mnuReports, Me.mnuUtils, Me.mnuHelp})
        '
        'menuEdit
        '
        Me.menuEdit.Index = 1
        Me.menuEdit.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuClientSelect, Me.mnuP9dStatus, Me.mnuP11dStatus, Me.mnuAdjustments, Me.mnuMileageRates})
        Me.menuEdit.Text = "&Client"
        '
        'mnuClientSelect
        '
        Me.mnuClientSelect.Index = 0
        Me.mnuClientSelect.Text = "&Client select"
        '
        'mnuP9dStatus
        '
        Me.mnuP9dStatus.Enabled = False
        Me.mnuP9dStatus.Index = 1
        Me.mnuP9dStatus.Text = "&Set P9D status"
        '
        'mnuP11dStatus
        '
        Me.mnuP11dStatus.Enabled = False
        Me.mnuP11dStatus.Index = 2
        Me.mnuP11dStatus.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuNoDetailsStatus, Me.mnuInProgreeStatus, Me.mnuFinishedStatus, Me.mnuSentToEmployeeStatus})
        Me.mnuP11dStatus.Text = "&P11D / P9D status"
        '
        'mnuNoDetailsStatus
        '
        Me.mnuNoDetailsStatus.Index = 0
        Me.mnuNoDetailsStatus.RadioCheck = True
        Me.mnuNoDetailsStatus.Text = "No details"
        '
        'mnuInProgreeStatus
        '
        Me.mnuInProgreeStatus.Index = 1
        Me.mnuInProgreeStatus.RadioCheck = True
        Me.mnuInProgreeStatus.Text = "In progress"
        '
        'mnuFinishedStatus
        '
        Me.mnuFinishedStatus.Index = 2
        Me.mnuFinishedStatus.RadioCheck = True
        Me.mnuFinishedStatus.Text = "Finished"
        '
        'mnuSentToEmployeeStatus
        '
        Me.mnuSentToEmployeeStatus.Index = 3
        Me.mnuSentToEmployeeStatus.RadioCheck = True
        Me.mnuSentToEmployeeStatus.Text = "Sent to employee"
        '
        'mnuAdjustments
        '
        Me.mnuAdjustments.Index = 3
        Me.mnuAdjustments.Text = "&Add adjustments"
        '
        'mnuMileageRates
        '
        Me.mnuMileageRates.Index = 4
        Me.mnuMileageRates.Text = "Mileage Rates"
        '
        'mnuReports
        '
        Me.mnuReports.Index = 2
        Me.mnuReports.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuP11d, Me.mnuP9d, Me.mnuP11db, Me.mnuP46, Me.mnuS198Claim, Me.mnuS336Claim, Me.mnuS232Claim, Me.MenuItem6, Me.MenuItem12, Me.MenuItem13, Me.mnuPrintBlank, Me.MenuItem8, Me.mnuWorksheets, Me.MenuItem7, Me.mnuP11dStatusReport})
        Me.mnuReports.Text = "&Reports"
        '
        'mnuP11d
        '
        Me.mnuP11d.Index = 0
        Me.mnuP11d.Text = "&P11D"
        '
        'mnuP9d
        '
        Me.mnuP9d.Index = 1
        Me.mnuP9d.Text = "P9&D"
        '
        'mnuP11db
        '
        Me.mnuP11db.Index = 2
        Me.mnuP11db.Text = "P11D (&b)"
        '
        'mnuP46
        '
        Me.mnuP46.Index = 3
        Me.mnuP46.Text = "P46 (&Car)"
        '
        'mnuS198Claim
        '
        Me.mnuS198Claim.Index = 4
        Me.mnuS198Claim.Text = "S&198 Claim"
        '
        'mnuS336Claim
        '
        Me.mnuS336Claim.Index = 5
        Me.mnuS336Claim.Text = "S&336 Claim"
        '
        'mnuS232Claim
        '
        Me.mnuS232Claim.Index = 6
        Me.mnuS232Claim.Text = "S&232 Claim"
        '
        'MenuItem6
        '
        Me.MenuItem6.Index = 7
        Me.MenuItem6.Text = "-"
        '
        'MenuItem12
        '
        Me.MenuItem12.Index = 8
        Me.MenuItem12.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuOtherReport1, Me.mnuOtherReport2})
        Me.MenuItem12.Text = "&Other Reports"
        '
        'mnuOtherReport1
        '
        Me.mnuOtherReport1.Index = 0
        Me.mnuOtherReport1.Text = "Class&1a  NICs"
        '
        'mnuOtherReport2
        '
        Me.mnuOtherReport2.Index = 1
        Me.mnuOtherReport2.Text = "&Car Allocations"
        '
        'MenuItem13
        '
        Me.MenuItem13.Index = 9
        Me.MenuItem13.Text = "-"
        '
        'mnuPrintBlank
        '
        Me.mnuPrintBlank.Index = 10
        Me.mnuPrintBlank.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuBlankP11D, Me.mnuBlankP9D, Me.mnuBlankP11Db, Me.mnuBlankP46Car})
        Me.mnuPrintBlank.Text = "Print Blank"
        '
        'mnuBlankP11D
        '
        Me.mnuBlankP11D.Index = 0
        Me.mnuBlankP11D.Text = "P11D"
        '
        'mnuBlankP9D
        '
        Me.mnuBlankP9D.Index = 1
        Me.mnuBlankP9D.Text = "P9D"
        '
        'mnuBlankP11Db
        '
        Me.mnuBlankP11Db.Index = 2
        Me.mnuBlankP11Db.Text = "P11D(b)"
        '
        'mnuBlankP46Car
        '
        Me.mnuBlankP46Car.Index = 3
        Me.mnuBlankP46Car.Text = "P46(Car)"
        '
        'MenuItem8
        '
        Me.MenuItem8.Index = 11
        Me.MenuItem8.Text = "-"
        '
        'mnuWorksheets
        '
        Me.mnuWorksheets.Index = 12
        Me.mnuWorksheets.Text = "&Work sheets"
        '
        'MenuItem7
        '
        Me.MenuItem7.Index = 13
        Me.MenuItem7.Text = "-"
        '
        'mnuP11dStatusReport
        '
        Me.mnuP11dStatusReport.Index = 14
        Me.mnuP11dStatusReport.Text = "P11D &status summary"
        '
        'mnuUtils
        '
        Me.mnuUtils.Index = 3
        Me.mnuUtils.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuLicencing, Me.mnuBringForward, Me.mnuTaxYear, Me.mnuSort})
        Me.mnuUtils.Text = "Utilities"
        '
        'mnuLicencing
        '
        Me.mnuLicencing.Index = 0
        Me.mnuLicencing.Text = "Licencing"
        '
        'mnuBringForward
        '
        Me.mnuBringForward.Index = 1
        Me.mnuBringForward.Text = "Bring Forward"
        '
        'mnuTaxYear
        '
        Me.mnuTaxYear.Index = 2
        Me.mnuTaxYear.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuTaxYear2003, Me.mnuTaxYear2004, Me.mnuTaxYear2005, Me.mnuTaxYear2006, Me.mnuTaxYear2007, Me.mnuTaxYear2008, Me.mnuTaxYear2009, Me.mnuTaxYear2010, Me.mnuTaxYear2011, Me.mnuTaxYear2012, Me.mnuTaxYear2013, Me.mnuTaxYear2014})
        Me.mnuTaxYear.Text = "Tax Year"
        '
        'mnuTaxYear2003
        '
        Me.mnuTaxYear2003.Index = 0
        Me.mnuTaxYear2003.RadioCheck = True
        Me.mnuTaxYear2003.Text = "2002 - 03"
        '
        'mnuTaxYear2004
        '
        Me.mnuTaxYear2004.Index = 1
        Me.mnuTaxYear2004.RadioCheck = True
        Me.mnuTaxYear2004.Text = "2003 - 04"
        '
        'mnuTaxYear2005
        '
        Me.mnuTaxYear2005.Index = 2
        Me.mnuTaxYear2005.RadioCheck = True
        Me.mnuTaxYear2005.Text = "2004 - 05"
        '
        'mnuTaxYear2006
        '
        Me.mnuTaxYear2006.Checked = True
        Me.mnuTaxYear2006.Index = 3
        Me.mnuTaxYear2006.RadioCheck = True
        Me.mnuTaxYear2006.Text = "2005 - 06"
        '
        'mnuTaxYear2007
        '
        Me.mnuTaxYear2007.Index = 4
        Me.mnuTaxYear2007.RadioCheck = True
        Me.mnuTaxYear2007.Text = "2006 - 07"
        '
        'mnuTaxYear2008
        '
        Me.mnuTaxYear2008.Index = 5
        Me.mnuTaxYear2008.RadioCheck = True
        Me.mnuTaxYear2008.Text = "2007 - 08"
        '
        'mnuTaxYear2009
        '
        Me.mnuTaxYear2009.Index = 6
        Me.mnuTaxYear2009.RadioCheck = True
        Me.mnuTaxYear2009.Text = "2008 - 09"
        '
        'mnuTaxYear2010
        '
        Me.mnuTaxYear2010.Index = 7
        Me.mnuTaxYear2010.RadioCheck = True
        Me.mnuTaxYear2010.Text = "2009 - 10"
        '
        'mnuTaxYear2011
        '
        Me.mnuTaxYear2011.Index = 8
        Me.mnuTaxYear2011.RadioCheck = True
        Me.mnuTaxYear2011.Text = "2010 - 11"
        '
        'mnuTaxYear2012
        '
        Me.mnuTaxYear2012.Index = 9
        Me.mnuTaxYear2012.RadioCheck = True
        Me.mnuTaxYear2012.Text = "2011 - 12"
        '
        'mnuTaxYear2013
        '
        Me.mnuTaxYear2013.Checked = True
        Me.mnuTaxYear2013.Index = 10
        Me.mnuTaxYear2013.RadioCheck = True
        Me.mnuTaxYear2013.Text = "2012 - 13"
        '
        'mnuTaxYear2014
        '
        Me.mnuTaxYear2014.Index = 11
        Me.mnuTaxYear2014.Text = "2013 - 14"
        '
        'mnuSort
        '
        Me.mnuSort.Index = 3
        Me.mnuSort.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuSortSF, Me.mnuSortSFT, Me.mnuSortTFS})
        Me.mnuSort.Text = "Client Sort"
        '
        'mnuSortSF
        '
        Me.mnuSortSF.Checked = True
        Me.mnuSortSF.Index = 0
        Me.mnuSortSF.RadioCheck = True
        Me.mnuSortSF.Text = "Surname, Forename"
        '
        'mnuSortSFT
        '
        Me.mnuSortSFT.Index = 1
        Me.mnuSortSFT.Text = "Surname, Forename, Title"
        '
        'mnuSortTFS
        '
        Me.mnuSortTFS.Index = 2
        Me.mnuSortTFS.Text = "Title Forename Surname"
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = -1
        Me.MenuItem1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem2})
        Me.MenuItem1.Text = "&File"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 0
        Me.MenuItem2.Text = "E&xit"
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = -1
        Me.MenuItem3.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem4})
        Me.MenuItem3.Text = "&Help"
        '
        'MenuItem4
        '
        Me.MenuItem4.Index = 0
        Me.MenuItem4.Text = "Text Comes from AssemblyInfo"
        '
        'OleDbCommandAllClientsBenefits
        '
        Me.OleDbCommandAllClientsBenefits.CommandText = "[AllClientsBenefits]"
        Me.OleDbCommandAllClientsBenefits.CommandType = System.Data.CommandType.StoredProcedure
        '
        'daGeneralBenefits
        '
        Me.daGeneralBenefits.SelectCommand = Me.OleDbSelectGeneralBenefits
        Me.daGeneralBenefits.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "General", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("AmountGood", "AmountGood"), New System.Data.Common.DataColumnMapping("BenefitDescription", "BenefitDescription"), New System.Data.Common.DataColumnMapping("BenefitID", "BenefitID"), New System.Data.Common.DataColumnMapping("ClientID", "ClientID"), New System.Data.Common.DataColumnMapping("Cost", "Cost"), New System.Data.Common.DataColumnMapping("DescriptionText", "DescriptionText"), New System.Data.Common.DataColumnMapping("Reference", "Reference"), New System.Data.Common.DataColumnMapping("Total", "Total"), New System.Data.Common.DataColumnMapping("YesNo", "YesNo")})})
        '
        'OleDbSelectGeneralBenefits
        '
        Me.OleDbSelectGeneralBenefits.CommandText = "SELECT AmountGood, BenefitDescription, BenefitID, ClientID, Cost, DescriptionText," & _
            " Reference, Total, [YesNo] FROM [General] WHERE (ClientID = ?) AND (TaxYear = ?)"
        Me.OleDbSelectGeneralBenefits.Connection = Me.OleDbConnectionP11d
        Me.OleDbSelectGeneralBenefits.Parameters.Add(New System.Data.OleDb.OleDbParameter("ClientID", System.Data.OleDb.OleDbType.Integer, 0, System.Data.ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "ClientID", System.Data.DataRowVersion.Current, Nothing))
        Me.OleDbSelectGeneralBenefits.Parameters.Add(New System.Data.OleDb.OleDbParameter("TaxYear", System.Data.OleDb.OleDbType.Integer, 0, System.Data.ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "TaxYear", System.Data.DataRowVersion.Current, Nothing))
        '
        'daLoanBenefits
        '
        Me.daLoanBenefits.SelectCommand = Me.OleDbSelectLoans
        Me.daLoanBenefits.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "Loans", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("CashEquivalent", "CashEquivalent"), New System.Data.Common.DataColumnMapping("ClientID", "ClientID"), New System.Data.Common.DataColumnMapping("DateDischarged", "DateDischarged"), New System.Data.Common.DataColumnMapping("DateMade", "DateMade"), New System.Data.Common.DataColumnMapping("InterestPaid", "InterestPaid"), New System.Data.Common.DataColumnMapping("JointBorrowers", "JointBorrowers"), New System.Data.Common.DataColumnMapping("LoanID", "LoanID"), New System.Data.Common.DataColumnMapping("LoanType", "LoanType"), New System.Data.Common.DataColumnMapping("MaximumOutstanding", "MaximumOutstanding"), New System.Data.Common.DataColumnMapping("Notes", "Notes"), New System.Data.Common.DataColumnMapping("OutstandingDischarged", "OutstandingDischarged"), New System.Data.Common.DataColumnMapping("OutstandingMade", "OutstandingMade"), New System.Data.Common.DataColumnMapping("Reference", "Reference")})})
        '
        'OleDbSelectLoans
        '
        Me.OleDbSelectLoans.CommandText = "SELECT CashEquivalent, ClientID, DateDischarged, DateMade, InterestPaid, JointBor" & _
            "rowers, LoanID, LoanType, MaximumOutstanding, Notes, OutstandingDischarged, Outs" & _
            "tandingMade, Reference FROM Loans WHERE (ClientID = ?) AND (TaxYear = ?)"
        Me.OleDbSelectLoans.Connection = Me.OleDbConnectionP11d
        Me.OleDbSelectLoans.Parameters.Add(New System.Data.OleDb.OleDbParameter("ClientID", System.Data.OleDb.OleDbType.Integer, 0, System.Data.ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "ClientID", System.Data.DataRowVersion.Current, Nothing))
        Me.OleDbSelectLoans.Parameters.Add(New System.Data.OleDb.OleDbParameter("TaxYear", System.Data.OleDb.OleDbType.Integer, 0, System.Data.ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "TaxYear", System.Data.DataRowVersion.Current, Nothing))
        '
        'daClientStatus
        '
        Me.daClientStatus.DeleteCommand = Me.OleDbDeleteClientStatus
        Me.daClientStatus.InsertCommand = Me.OleDbInsertClientStatus
        Me.daClientStatus.SelectCommand = Me.OleDbSelectClientStatus
        Me.daClientStatus.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "ClientStatus", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("ClientId", "ClientId"), New System.Data.Common.DataColumnMapping("P11dStatus", "P11dStatus"), New System.Data.Common.DataColumnMapping("P9dClient", "P9dClient")})})
        Me.daClientStatus.UpdateCommand = Me.OleDbUpdateClientStatus
        '
        'OleDbDeleteClientStatus
        '
        Me.OleDbDeleteClientStatus.CommandText = "DELETE FROM ClientStatus WHERE (ClientId = ?) AND (P11dStatus = ? OR ? IS NULL AN" & _
            "D P11dStatus IS NULL) AND (P9dClient = ?)"
        Me.OleDbDeleteClientStatus.Connection = Me.OleDbConnectionP11d
        Me.OleDbDeleteClientStatus.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_ClientId", System.Data.OleDb.OleDbType.Integer, 0, System.Data.ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "ClientId", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteClientStatus.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_P11dStatus", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "P11dStatus", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteClientStatus.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_P11dStatus1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "P11dStatus", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteClientStatus.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_P9dClient", System.Data.OleDb.OleDbType.[Boolean], 2, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "P9dClient", System.Data.DataRowVersion.Original, Nothing))
        '
        'OleDbInsertClientStatus
        '
        Me.OleDbInsertClientStatus.CommandText = "INSERT INTO ClientStatus(ClientId, P11dStatus, P9dClient) VALUES (?, ?, ?)"
        Me.OleDbInsertClientStatus.Connection = Me.OleDbConnectionP11d
        Me.OleDbInsertClientStatus.Parameters.Add(New System.Data.OleDb.OleDbParameter("ClientId", System.Data.OleDb.OleDbType.Integer, 0, System.Data.ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "ClientId", System.Data.DataRowVersion.Current, Nothing))
        Me.OleDbInsertClientStatus.Parameters.Add(New System.Data.OleDb.OleDbParameter("P11dStatus", System.Data.OleDb.OleDbType.VarWChar, 50, "P11dStatus"))
        Me.OleDbInsertClientStatus.Parameters.Add(New System.Data.OleDb.OleDbParameter("P9dClient", System.Data.OleDb.OleDbType.[Boolean], 2, "P9dClient"))
        '
        'OleDbSelectClientStatus
        '
        Me.OleDbSelectClientStatus.CommandText = "SELECT ClientId, P11dStatus, P9dClient FROM ClientStatus"
        Me.OleDbSelectClientStatus.Connection = Me.OleDbConnectionP11d
        '
        'OleDbUpdateClientStatus
        '
        Me.OleDbUpdateClientStatus.CommandText = "UPDATE ClientStatus SET ClientId = ?, P11dStatus = ?, P9dClient = ? WHERE (ClientI" & _
            "d = ?)"
        Me.OleDbUpdateClientStatus.Connection = Me.OleDbConnectionP11d
        Me.OleDbUpdateClientStatus.Parameters.Add(New System.Data.OleDb.OleDbParameter("ClientId", System.Data.OleDb.OleDbType.Integer, 0, System.Data.ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "ClientId", System.Data.DataRowVersion.Current, Nothing))
        Me.OleDbUpdateClientStatus.Parameters.Add(New System.Data.OleDb.OleDbParameter("P11dStatus", System.Data.OleDb.OleDbType.VarWChar, 50, "P11dStatus"))
        Me.OleDbUpdateClientStatus.Parameters.Add(New System.Data.OleDb.OleDbParameter("P9dClient", System.Data.OleDb.OleDbType.[Boolean], 2, "P9dClient"))
        Me.OleDbUpdateClientStatus.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_ClientId", System.Data.OleDb.OleDbType.Integer, 0, System.Data.ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "ClientId", System.Data.DataRowVersion.Original, Nothing))
        '
        'daClientCars
        '
        Me.daClientCars.SelectCommand = Me.OleDbSelectCars
        Me.daClientCars.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "Cars", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("carsId", "carsId"), New System.Data.Common.DataColumnMapping("Expr1", "Expr1"), New System.Data.Common.DataColumnMapping("ClientId", "ClientId"), New System.Data.Common.DataColumnMapping("Description", "Description"), New System.Data.Common.DataColumnMapping("Make", "Make"), New System.Data.Common.DataColumnMapping("Model", "Model"), New System.Data.Common.DataColumnMapping("regNo", "regNo"), New System.Data.Common.DataColumnMapping("ClientCarsId", "ClientCarsId")})})
        '
        'OleDbSelectCars
        '
        Me.OleDbSelectCars.CommandText = "SELECT Cars.carsId, ClientCars.CarsId AS Expr1, ClientCars.ClientId, Cars.Descri" & _
            "ption, Cars.Make, Cars.Model, Cars.regNo, ClientCars.ClientCarsId, ClientCars.Da" & _
            "teAvailable, ClientCars.DateWithdrawn, ClientCars.RecordType, ClientCars.Replac" & _
            "ingRegNo FROM Cars INNER JOIN ClientCars ON Cars.carsId = ClientCars.CarsId WHER" & _
            "E (ClientCars.ClientId = ?)"
        Me.OleDbSelectCars.Connection = Me.OleDbConnectionP11d
        Me.OleDbSelectCars.Parameters.Add(New System.Data.OleDb.OleDbParameter("ClientId", System.Data.OleDb.OleDbType.Integer, 0, System.Data.ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "ClientId", System.Data.DataRowVersion.Current, Nothing))
        '
        'daCompanyEmployees
        '
        Me.daCompanyEmployees.SelectCommand = Me.OleDbSelectCompanyEmployees
        '
        'OleDbSelectCompanyEmployees
        '
        Me.OleDbSelectCompanyEmployees.CommandText = "SELECT * FROM ClientData WHERE (EmployerId = ?)"
        Me.OleDbSelectCompanyEmployees.Connection = Me.OleDbConnectionCentralDB
        Me.OleDbSelectCompanyEmployees.Parameters.Add(New System.Data.OleDb.OleDbParameter("EmployerId", System.Data.OleDb.OleDbType.Integer, 0, System.Data.ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "EmployerId", System.Data.DataRowVersion.Current, Nothing))
        '
        'daEmployeesCars
        '
        Me.daEmployeesCars.SelectCommand = Me.OleDbSelectEmployeesCars
        '
        'OleDbSelectEmployeesCars
        '
        Me.OleDbSelectEmployeesCars.CommandText = "SELECT ClientId, CarsId FROM ClientCars WHERE (ClientId = ?)"
        Me.OleDbSelectEmployeesCars.Connection = Me.OleDbConnectionP11d
        Me.OleDbSelectEmployeesCars.Parameters.Add(New System.Data.OleDb.OleDbParameter("ClientId", System.Data.OleDb.OleDbType.Integer, 0, System.Data.ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "ClientId", System.Data.DataRowVersion.Current, Nothing))
        '
        'daMileage
        '
        Me.daMileage.SelectCommand = Me.OleDbSelectCommand1
        Me.daMileage.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "Mileage", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("ClientId", "ClientId"), New System.Data.Common.DataColumnMapping("MileageAllowance", "MileageAllowance"), New System.Data.Common.DataColumnMapping("MileageId", "MileageId"), New System.Data.Common.DataColumnMapping("Passenger1BusinessMiles", "Passenger1BusinessMiles"), New System.Data.Common.DataColumnMapping("Passenger1ExtraPaid", "Passenger1ExtraPaid"), New System.Data.Common.DataColumnMapping("Passenger2BusinessMiles", "Passenger2BusinessMiles"), New System.Data.Common.DataColumnMapping("Passenger2ExtraPaid", "Passenger2ExtraPaid"), New System.Data.Common.DataColumnMapping("Passenger3BusinessMiles", "Passenger3BusinessMiles"), New System.Data.Common.DataColumnMapping("Passenger3ExtraPaid", "Passenger3ExtraPaid"), New System.Data.Common.DataColumnMapping("Passenger4BusinessMiles", "Passenger4BusinessMiles"), New System.Data.Common.DataColumnMapping("Passenger4ExtraPaid", "Passenger4ExtraPaid"), New System.Data.Common.DataColumnMapping("Passenger5BusinessMiles", "Passenger5BusinessMiles"), New System.Data.Common.DataColumnMapping("Passenger5ExtraPaid", "Passenger5ExtraPaid"), New System.Data.Common.DataColumnMapping("TaxYear", "TaxYear"), New System.Data.Common.DataColumnMapping("TotalEmployerPaid", "TotalEmployerPaid"), New System.Data.Common.DataColumnMapping("TotalMileage", "TotalMileage"), New System.Data.Common.DataColumnMapping("VehicleType", "VehicleType"), New System.Data.Common.DataColumnMapping("TotalPassengerMiles", "TotalPassengerMiles"), New System.Data.Common.DataColumnMapping("TotalPassengerPaid", "TotalPassengerPaid"), New System.Data.Common.DataColumnMapping("Description", "Description"), New System.Data.Common.DataColumnMapping("Expr1", "Expr1")})})
        '
        'OleDbSelectCommand1
        '
        Me.OleDbSelectCommand1.CommandText = "SELECT Mileage.ClientId, Mileage.MileageAllowance, Mileage.MileageId, Mileage.Pas" & _
            "senger1BusinessMiles, Mileage.Passenger1ExtraPaid, Mileage.Passenger2BusinessMil" & _
            "es, Mileage.Passenger2ExtraPaid, Mileage.Passenger3BusinessMiles, Mileage.Passen" & _
            "ger3ExtraPaid, Mileage.Passenger4BusinessMiles, Mileage.Passenger4ExtraPaid, Mil" & _
            "eage.Passenger5BusinessMiles, Mileage.Passenger5ExtraPaid, Mileage.TaxYear, Mile" & _
            "age.TotalEmployerPaid, Mileage.TotalMileage, Mileage.VehicleType, Mileage.TotalP" & _
            "assengerMiles, Mileage.TotalPassengerPaid, VehicleTypes.Description FROM Mileage" & _
            " INNER JOIN VehicleTypes ON Mileage.VehicleType = VehicleTypes.vehicleType WHERE" & _
            " (Mileage.ClientId = ?) AND (Mileage.TaxYear = ?)"
        Me.OleDbSelectCommand1.Connection = Me.OleDbConnectionP11d
        Me.OleDbSelectCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("ClientId", System.Data.OleDb.OleDbType.Integer, 0, System.Data.ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "ClientId", System.Data.DataRowVersion.Current, Nothing))
        Me.OleDbSelectCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("TaxYear", System.Data.OleDb.OleDbType.Integer, 0, System.Data.ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "TaxYear", System.Data.DataRowVersion.Current, Nothing))
        '
        'daAccommodation
        '
        Me.daAccommodation.SelectCommand = Me.OleDbSelectAccommodation
        Me.daAccommodation.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "AccommodationRecords", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("AccommodationCost", "AccommodationCost"), New System.Data.Common.DataColumnMapping("AnnualValue", "AnnualValue"), New System.Data.Common.DataColumnMapping("CashEquiviloent", "CashEquiviloent"), New System.Data.Common.DataColumnMapping("ClientID", "ClientID"), New System.Data.Common.DataColumnMapping("Description", "Description"), New System.Data.Common.DataColumnMapping("EmployerRentPaid", "EmployerRentPaid"), New System.Data.Common.DataColumnMapping("FromDate", "FromDate"), New System.Data.Common.DataColumnMapping("MadeGood", "MadeGood"), New System.Data.Common.DataColumnMapping("PaymentsMadeToCost", "PaymentsMadeToCost"), New System.Data.Common.DataColumnMapping("PropertyAddress", "PropertyAddress"), New System.Data.Common.DataColumnMapping("Reference", "Reference"), New System.Data.Common.DataColumnMapping("RentpaidByEmployee", "RentpaidByEmployee"), New System.Data.Common.DataColumnMapping("ToDate", "ToDate"), New System.Data.Common.DataColumnMapping("CashEquivalent", "CashEquivalent")})})
        '
        'OleDbSelectAccommodation
        '
        Me.OleDbSelectAccommodation.CommandText = "SELECT AccommodationCost, AnnualValue, ClientID, Description, EmployerRentPaid, F" & _
            "romDate, MadeGood, PaymentsMadeToCost, PropertyAddress, Reference, RentpaidByEmp" & _
            "loyee, ToDate, CashEquivalent FROM AccommodationRecords WHERE (ClientID = ?) AND" & _
            " (TaxYear = ?)"
        Me.OleDbSelectAccommodation.Connection = Me.OleDbConnectionP11d
        Me.OleDbSelectAccommodation.Parameters.Add(New System.Data.OleDb.OleDbParameter("ClientID", System.Data.OleDb.OleDbType.VarWChar, 50, "ClientID"))
        Me.OleDbSelectAccommodation.Parameters.Add(New System.Data.OleDb.OleDbParameter("TaxYear", System.Data.OleDb.OleDbType.Integer, 0, System.Data.ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "TaxYear", System.Data.DataRowVersion.Current, Nothing))
        '
        'daRelocation
        '
        Me.daRelocation.SelectCommand = Me.OleDbSelectRelocation
        Me.daRelocation.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "Relocation", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("ClientId", "ClientId"), New System.Data.Common.DataColumnMapping("CostAccommodation", "CostAccommodation"), New System.Data.Common.DataColumnMapping("CostEmployee", "CostEmployee"), New System.Data.Common.DataColumnMapping("CostEmployer", "CostEmployer"), New System.Data.Common.DataColumnMapping("GrossExpense", "GrossExpense"), New System.Data.Common.DataColumnMapping("QualifyingExpenses", "QualifyingExpenses"), New System.Data.Common.DataColumnMapping("Reference", "Reference")})})
        '
        'OleDbSelectRelocation
        '
        Me.OleDbSelectRelocation.CommandText = "SELECT ClientId, CostAccommodation, CostEmployee, CostEmployer, GrossExpense, Qua" & _
            "lifyingExpenses, Reference FROM Relocation WHERE (ClientId = ?) AND (TaxYear = ?" & _
            ")"
        Me.OleDbSelectRelocation.Connection = Me.OleDbConnectionP11d
        Me.OleDbSelectRelocation.Parameters.Add(New System.Data.OleDb.OleDbParameter("ClientId", System.Data.OleDb.OleDbType.Integer, 0, System.Data.ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "ClientId", System.Data.DataRowVersion.Current, Nothing))
        Me.OleDbSelectRelocation.Parameters.Add(New System.Data.OleDb.OleDbParameter("TaxYear", System.Data.OleDb.OleDbType.Integer, 0, System.Data.ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "TaxYear", System.Data.DataRowVersion.Current, Nothing))
        '
        'statusPanelClient1
        '
        Me.statusPanelClient1.Text = "Client details"
        '
        'statusbarClient
        '
        Me.statusbarClient.Dock = System.Windows.Forms.DockStyle.Top
        Me.statusbarClient.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.statusbarClient.Location = New System.Drawing.Point(196, 78)
        Me.statusbarClient.Name = "statusbarClient"
        Me.statusbarClient.Panels.AddRange(New System.Windows.Forms.StatusBarPanel() {Me.statusPanelClient1})
        Me.statusbarClient.ShowPanels = True
        Me.statusbarClient.Size = New System.Drawing.Size(698, 21)
        Me.statusbarClient.SizingGrip = False
        Me.statusbarClient.TabIndex = 31
        '
        'daBusinessCars
        '
        Me.daBusinessCars.SelectCommand = Me.OleDbSelectBusinessCars
        Me.daBusinessCars.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "Cars", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("BusinessId", "BusinessId"), New System.Data.Common.DataColumnMapping("carsId", "carsId"), New System.Data.Common.DataColumnMapping("co2Emmission", "co2Emmission"), New System.Data.Common.DataColumnMapping("DateAvailableFrom", "DateAvailableFrom"), New System.Data.Common.DataColumnMapping("DateAvailableTo", "DateAvailableTo"), New System.Data.Common.DataColumnMapping("DateFirstRegistered", "DateFirstRegistered"), New System.Data.Common.DataColumnMapping("Description", "Description"), New System.Data.Common.DataColumnMapping("EngineSize", "EngineSize"), New System.Data.Common.DataColumnMapping("FuelType", "FuelType"), New System.Data.Common.DataColumnMapping("Make", "Make"), New System.Data.Common.DataColumnMapping("Model", "Model"), New System.Data.Common.DataColumnMapping("PriceAccessories", "PriceAccessories"), New System.Data.Common.DataColumnMapping("PriceNew", "PriceNew"), New System.Data.Common.DataColumnMapping("regNo", "regNo")})})
        '
        'OleDbSelectBusinessCars
        '
        Me.OleDbSelectBusinessCars.CommandText = "SELECT BusinessId, carsId, co2Emmission, DateAvailableFrom, DateAvailableTo, Date" & _
            "FirstRegistered, Description, EngineSize, FuelType, Make, Model, PriceAccessorie" & _
            "s, PriceNew, regNo FROM Cars WHERE (BusinessId = ?) ORDER BY regNo"
        Me.OleDbSelectBusinessCars.Connection = Me.OleDbConnectionP11d
        Me.OleDbSelectBusinessCars.Parameters.Add(New System.Data.OleDb.OleDbParameter("BusinessId", System.Data.OleDb.OleDbType.Integer, 0, System.Data.ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "BusinessId", System.Data.DataRowVersion.Current, Nothing))
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.btnP9D)
        Me.Panel1.Controls.Add(Me.btnP46)
        Me.Panel1.Controls.Add(Me.btnP11Db)
        Me.Panel1.Controls.Add(Me.btnP11D)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel1.Location = New System.Drawing.Point(766, 136)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(128, 343)
        Me.Panel1.TabIndex = 32
        '
        'btnP9D
        '
        Me.btnP9D.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnP9D.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnP9D.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnP9D.Location = New System.Drawing.Point(16, 288)
        Me.btnP9D.Name = "btnP9D"
        Me.btnP9D.Size = New System.Drawing.Size(94, 28)
        Me.btnP9D.TabIndex = 6
        Me.btnP9D.Text = "P9D"
        '
        'btnP46
        '
        Me.btnP46.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnP46.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnP46.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnP46.Location = New System.Drawing.Point(16, 232)
        Me.btnP46.Name = "btnP46"
        Me.btnP46.Size = New System.Drawing.Size(94, 28)
        Me.btnP46.TabIndex = 5
        Me.btnP46.Text = "P46 (Car)"
        '
        'btnP11Db
        '
        Me.btnP11Db.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnP11Db.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnP11Db.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnP11Db.Location = New System.Drawing.Point(16, 176)
        Me.btnP11Db.Name = "btnP11Db"
        Me.btnP11Db.Size = New System.Drawing.Size(94, 28)
        Me.btnP11Db.TabIndex = 4
        Me.btnP11Db.Text = "P11D (b)"
        '
        'btnP11D
        '
        Me.btnP11D.AccessibleDescription = ""
        Me.btnP11D.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnP11D.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnP11D.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnP11D.Location = New System.Drawing.Point(16, 120)
        Me.btnP11D.Name = "btnP11D"
        Me.btnP11D.Size = New System.Drawing.Size(94, 28)
        Me.btnP11D.TabIndex = 3
        Me.btnP11D.Text = "P11D"
        '
        'Label2
        '
        Me.Label2.ImageList = Me.imagelistToolbar
        Me.Label2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label2.Location = New System.Drawing.Point(8, 8)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(112, 64)
        Me.Label2.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label1.Location = New System.Drawing.Point(2, 72)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(120, 32)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "P11D Reports"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frmMain
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.AutoScrollMargin = New System.Drawing.Size(0, 15)
        Me.ClientSize = New System.Drawing.Size(896, 529)
        Me.Controls.Add(Me.tabcontrolBenefits)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.panelButtons)
        Me.Controls.Add(Me.statusbarClient)
        Me.Controls.Add(Me.splitterVertical)
        Me.Controls.Add(Me.clienttreeviewClient)
        Me.Controls.Add(Me.panelClients)
        Me.Controls.Add(Me.statusMain)
        Me.Controls.Add(Me.toolbarMain)
        Me.DockPadding.All = 2
        Me.HelpButton = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Menu = Me.mnuMain
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Title Comes from Assembly Info"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.panelClients.ResumeLayout(False)
        Me.panelButtons.ResumeLayout(False)
        Me.tabcontrolBenefits.ResumeLayout(False)
        Me.tabGeneralBenefit.ResumeLayout(False)
        CType(Me.dgridGeneralBenefits, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsBenefits1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabCars.ResumeLayout(False)
        CType(Me.dgridBusinessCars, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgridCars, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabRelocation.ResumeLayout(False)
        CType(Me.dgridRelocation, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabMileage.ResumeLayout(False)
        CType(Me.dgridMileage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabLoanBenefits.ResumeLayout(False)
        CType(Me.dgridLoanBenefits, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabAccommodation.ResumeLayout(False)
        CType(Me.dgridAccom, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsAdjustments1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.statusPanel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.statusPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.statusPanelClient1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
