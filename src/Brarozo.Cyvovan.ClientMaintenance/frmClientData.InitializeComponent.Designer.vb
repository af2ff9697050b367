Imports System.Resources

Partial Public Class frmClientData
    Inherits System.Windows.Forms.Form


    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer. 
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmClientData))
        Me.btnAccept = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.statusClient = New System.Windows.Forms.StatusBar
        Me.tabClientData = New System.Windows.Forms.TabControl
        Me.tabPersonal = New System.Windows.Forms.TabPage
        Me.txtDOB = New Brarozo.Cyvovan.Controls.Extended.DateTimePicker
        Me.labelTaxCode = New System.Windows.Forms.Label
        Me.txtTaxCode = New Brarozo.Cyvovan.Controls.Extended.TaxCodeBox
        Me.DsClientData1 = New Brarozo.Cyvovan.ClientMaintenance.dsClientData
        Me.LableNINO = New System.Windows.Forms.Label
        Me.txtNINO = New Brarozo.Cyvovan.Controls.Extended.NIBox
        Me.labelWorkNumber = New System.Windows.Forms.Label
        Me.txtWorkId = New Brarozo.Cyvovan.Controls.Extended.SortCodeBox
        Me.labelEmployerID = New System.Windows.Forms.Label
        Me.txtEmployerID = New System.Windows.Forms.TextBox
        Me.labelInitial = New System.Windows.Forms.Label
        Me.txtInitial = New System.Windows.Forms.TextBox
        Me.labelDOB = New System.Windows.Forms.Label
        Me.labelClientID = New System.Windows.Forms.Label
        Me.labelTitle = New System.Windows.Forms.Label
        Me.labelSurname = New System.Windows.Forms.Label
        Me.labelForename = New System.Windows.Forms.Label
        Me.groupboxSex = New System.Windows.Forms.GroupBox
        Me.radioFemale = New System.Windows.Forms.RadioButton
        Me.radioMale = New System.Windows.Forms.RadioButton
        Me.txtClientID = New System.Windows.Forms.TextBox
        Me.txtSurname = New System.Windows.Forms.TextBox
        Me.txtTitle = New System.Windows.Forms.TextBox
        Me.txtForename = New System.Windows.Forms.TextBox
        Me.checkboxDirector = New System.Windows.Forms.CheckBox
        Me.tabContact = New System.Windows.Forms.TabPage
        Me.txtAddress = New System.Windows.Forms.TextBox
        Me.labelEmail = New System.Windows.Forms.Label
        Me.txtEmail = New Brarozo.Cyvovan.Controls.Extended.eMailBox
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.labelFax = New System.Windows.Forms.Label
        Me.txtFax = New Brarozo.Cyvovan.Controls.Extended.TelephoneBox
        Me.labelTelephone = New System.Windows.Forms.Label
        Me.labelAddress = New System.Windows.Forms.Label
        Me.labelPostcode = New System.Windows.Forms.Label
        Me.txtTelephone = New Brarozo.Cyvovan.Controls.Extended.TelephoneBox
        Me.tabBusiness = New System.Windows.Forms.TabPage
        Me.lableAccountOffice = New System.Windows.Forms.Label
        Me.txtAccountOffice = New System.Windows.Forms.TextBox
        Me.labelTaxDistrict = New System.Windows.Forms.Label
        Me.txtPAYEDistrict = New Brarozo.Cyvovan.Controls.Extended.TaxDistrictBox
        Me.labelPAYETaxREference = New System.Windows.Forms.Label
        Me.txtPAYEReference = New Brarozo.Cyvovan.Controls.Extended.TaxRefBox
        Me.checkboxSupplier = New System.Windows.Forms.CheckBox
        Me.checkboxCustomer = New System.Windows.Forms.CheckBox
        Me.labelContact = New System.Windows.Forms.Label
        Me.txtContact = New System.Windows.Forms.TextBox
        Me.labelBusinessID = New System.Windows.Forms.Label
        Me.txtBusinessID = New System.Windows.Forms.TextBox
        Me.labelBusinessName = New System.Windows.Forms.Label
        Me.labelBusType = New System.Windows.Forms.Label
        Me.txtBusinessName = New System.Windows.Forms.TextBox
        Me.tabNotes = New System.Windows.Forms.TabPage
        Me.txtMemo = New System.Windows.Forms.TextBox
        Me.labelMemo = New System.Windows.Forms.Label
        Me.tabProducts = New System.Windows.Forms.TabPage
        Me.lvProducts = New System.Windows.Forms.ListView
        Me.labelProducts = New System.Windows.Forms.Label
        Me.tabDepartments = New System.Windows.Forms.TabPage
        Me.btnDepartmentRemove = New System.Windows.Forms.Button
        Me.btnDepartmentAdd = New System.Windows.Forms.Button
        Me.lvDepartments = New System.Windows.Forms.ListView
        Me.labelDepartments = New System.Windows.Forms.Label
        Me.splitterClient = New System.Windows.Forms.Splitter
        Me.panelBtns = New System.Windows.Forms.Panel
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.btnRefreshPAYEdata = New System.Windows.Forms.Button
        Me.btnGetPAYEdata = New System.Windows.Forms.Button
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.btnApply = New System.Windows.Forms.Button
        Me.btnDelete = New System.Windows.Forms.Button
        Me.btnAdd = New System.Windows.Forms.Button
        Me.menuTreeView = New System.Windows.Forms.ContextMenu
        Me.mnuitemAddClient = New System.Windows.Forms.MenuItem
        Me.mnuitemDelete = New System.Windows.Forms.MenuItem
        Me.daProducts = New System.Data.OleDb.OleDbDataAdapter
        Me.OleDbSelectProduct = New System.Data.OleDb.OleDbCommand
        Me.OleDbConnection = New System.Data.OleDb.OleDbConnection
        Me.OleDbUpdateProduct = New System.Data.OleDb.OleDbCommand
        Me.daClientRegistration = New System.Data.OleDb.OleDbDataAdapter
        Me.OleDbSelectregistration = New System.Data.OleDb.OleDbCommand
        Me.OleDbUpdateRegistration = New System.Data.OleDb.OleDbCommand
        Me.daClientData = New System.Data.OleDb.OleDbDataAdapter
        Me.OleDbDeleteCommand2 = New System.Data.OleDb.OleDbCommand
        Me.OleDbInsertCommand2 = New System.Data.OleDb.OleDbCommand
        Me.OleDbSelectCommand4 = New System.Data.OleDb.OleDbCommand
        Me.OleDbUpdateCommand4 = New System.Data.OleDb.OleDbCommand
        Me.OleDbDeleteClient = New System.Data.OleDb.OleDbCommand
        Me.OleDbInsertClient = New System.Data.OleDb.OleDbCommand
        Me.OleDbSelectClient = New System.Data.OleDb.OleDbCommand
        Me.OleDbUpdateClient = New System.Data.OleDb.OleDbCommand
        Me.panelClients = New System.Windows.Forms.Panel
        Me.tvClient = New Brarozo.Cyvovan.ClientTreeView.ClientTreeView
        Me.comboClientSelect = New System.Windows.Forms.ComboBox
        Me.daDepartments = New System.Data.OleDb.OleDbDataAdapter
        Me.OleDbDeleteCommand4 = New System.Data.OleDb.OleDbCommand
        Me.OleDbInsertCommand4 = New System.Data.OleDb.OleDbCommand
        Me.OleDbSelectCommand1 = New System.Data.OleDb.OleDbCommand
        Me.OleDbUpdateCommand3 = New System.Data.OleDb.OleDbCommand
        Me.daClientDepartments = New System.Data.OleDb.OleDbDataAdapter
        Me.OleDbDeleteCommand1 = New System.Data.OleDb.OleDbCommand
        Me.OleDbInsertCommand1 = New System.Data.OleDb.OleDbCommand
        Me.OleDbSelectCommand2 = New System.Data.OleDb.OleDbCommand
        Me.OleDbUpdateCommand1 = New System.Data.OleDb.OleDbCommand
        Me.daDepartmentsDepartments = New System.Data.OleDb.OleDbDataAdapter
        Me.OleDbDeleteCommand3 = New System.Data.OleDb.OleDbCommand
        Me.OleDbInsertCommand3 = New System.Data.OleDb.OleDbCommand
        Me.OleDbSelectCommand3 = New System.Data.OleDb.OleDbCommand
        Me.OleDbUpdateCommand2 = New System.Data.OleDb.OleDbCommand
        Me.mnuMain = New System.Windows.Forms.MainMenu
        Me.mnuFile = New System.Windows.Forms.MenuItem
        Me.mnuExit = New System.Windows.Forms.MenuItem
        Me.mnuImport = New System.Windows.Forms.MenuItem
        Me.mnuPAYEImport = New System.Windows.Forms.MenuItem
        Me.mnuPAYEUpdate = New System.Windows.Forms.MenuItem
        Me.OleDbCommandUpdateRegistration = New System.Data.OleDb.OleDbCommand
        Me.OleDbCommand2 = New System.Data.OleDb.OleDbCommand
        Me.OleDbCommand3 = New System.Data.OleDb.OleDbCommand
        Me.OleDbCommandDeleteClient = New System.Data.OleDb.OleDbCommand
        Me.OleDbCommand5 = New System.Data.OleDb.OleDbCommand
        Me.daClientType = New System.Data.OleDb.OleDbDataAdapter
        Me.OleDbSelectClientType = New System.Data.OleDb.OleDbCommand
        Me.tabClientData.SuspendLayout()
        Me.tabPersonal.SuspendLayout()
        CType(Me.DsClientData1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.groupboxSex.SuspendLayout()
        Me.tabContact.SuspendLayout()
        Me.tabBusiness.SuspendLayout()
        Me.tabNotes.SuspendLayout()
        Me.tabProducts.SuspendLayout()
        Me.tabDepartments.SuspendLayout()
        Me.panelBtns.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.panelClients.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnAccept
        '
        Me.btnAccept.AccessibleDescription = resources.GetString("btnAccept.AccessibleDescription")
        Me.btnAccept.AccessibleName = resources.GetString("btnAccept.AccessibleName")
        Me.btnAccept.Anchor = CType(resources.GetObject("btnAccept.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btnAccept.BackgroundImage = CType(resources.GetObject("btnAccept.BackgroundImage"), System.Drawing.Image)
        Me.btnAccept.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnAccept.Dock = CType(resources.GetObject("btnAccept.Dock"), System.Windows.Forms.DockStyle)
        Me.btnAccept.Enabled = CType(resources.GetObject("btnAccept.Enabled"), Boolean)
        Me.btnAccept.FlatStyle = CType(resources.GetObject("btnAccept.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btnAccept.Font = CType(resources.GetObject("btnAccept.Font"), System.Drawing.Font)
        Me.btnAccept.Image = CType(resources.GetObject("btnAccept.Image"), System.Drawing.Image)
        Me.btnAccept.ImageAlign = CType(resources.GetObject("btnAccept.ImageAlign"), System.Drawing.ContentAlignment)
        Me.btnAccept.ImageIndex = CType(resources.GetObject("btnAccept.ImageIndex"), Integer)
        Me.btnAccept.ImeMode = CType(resources.GetObject("btnAccept.ImeMode"), System.Windows.Forms.ImeMode)
        Me.btnAccept.Location = CType(resources.GetObject("btnAccept.Location"), System.Drawing.Point)
        Me.btnAccept.Name = "btnAccept"
        Me.btnAccept.RightToLeft = CType(resources.GetObject("btnAccept.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.btnAccept.Size = CType(resources.GetObject("btnAccept.Size"), System.Drawing.Size)
        Me.btnAccept.TabIndex = CType(resources.GetObject("btnAccept.TabIndex"), Integer)
        Me.btnAccept.Text = resources.GetString("btnAccept.Text")
        Me.btnAccept.TextAlign = CType(resources.GetObject("btnAccept.TextAlign"), System.Drawing.ContentAlignment)
        Me.btnAccept.Visible = CType(resources.GetObject("btnAccept.Visible"), Boolean)
        '
        'btnCancel
        '
        Me.btnCancel.AccessibleDescription = resources.GetString("btnCancel.AccessibleDescription")
        Me.btnCancel.AccessibleName = resources.GetString("btnCancel.AccessibleName")
        Me.btnCancel.Anchor = CType(resources.GetObject("btnCancel.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.BackgroundImage = CType(resources.GetObject("btnCancel.BackgroundImage"), System.Drawing.Image)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Dock = CType(resources.GetObject("btnCancel.Dock"), System.Windows.Forms.DockStyle)
        Me.btnCancel.Enabled = CType(resources.GetObject("btnCancel.Enabled"), Boolean)
        Me.btnCancel.FlatStyle = CType(resources.GetObject("btnCancel.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btnCancel.Font = CType(resources.GetObject("btnCancel.Font"), System.Drawing.Font)
        Me.btnCancel.Image = CType(resources.GetObject("btnCancel.Image"), System.Drawing.Image)
        Me.btnCancel.ImageAlign = CType(resources.GetObject("btnCancel.ImageAlign"), System.Drawing.ContentAlignment)
        Me.btnCancel.ImageIndex = CType(resources.GetObject("btnCancel.ImageIndex"), Integer)
        Me.btnCancel.ImeMode = CType(resources.GetObject("btnCancel.ImeMode"), System.Windows.Forms.ImeMode)
        Me.btnCancel.Location = CType(resources.GetObject("btnCancel.Location"), System.Drawing.Point)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.RightToLeft = CType(resources.GetObject("btnCancel.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.btnCancel.Size = CType(resources.GetObject("btnCancel.Size"), System.Drawing.Size)
        Me.btnCancel.TabIndex = CType(resources.GetObject("btnCancel.TabIndex"), Integer)
        Me.btnCancel.Text = resources.GetString("btnCancel.Text")
        Me.btnCancel.TextAlign = CType(resources.GetObject("btnCancel.TextAlign"), System.Drawing.ContentAlignment)
        Me.btnCancel.Visible = CType(resources.GetObject("btnCancel.Visible"), Boolean)
        '
        'statusClient
        '
        Me.statusClient.AccessibleDescription = resources.GetString("statusClient.AccessibleDescription")
        Me.statusClient.AccessibleName = resources.GetString("statusClient.AccessibleName")
        Me.statusClient.Anchor = CType(resources.GetObject("statusClient.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.statusClient.BackgroundImage = CType(resources.GetObject("statusClient.BackgroundImage"), System.Drawing.Image)
        Me.statusClient.Dock = CType(resources.GetObject("statusClient.Dock"), System.Windows.Forms.DockStyle)
        Me.statusClient.Enabled = CType(resources.GetObject("statusClient.Enabled"), Boolean)
        Me.statusClient.Font = CType(resources.GetObject("statusClient.Font"), System.Drawing.Font)
        Me.statusClient.ImeMode = CType(resources.GetObject("statusClient.ImeMode"), System.Windows.Forms.ImeMode)
        Me.statusClient.Location = CType(resources.GetObject("statusClient.Location"), System.Drawing.Point)
        Me.statusClient.Name = "statusClient"
        Me.statusClient.RightToLeft = CType(resources.GetObject("statusClient.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.statusClient.Size = CType(resources.GetObject("statusClient.Size"), System.Drawing.Size)
        Me.statusClient.SizingGrip = False
        Me.statusClient.TabIndex = CType(resources.GetObject("statusClient.TabIndex"), Integer)
        Me.statusClient.Text = resources.GetString("statusClient.Text")
        Me.statusClient.Visible = CType(resources.GetObject("statusClient.Visible"), Boolean)
        '
        'tabClientData
        '
        Me.tabClientData.AccessibleDescription = resources.GetString("tabClientData.AccessibleDescription")
        Me.tabClientData.AccessibleName = resources.GetString("tabClientData.AccessibleName")
        Me.tabClientData.Alignment = CType(resources.GetObject("tabClientData.Alignment"), System.Windows.Forms.TabAlignment)
        Me.tabClientData.Anchor = CType(resources.GetObject("tabClientData.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.tabClientData.Appearance = CType(resources.GetObject("tabClientData.Appearance"), System.Windows.Forms.TabAppearance)
        Me.tabClientData.BackgroundImage = CType(resources.GetObject("tabClientData.BackgroundImage"), System.Drawing.Image)
        Me.tabClientData.Controls.Add(Me.tabPersonal)
        Me.tabClientData.Controls.Add(Me.tabContact)
        Me.tabClientData.Controls.Add(Me.tabBusiness)
        Me.tabClientData.Controls.Add(Me.tabNotes)
        Me.tabClientData.Controls.Add(Me.tabProducts)
        Me.tabClientData.Controls.Add(Me.tabDepartments)
        Me.tabClientData.Dock = CType(resources.GetObject("tabClientData.Dock"), System.Windows.Forms.DockStyle)
        Me.tabClientData.Enabled = CType(resources.GetObject("tabClientData.Enabled"), Boolean)
        Me.tabClientData.Font = CType(resources.GetObject("tabClientData.Font"), System.Drawing.Font)
        Me.tabClientData.ImeMode = CType(resources.GetObject("tabClientData.ImeMode"), System.Windows.Forms.ImeMode)
        Me.tabClientData.ItemSize = CType(resources.GetObject("tabClientData.ItemSize"), System.Drawing.Size)
        Me.tabClientData.Location = CType(resources.GetObject("tabClientData.Location"), System.Drawing.Point)
        Me.tabClientData.Name = "tabClientData"
        Me.tabClientData.Padding = CType(resources.GetObject("tabClientData.Padding"), System.Drawing.Point)
        Me.tabClientData.RightToLeft = CType(resources.GetObject("tabClientData.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.tabClientData.SelectedIndex = 0
        Me.tabClientData.ShowToolTips = CType(resources.GetObject("tabClientData.ShowToolTips"), Boolean)
        Me.tabClientData.Size = CType(resources.GetObject("tabClientData.Size"), System.Drawing.Size)
        Me.tabClientData.TabIndex = CType(resources.GetObject("tabClientData.TabIndex"), Integer)
        Me.tabClientData.Text = resources.GetString("tabClientData.Text")
        Me.tabClientData.Visible = CType(resources.GetObject("tabClientData.Visible"), Boolean)
        '
        'tabPersonal
        '
        Me.tabPersonal.AccessibleDescription = resources.GetString("tabPersonal.AccessibleDescription")
        Me.tabPersonal.AccessibleName = resources.GetString("tabPersonal.AccessibleName")
        Me.tabPersonal.Anchor = CType(resources.GetObject("tabPersonal.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.tabPersonal.AutoScroll = CType(resources.GetObject("tabPersonal.AutoScroll"), Boolean)
        Me.tabPersonal.AutoScrollMargin = CType(resources.GetObject("tabPersonal.AutoScrollMargin"), System.Drawing.Size)
        Me.tabPersonal.AutoScrollMinSize = CType(resources.GetObject("tabPersonal.AutoScrollMinSize"), System.Drawing.Size)
        Me.tabPersonal.BackgroundImage = CType(resources.GetObject("tabPersonal.BackgroundImage"), System.Drawing.Image)
        Me.tabPersonal.Controls.Add(Me.txtDOB)
        Me.tabPersonal.Controls.Add(Me.labelTaxCode)
        Me.tabPersonal.Controls.Add(Me.txtTaxCode)
        Me.tabPersonal.Controls.Add(Me.LableNINO)
        Me.tabPersonal.Controls.Add(Me.txtNINO)
        Me.tabPersonal.Controls.Add(Me.labelWorkNumber)
        Me.tabPersonal.Controls.Add(Me.txtWorkId)
        Me.tabPersonal.Controls.Add(Me.labelEmployerID)
        Me.tabPersonal.Controls.Add(Me.txtEmployerID)
        Me.tabPersonal.Controls.Add(Me.labelInitial)
        Me.tabPersonal.Controls.Add(Me.txtInitial)
        Me.tabPersonal.Controls.Add(Me.labelDOB)
        Me.tabPersonal.Controls.Add(Me.labelClientID)
        Me.tabPersonal.Controls.Add(Me.labelTitle)
        Me.tabPersonal.Controls.Add(Me.labelSurname)
        Me.tabPersonal.Controls.Add(Me.labelForename)
        Me.tabPersonal.Controls.Add(Me.groupboxSex)
        Me.tabPersonal.Controls.Add(Me.txtClientID)
        Me.tabPersonal.Controls.Add(Me.txtSurname)
        Me.tabPersonal.Controls.Add(Me.txtTitle)
        Me.tabPersonal.Controls.Add(Me.txtForename)
        Me.tabPersonal.Controls.Add(Me.checkboxDirector)
        Me.tabPersonal.Dock = CType(resources.GetObject("tabPersonal.Dock"), System.Windows.Forms.DockStyle)
        Me.tabPersonal.Enabled = CType(resources.GetObject("tabPersonal.Enabled"), Boolean)
        Me.tabPersonal.Font = CType(resources.GetObject("tabPersonal.Font"), System.Drawing.Font)
        Me.tabPersonal.ImageIndex = CType(resources.GetObject("tabPersonal.ImageIndex"), Integer)
        Me.tabPersonal.ImeMode = CType(resources.GetObject("tabPersonal.ImeMode"), System.Windows.Forms.ImeMode)
        Me.tabPersonal.Location = CType(resources.GetObject("tabPersonal.Location"), System.Drawing.Point)
        Me.tabPersonal.Name = "tabPersonal"
        Me.tabPersonal.RightToLeft = CType(resources.GetObject("tabPersonal.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.tabPersonal.Size = CType(resources.GetObject("tabPersonal.Size"), System.Drawing.Size)
        Me.tabPersonal.TabIndex = CType(resources.GetObject("tabPersonal.TabIndex"), Integer)
        Me.tabPersonal.Text = resources.GetString("tabPersonal.Text")
        Me.tabPersonal.ToolTipText = resources.GetString("tabPersonal.ToolTipText")
        Me.tabPersonal.Visible = CType(resources.GetObject("tabPersonal.Visible"), Boolean)
        '
        'txtDOB
        '
        Me.txtDOB.AccessibleDescription = resources.GetString("txtDOB.AccessibleDescription")
        Me.txtDOB.AccessibleName = resources.GetString("txtDOB.AccessibleName")
        Me.txtDOB.Anchor = CType(resources.GetObject("txtDOB.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.txtDOB.BackgroundImage = CType(resources.GetObject("txtDOB.BackgroundImage"), System.Drawing.Image)
        Me.txtDOB.CalendarFont = CType(resources.GetObject("txtDOB.CalendarFont"), System.Drawing.Font)
        Me.txtDOB.CustomFormat = "yyyy-MM-dd HH:mm:ss"
        Me.txtDOB.Dock = CType(resources.GetObject("txtDOB.Dock"), System.Windows.Forms.DockStyle)
        Me.txtDOB.DropDownAlign = CType(resources.GetObject("txtDOB.DropDownAlign"), System.Windows.Forms.LeftRightAlignment)
        Me.txtDOB.DroppedDown = False
        Me.txtDOB.Enabled = CType(resources.GetObject("txtDOB.Enabled"), Boolean)
        Me.txtDOB.Font = CType(resources.GetObject("txtDOB.Font"), System.Drawing.Font)
        Me.txtDOB.FormatEx = Brarozo.Cyvovan.Controls.Extended.DateTimePicker.dtpCustomExtensions.dtpCustomExtensions
        Me.txtDOB.ImeMode = CType(resources.GetObject("txtDOB.ImeMode"), System.Windows.Forms.ImeMode)
        Me.txtDOB.LinkedTo = Nothing
        Me.txtDOB.Location = CType(resources.GetObject("txtDOB.Location"), System.Drawing.Point)
        Me.txtDOB.Name = "txtDOB"
        Me.txtDOB.ReadOnly = False
        Me.txtDOB.RightToLeft = CType(resources.GetObject("txtDOB.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.txtDOB.RunDate = New Date(2007, 2, 8, 14, 58, 42, 26)
        Me.txtDOB.SelectionLength = 0
        Me.txtDOB.SelectionStart = 0
        Me.txtDOB.ShowButtons = True
        Me.txtDOB.Size = CType(resources.GetObject("txtDOB.Size"), System.Drawing.Size)
        Me.txtDOB.TabIndex = CType(resources.GetObject("txtDOB.TabIndex"), Integer)
        Me.txtDOB.Value = New Date(1753, 1, 1, 15, 8, 40, 119)
        Me.txtDOB.Visible = CType(resources.GetObject("txtDOB.Visible"), Boolean)
        '
        'labelTaxCode
        '
        Me.labelTaxCode.AccessibleDescription = resources.GetString("labelTaxCode.AccessibleDescription")
        Me.labelTaxCode.AccessibleName = resources.GetString("labelTaxCode.AccessibleName")
        Me.labelTaxCode.Anchor = CType(resources.GetObject("labelTaxCode.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.labelTaxCode.AutoSize = CType(resources.GetObject("labelTaxCode.AutoSize"), Boolean)
        Me.labelTaxCode.Dock = CType(resources.GetObject("labelTaxCode.Dock"), System.Windows.Forms.DockStyle)
        Me.labelTaxCode.Enabled = CType(resources.GetObject("labelTaxCode.Enabled"), Boolean)
        Me.labelTaxCode.Font = CType(resources.GetObject("labelTaxCode.Font"), System.Drawing.Font)
        Me.labelTaxCode.Image = CType(resources.GetObject("labelTaxCode.Image"), System.Drawing.Image)
        Me.labelTaxCode.ImageAlign = CType(resources.GetObject("labelTaxCode.ImageAlign"), System.Drawing.ContentAlignment)
        Me.labelTaxCode.ImageIndex = CType(resources.GetObject("labelTaxCode.ImageIndex"), Integer)
        Me.labelTaxCode.ImeMode = CType(resources.GetObject("labelTaxCode.ImeMode"), System.Windows.Forms.ImeMode)
        Me.labelTaxCode.Location = CType(resources.GetObject("labelTaxCode.Location"), System.Drawing.Point)
        Me.labelTaxCode.Name = "labelTaxCode"
        Me.labelTaxCode.RightToLeft = CType(resources.GetObject("labelTaxCode.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.labelTaxCode.Size = CType(resources.GetObject("labelTaxCode.Size"), System.Drawing.Size)
        Me.labelTaxCode.TabIndex = CType(resources.GetObject("labelTaxCode.TabIndex"), Integer)
        Me.labelTaxCode.Text = resources.GetString("labelTaxCode.Text")
        Me.labelTaxCode.TextAlign = CType(resources.GetObject("labelTaxCode.TextAlign"), System.Drawing.ContentAlignment)
        Me.labelTaxCode.Visible = CType(resources.GetObject("labelTaxCode.Visible"), Boolean)
        '
        'txtTaxCode
        '
        Me.txtTaxCode.AccessibleDescription = resources.GetString("txtTaxCode.AccessibleDescription")
        Me.txtTaxCode.AccessibleName = resources.GetString("txtTaxCode.AccessibleName")
        Me.txtTaxCode.Anchor = CType(resources.GetObject("txtTaxCode.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.txtTaxCode.AutoSize = CType(resources.GetObject("txtTaxCode.AutoSize"), Boolean)
        Me.txtTaxCode.BackgroundImage = CType(resources.GetObject("txtTaxCode.BackgroundImage"), System.Drawing.Image)
        Me.txtTaxCode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtTaxCode.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsClientData1, "ClientData.TaxCode"))
        Me.txtTaxCode.Dock = CType(resources.GetObject("txtTaxCode.Dock"), System.Windows.Forms.DockStyle)
        Me.txtTaxCode.Enabled = CType(resources.GetObject("txtTaxCode.Enabled"), Boolean)
        Me.txtTaxCode.Font = CType(resources.GetObject("txtTaxCode.Font"), System.Drawing.Font)
        Me.txtTaxCode.ImeMode = CType(resources.GetObject("txtTaxCode.ImeMode"), System.Windows.Forms.ImeMode)
        Me.txtTaxCode.Location = CType(resources.GetObject("txtTaxCode.Location"), System.Drawing.Point)
        Me.txtTaxCode.MaxLength = CType(resources.GetObject("txtTaxCode.MaxLength"), Integer)
        Me.txtTaxCode.Multiline = CType(resources.GetObject("txtTaxCode.Multiline"), Boolean)
        Me.txtTaxCode.Name = "txtTaxCode"
        Me.txtTaxCode.PasswordChar = CType(resources.GetObject("txtTaxCode.PasswordChar"), Char)
        Me.txtTaxCode.RightToLeft = CType(resources.GetObject("txtTaxCode.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.txtTaxCode.ScrollBars = CType(resources.GetObject("txtTaxCode.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.txtTaxCode.Size = CType(resources.GetObject("txtTaxCode.Size"), System.Drawing.Size)
        Me.txtTaxCode.TabIndex = CType(resources.GetObject("txtTaxCode.TabIndex"), Integer)
        Me.txtTaxCode.TaxYear = 0
        Me.txtTaxCode.Text = resources.GetString("txtTaxCode.Text")
        Me.txtTaxCode.TextAlign = CType(resources.GetObject("txtTaxCode.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.txtTaxCode.Visible = CType(resources.GetObject("txtTaxCode.Visible"), Boolean)
        Me.txtTaxCode.WordWrap = CType(resources.GetObject("txtTaxCode.WordWrap"), Boolean)
        '
        'DsClientData1
        '
        Me.DsClientData1.DataSetName = "dsClientData"
        Me.DsClientData1.Locale = New System.Globalization.CultureInfo("en-GB")
        '
        'LableNINO
        '
        Me.LableNINO.AccessibleDescription = resources.GetString("LableNINO.AccessibleDescription")
        Me.LableNINO.AccessibleName = resources.GetString("LableNINO.AccessibleName")
        Me.LableNINO.Anchor = CType(resources.GetObject("LableNINO.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.LableNINO.AutoSize = CType(resources.GetObject("LableNINO.AutoSize"), Boolean)
        Me.LableNINO.Dock = CType(resources.GetObject("LableNINO.Dock"), System.Windows.Forms.DockStyle)
        Me.LableNINO.Enabled = CType(resources.GetObject("LableNINO.Enabled"), Boolean)
        Me.LableNINO.Font = CType(resources.GetObject("LableNINO.Font"), System.Drawing.Font)
        Me.LableNINO.Image = CType(resources.GetObject("LableNINO.Image"), System.Drawing.Image)
        Me.LableNINO.ImageAlign = CType(resources.GetObject("LableNINO.ImageAlign"), System.Drawing.ContentAlignment)
        Me.LableNINO.ImageIndex = CType(resources.GetObject("LableNINO.ImageIndex"), Integer)
        Me.LableNINO.ImeMode = CType(resources.GetObject("LableNINO.ImeMode"), System.Windows.Forms.ImeMode)
        Me.LableNINO.Location = CType(resources.GetObject("LableNINO.Location"), System.Drawing.Point)
        Me.LableNINO.Name = "LableNINO"
        Me.LableNINO.RightToLeft = CType(resources.GetObject("LableNINO.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.LableNINO.Size = CType(resources.GetObject("LableNINO.Size"), System.Drawing.Size)
        Me.LableNINO.TabIndex = CType(resources.GetObject("LableNINO.TabIndex"), Integer)
        Me.LableNINO.Text = resources.GetString("LableNINO.Text")
        Me.LableNINO.TextAlign = CType(resources.GetObject("LableNINO.TextAlign"), System.Drawing.ContentAlignment)
        Me.LableNINO.Visible = CType(resources.GetObject("LableNINO.Visible"), Boolean)
        '
        'txtNINO
        '
        Me.txtNINO.AccessibleDescription = resources.GetString("txtNINO.AccessibleDescription")
        Me.txtNINO.AccessibleName = resources.GetString("txtNINO.AccessibleName")
        Me.txtNINO.Anchor = CType(resources.GetObject("txtNINO.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.txtNINO.AutoSize = CType(resources.GetObject("txtNINO.AutoSize"), Boolean)
        Me.txtNINO.BackgroundImage = CType(resources.GetObject("txtNINO.BackgroundImage"), System.Drawing.Image)
        Me.txtNINO.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNINO.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsClientData1, "ClientData.NINO"))
        Me.txtNINO.Dock = CType(resources.GetObject("txtNINO.Dock"), System.Windows.Forms.DockStyle)
        Me.txtNINO.Enabled = CType(resources.GetObject("txtNINO.Enabled"), Boolean)
        Me.txtNINO.Font = CType(resources.GetObject("txtNINO.Font"), System.Drawing.Font)
        Me.txtNINO.ImeMode = CType(resources.GetObject("txtNINO.ImeMode"), System.Windows.Forms.ImeMode)
        Me.txtNINO.Location = CType(resources.GetObject("txtNINO.Location"), System.Drawing.Point)
        Me.txtNINO.MaxLength = CType(resources.GetObject("txtNINO.MaxLength"), Integer)
        Me.txtNINO.Multiline = CType(resources.GetObject("txtNINO.Multiline"), Boolean)
        Me.txtNINO.Name = "txtNINO"
        Me.txtNINO.PasswordChar = CType(resources.GetObject("txtNINO.PasswordChar"), Char)
        Me.txtNINO.RightToLeft = CType(resources.GetObject("txtNINO.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.txtNINO.ScrollBars = CType(resources.GetObject("txtNINO.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.txtNINO.Size = CType(resources.GetObject("txtNINO.Size"), System.Drawing.Size)
        Me.txtNINO.TabIndex = CType(resources.GetObject("txtNINO.TabIndex"), Integer)
        Me.txtNINO.Text = resources.GetString("txtNINO.Text")
        Me.txtNINO.TextAlign = CType(resources.GetObject("txtNINO.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.txtNINO.Visible = CType(resources.GetObject("txtNINO.Visible"), Boolean)
        Me.txtNINO.WordWrap = CType(resources.GetObject("txtNINO.WordWrap"), Boolean)
        '
        'labelWorkNumber
        '
        Me.labelWorkNumber.AccessibleDescription = resources.GetString("labelWorkNumber.AccessibleDescription")
        Me.labelWorkNumber.AccessibleName = resources.GetString("labelWorkNumber.AccessibleName")
        Me.labelWorkNumber.Anchor = CType(resources.GetObject("labelWorkNumber.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.labelWorkNumber.AutoSize = CType(resources.GetObject("labelWorkNumber.AutoSize"), Boolean)
        Me.labelWorkNumber.Dock = CType(resources.GetObject("labelWorkNumber.Dock"), System.Windows.Forms.DockStyle)
        Me.labelWorkNumber.Enabled = CType(resources.GetObject("labelWorkNumber.Enabled"), Boolean)
        Me.labelWorkNumber.Font = CType(resources.GetObject("labelWorkNumber.Font"), System.Drawing.Font)
        Me.labelWorkNumber.Image = CType(resources.GetObject("labelWorkNumber.Image"), System.Drawing.Image)
        Me.labelWorkNumber.ImageAlign = CType(resources.GetObject("labelWorkNumber.ImageAlign"), System.Drawing.ContentAlignment)
        Me.labelWorkNumber.ImageIndex = CType(resources.GetObject("labelWorkNumber.ImageIndex"), Integer)
        Me.labelWorkNumber.ImeMode = CType(resources.GetObject("labelWorkNumber.ImeMode"), System.Windows.Forms.ImeMode)
        Me.labelWorkNumber.Location = CType(resources.GetObject("labelWorkNumber.Location"), System.Drawing.Point)
        Me.labelWorkNumber.Name = "labelWorkNumber"
        Me.labelWorkNumber.RightToLeft = CType(resources.GetObject("labelWorkNumber.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.labelWorkNumber.Size = CType(resources.GetObject("labelWorkNumber.Size"), System.Drawing.Size)
        Me.labelWorkNumber.TabIndex = CType(resources.GetObject("labelWorkNumber.TabIndex"), Integer)
        Me.labelWorkNumber.Text = resources.GetString("labelWorkNumber.Text")
        Me.labelWorkNumber.TextAlign = CType(resources.GetObject("labelWorkNumber.TextAlign"), System.Drawing.ContentAlignment)
        Me.labelWorkNumber.Visible = CType(resources.GetObject("labelWorkNumber.Visible"), Boolean)
        '
        'txtWorkId
        '
        Me.txtWorkId.AccessibleDescription = resources.GetString("txtWorkId.AccessibleDescription")
        Me.txtWorkId.AccessibleName = resources.GetString("txtWorkId.AccessibleName")
        Me.txtWorkId.Anchor = CType(resources.GetObject("txtWorkId.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.txtWorkId.AutoSize = CType(resources.GetObject("txtWorkId.AutoSize"), Boolean)
        Me.txtWorkId.BackgroundImage = CType(resources.GetObject("txtWorkId.BackgroundImage"), System.Drawing.Image)
        Me.txtWorkId.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsClientData1, "ClientData.WorkNumber"))
        Me.txtWorkId.Dock = CType(resources.GetObject("txtWorkId.Dock"), System.Windows.Forms.DockStyle)
        Me.txtWorkId.Enabled = CType(resources.GetObject("txtWorkId.Enabled"), Boolean)
        Me.txtWorkId.Font = CType(resources.GetObject("txtWorkId.Font"), System.Drawing.Font)
        Me.txtWorkId.ImeMode = CType(resources.GetObject("txtWorkId.ImeMode"), System.Windows.Forms.ImeMode)
        Me.txtWorkId.Location = CType(resources.GetObject("txtWorkId.Location"), System.Drawing.Point)
        Me.txtWorkId.MaxLength = CType(resources.GetObject("txtWorkId.MaxLength"), Integer)
        Me.txtWorkId.Multiline = CType(resources.GetObject("txtWorkId.Multiline"), Boolean)
        Me.txtWorkId.Name = "txtWorkId"
        Me.txtWorkId.PasswordChar = CType(resources.GetObject("txtWorkId.PasswordChar"), Char)
        Me.txtWorkId.RightToLeft = CType(resources.GetObject("txtWorkId.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.txtWorkId.ScrollBars = CType(resources.GetObject("txtWorkId.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.txtWorkId.Size = CType(resources.GetObject("txtWorkId.Size"), System.Drawing.Size)
        Me.txtWorkId.TabIndex = CType(resources.GetObject("txtWorkId.TabIndex"), Integer)
        Me.txtWorkId.Text = resources.GetString("txtWorkId.Text")
        Me.txtWorkId.TextAlign = CType(resources.GetObject("txtWorkId.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.txtWorkId.Visible = CType(resources.GetObject("txtWorkId.Visible"), Boolean)
        Me.txtWorkId.WordWrap = CType(resources.GetObject("txtWorkId.WordWrap"), Boolean)
        '
        'labelEmployerID
        '
        Me.labelEmployerID.AccessibleDescription = resources.GetString("labelEmployerID.AccessibleDescription")
        Me.labelEmployerID.AccessibleName = resources.GetString("labelEmployerID.AccessibleName")
        Me.labelEmployerID.Anchor = CType(resources.GetObject("labelEmployerID.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.labelEmployerID.AutoSize = CType(resources.GetObject("labelEmployerID.AutoSize"), Boolean)
        Me.labelEmployerID.Dock = CType(resources.GetObject("labelEmployerID.Dock"), System.Windows.Forms.DockStyle)
        Me.labelEmployerID.Enabled = CType(resources.GetObject("labelEmployerID.Enabled"), Boolean)
        Me.labelEmployerID.Font = CType(resources.GetObject("labelEmployerID.Font"), System.Drawing.Font)
        Me.labelEmployerID.Image = CType(resources.GetObject("labelEmployerID.Image"), System.Drawing.Image)
        Me.labelEmployerID.ImageAlign = CType(resources.GetObject("labelEmployerID.ImageAlign"), System.Drawing.ContentAlignment)
        Me.labelEmployerID.ImageIndex = CType(resources.GetObject("labelEmployerID.ImageIndex"), Integer)
        Me.labelEmployerID.ImeMode = CType(resources.GetObject("labelEmployerID.ImeMode"), System.Windows.Forms.ImeMode)
        Me.labelEmployerID.Location = CType(resources.GetObject("labelEmployerID.Location"), System.Drawing.Point)
        Me.labelEmployerID.Name = "labelEmployerID"
        Me.labelEmployerID.RightToLeft = CType(resources.GetObject("labelEmployerID.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.labelEmployerID.Size = CType(resources.GetObject("labelEmployerID.Size"), System.Drawing.Size)
        Me.labelEmployerID.TabIndex = CType(resources.GetObject("labelEmployerID.TabIndex"), Integer)
        Me.labelEmployerID.Text = resources.GetString("labelEmployerID.Text")
        Me.labelEmployerID.TextAlign = CType(resources.GetObject("labelEmployerID.TextAlign"), System.Drawing.ContentAlignment)
        Me.labelEmployerID.Visible = CType(resources.GetObject("labelEmployerID.Visible"), Boolean)
        '
        'txtEmployerID
        '
        Me.txtEmployerID.AccessibleDescription = resources.GetString("txtEmployerID.AccessibleDescription")
        Me.txtEmployerID.AccessibleName = resources.GetString("txtEmployerID.AccessibleName")
        Me.txtEmployerID.Anchor = CType(resources.GetObject("txtEmployerID.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.txtEmployerID.AutoSize = CType(resources.GetObject("txtEmployerID.AutoSize"), Boolean)
        Me.txtEmployerID.BackgroundImage = CType(resources.GetObject("txtEmployerID.BackgroundImage"), System.Drawing.Image)
        Me.txtEmployerID.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsClientData1, "ClientData.EmployerId"))
        Me.txtEmployerID.Dock = CType(resources.GetObject("txtEmployerID.Dock"), System.Windows.Forms.DockStyle)
        Me.txtEmployerID.Enabled = CType(resources.GetObject("txtEmployerID.Enabled"), Boolean)
        Me.txtEmployerID.Font = CType(resources.GetObject("txtEmployerID.Font"), System.Drawing.Font)
        Me.txtEmployerID.ImeMode = CType(resources.GetObject("txtEmployerID.ImeMode"), System.Windows.Forms.ImeMode)
        Me.txtEmployerID.Location = CType(resources.GetObject("txtEmployerID.Location"), System.Drawing.Point)
        Me.txtEmployerID.MaxLength = CType(resources.GetObject("txtEmployerID.MaxLength"), Integer)
        Me.txtEmployerID.Multiline = CType(resources.GetObject("txtEmployerID.Multiline"), Boolean)
        Me.txtEmployerID.Name = "txtEmployerID"
        Me.txtEmployerID.PasswordChar = CType(resources.GetObject("txtEmployerID.PasswordChar"), Char)
        Me.txtEmployerID.ReadOnly = True
        Me.txtEmployerID.RightToLeft = CType(resources.GetObject("txtEmployerID.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.txtEmployerID.ScrollBars = CType(resources.GetObject("txtEmployerID.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.txtEmployerID.Size = CType(resources.GetObject("txtEmployerID.Size"), System.Drawing.Size)
        Me.txtEmployerID.TabIndex = CType(resources.GetObject("txtEmployerID.TabIndex"), Integer)
        Me.txtEmployerID.TabStop = False
        Me.txtEmployerID.Text = resources.GetString("txtEmployerID.Text")
        Me.txtEmployerID.TextAlign = CType(resources.GetObject("txtEmployerID.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.txtEmployerID.Visible = CType(resources.GetObject("txtEmployerID.Visible"), Boolean)
        Me.txtEmployerID.WordWrap = CType(resources.GetObject("txtEmployerID.WordWrap"), Boolean)
        '
        'labelInitial
        '
        Me.labelInitial.AccessibleDescription = resources.GetString("labelInitial.AccessibleDescription")
        Me.labelInitial.AccessibleName = resources.GetString("labelInitial.AccessibleName")
        Me.labelInitial.Anchor = CType(resources.GetObject("labelInitial.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.labelInitial.AutoSize = CType(resources.GetObject("labelInitial.AutoSize"), Boolean)
        Me.labelInitial.Dock = CType(resources.GetObject("labelInitial.Dock"), System.Windows.Forms.DockStyle)
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
        InitializeComponentPart6()
        InitializeComponentPart7()
    End Sub

End Class
