Imports Brarozo.Cyvovan.Common
Imports Brarozo.Cyvovan.CCentralLicences
Imports Brarozo.Cyvovan.ClientTreeView
Imports Brarozo.Cyvovan.Controls.Extended


Partial Public Class frmClient
    Inherits System.Windows.Forms.Form


#Region " Designer Code Area... "

    'Required by the Windows Form Designer
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmClient))
        Me.btnAccept = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.statusClient = New System.Windows.Forms.StatusBar
        Me.tabClientData = New System.Windows.Forms.TabControl
        Me.tabPersonal = New System.Windows.Forms.TabPage
        Me.txtDOB = New Brarozo.Cyvovan.Controls.Extended.DateTimePicker
        Me.labelTaxCode = New System.Windows.Forms.Label
        Me.txtTaxCode = New Brarozo.Cyvovan.Controls.Extended.TaxCodeBox
        Me.LableNINO = New System.Windows.Forms.Label
        Me.txtNINO = New System.Windows.Forms.TextBox
        Me.labelWorkNumber = New System.Windows.Forms.Label
        Me.txtWorkId = New Brarozo.Cyvovan.Controls.Extended.WorkNumberBox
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
        Me.txtEmail = New Brarozo.Cyvovan.Controls.Extended.eMailBox
        Me.labelEmail = New System.Windows.Forms.Label
        Me.txtPostcode = New System.Windows.Forms.TextBox
        Me.txtFax = New Brarozo.Cyvovan.Controls.Extended.TelephoneBox
        Me.labelFax = New System.Windows.Forms.Label
        Me.labelTelephone = New System.Windows.Forms.Label
        Me.labelAddress = New System.Windows.Forms.Label
        Me.labelPostcode = New System.Windows.Forms.Label
        Me.txtTelephone = New Brarozo.Cyvovan.Controls.Extended.TelephoneBox
        Me.tabBusiness = New System.Windows.Forms.TabPage
        Me.lblPMWDataFile = New System.Windows.Forms.Label
        Me.txtPMWDatafile = New System.Windows.Forms.TextBox
        Me.lableAccountOffice = New System.Windows.Forms.Label
        Me.txtAccountOffice = New System.Windows.Forms.TextBox
        Me.labelPAYETaxREference = New System.Windows.Forms.Label
        Me.txtPAYEDistrict = New Brarozo.Cyvovan.Controls.Extended.TaxDistrictBox
        Me.labelTaxDistrict = New System.Windows.Forms.Label
        Me.txtPAYEReference = New Brarozo.Cyvovan.Controls.Extended.TaxRefBox
        Me.checkboxSupplier = New System.Windows.Forms.CheckBox
        Me.checkboxCustomer = New System.Windows.Forms.CheckBox
        Me.labelContact = New System.Windows.Forms.Label
        Me.labelBusinessID = New System.Windows.Forms.Label
        Me.txtContact = New System.Windows.Forms.TextBox
        Me.txtBusinessID = New System.Windows.Forms.TextBox
        Me.labelBusinessName = New System.Windows.Forms.Label
        Me.labelBusType = New System.Windows.Forms.Label
        Me.txtBusinessName = New System.Windows.Forms.TextBox
        Me.tabNotes = New System.Windows.Forms.TabPage
        Me.txtMemo = New System.Windows.Forms.TextBox
        Me.labelMemo = New System.Windows.Forms.Label
        Me.tabDepartments = New System.Windows.Forms.TabPage
        Me.btnRename = New System.Windows.Forms.Button
        Me.btnDepartmentRemove = New System.Windows.Forms.Button
        Me.btnDepartmentAdd = New System.Windows.Forms.Button
        Me.lvDepartments = New System.Windows.Forms.ListView
        Me.labelDepartments = New System.Windows.Forms.Label
        Me.splitterClient = New System.Windows.Forms.Splitter
        Me.panelBtns = New System.Windows.Forms.Panel
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.PictureBox6 = New System.Windows.Forms.PictureBox
        Me.PictureBox5 = New System.Windows.Forms.PictureBox
        Me.PictureBox4 = New System.Windows.Forms.PictureBox
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.btnRefreshPAYEdata = New System.Windows.Forms.Button
        Me.btnGetPAYEdata = New System.Windows.Forms.Button
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.btnApply = New System.Windows.Forms.Button
        Me.btnDelete = New System.Windows.Forms.Button
        Me.btnAdd = New System.Windows.Forms.Button
        Me.menuTreeView = New System.Windows.Forms.ContextMenu
        Me.mnuitemAddClient = New System.Windows.Forms.MenuItem
        Me.mnuitemDelete = New System.Windows.Forms.MenuItem
        Me.panelClients = New System.Windows.Forms.Panel
        Me.tvClient = New Brarozo.Cyvovan.ClientTreeView.ClientTreeView
        Me.mnuMain = New System.Windows.Forms.MainMenu
        Me.mnuFile = New System.Windows.Forms.MenuItem
        Me.mnuExit = New System.Windows.Forms.MenuItem
        Me.mnuImport = New System.Windows.Forms.MenuItem
        Me.mnuPAYEImport = New System.Windows.Forms.MenuItem
        Me.mnuPAYEUpdate = New System.Windows.Forms.MenuItem
        Me.tabClientData.SuspendLayout()
        Me.tabPersonal.SuspendLayout()
        Me.groupboxSex.SuspendLayout()
        Me.tabContact.SuspendLayout()
        Me.tabBusiness.SuspendLayout()
        Me.tabNotes.SuspendLayout()
        Me.tabDepartments.SuspendLayout()
        Me.panelBtns.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.panelClients.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnAccept
        '
        Me.btnAccept.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnAccept.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnAccept.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnAccept.Location = New System.Drawing.Point(360, 5)
        Me.btnAccept.Name = "btnAccept"
        Me.btnAccept.TabIndex = 4
        Me.btnAccept.Text = "&OK"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnCancel.Location = New System.Drawing.Point(448, 5)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 5
        Me.btnCancel.Text = "&Cancel"
        '
        'statusClient
        '
        Me.statusClient.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.statusClient.Location = New System.Drawing.Point(0, 395)
        Me.statusClient.Name = "statusClient"
        Me.statusClient.Size = New System.Drawing.Size(640, 24)
        Me.statusClient.SizingGrip = False
        Me.statusClient.TabIndex = 14
        '
        'tabClientData
        '
        Me.tabClientData.Controls.Add(Me.tabPersonal)
        Me.tabClientData.Controls.Add(Me.tabContact)
        Me.tabClientData.Controls.Add(Me.tabBusiness)
        Me.tabClientData.Controls.Add(Me.tabNotes)
        Me.tabClientData.Controls.Add(Me.tabDepartments)
        Me.tabClientData.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabClientData.ItemSize = New System.Drawing.Size(88, 18)
        Me.tabClientData.Location = New System.Drawing.Point(232, 0)
        Me.tabClientData.Name = "tabClientData"
        Me.tabClientData.SelectedIndex = 0
        Me.tabClientData.Size = New System.Drawing.Size(408, 283)
        Me.tabClientData.TabIndex = 1
        Me.tabClientData.Visible = False
        '
        'tabPersonal
        '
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
        Me.tabPersonal.Location = New System.Drawing.Point(4, 22)
        Me.tabPersonal.Name = "tabPersonal"
        Me.tabPersonal.Size = New System.Drawing.Size(400, 257)
        Me.tabPersonal.TabIndex = 3
        Me.tabPersonal.Text = "Personal Details"
        '
        'txtDOB
        '
        Me.txtDOB.CustomFormat = "yyyy-MM-dd"
        Me.txtDOB.DroppedDown = False
        Me.txtDOB.FormatEx = CType(1, Brarozo.Cyvovan.Controls.Extended.DateTimePicker.dtpCustomExtensions)
        Me.txtDOB.LinkedTo = Nothing
        Me.txtDOB.Location = New System.Drawing.Point(104, 144)
        Me.txtDOB.Name = "txtDOB"
        Me.txtDOB.ReadOnly = False
        Me.txtDOB.RunDate = New Date(2004, 2, 11, 15, 8, 49, 106)
        Me.txtDOB.SelectionLength = 0
        Me.txtDOB.SelectionStart = 0
        Me.txtDOB.ShowButtons = True
        Me.txtDOB.Size = New System.Drawing.Size(136, 20)
        Me.txtDOB.TabIndex = 5
        Me.txtDOB.Value = New Date(1753, 1, 1, 15, 8, 40, 119)
        '
        'labelTaxCode
        '
        Me.labelTaxCode.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.labelTaxCode.Location = New System.Drawing.Point(160, 216)
        Me.labelTaxCode.Name = "labelTaxCode"
        Me.labelTaxCode.Size = New System.Drawing.Size(72, 20)
        Me.labelTaxCode.TabIndex = 83
        Me.labelTaxCode.Text = "Tax code"
        Me.labelTaxCode.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtTaxCode
        '
        Me.txtTaxCode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtTaxCode.Location = New System.Drawing.Point(232, 216)
        Me.txtTaxCode.MaxLength = 7
        Me.txtTaxCode.Name = "txtTaxCode"
        Me.txtTaxCode.Size = New System.Drawing.Size(144, 20)
        Me.txtTaxCode.TabIndex = 9
        Me.txtTaxCode.TaxYear = 0
        Me.txtTaxCode.Text = ""
        '
        'LableNINO
        '
        Me.LableNINO.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LableNINO.Location = New System.Drawing.Point(160, 192)
        Me.LableNINO.Name = "LableNINO"
        Me.LableNINO.Size = New System.Drawing.Size(72, 20)
        Me.LableNINO.TabIndex = 81
        Me.LableNINO.Text = "NI number"
        Me.LableNINO.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtNINO
        '
        Me.txtNINO.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNINO.Location = New System.Drawing.Point(232, 192)
        Me.txtNINO.MaxLength = 9
        Me.txtNINO.Name = "txtNINO"
        Me.txtNINO.Size = New System.Drawing.Size(144, 20)
        Me.txtNINO.TabIndex = 8
        Me.txtNINO.Text = ""
        '
        'labelWorkNumber
        '
        Me.labelWorkNumber.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.labelWorkNumber.Location = New System.Drawing.Point(224, 48)
        Me.labelWorkNumber.Name = "labelWorkNumber"
        Me.labelWorkNumber.Size = New System.Drawing.Size(80, 20)
        Me.labelWorkNumber.TabIndex = 79
        Me.labelWorkNumber.Text = "Work number"
        Me.labelWorkNumber.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtWorkId
        '
        Me.txtWorkId.ErrorString = "Invalid number - must be numbers (0-9)"
        Me.txtWorkId.LeadingZeros = 0
        Me.txtWorkId.Location = New System.Drawing.Point(312, 48)
        Me.txtWorkId.Name = "txtWorkId"
        Me.txtWorkId.NullText = "0"
        Me.txtWorkId.Size = New System.Drawing.Size(64, 20)
        Me.txtWorkId.TabIndex = 1
        Me.txtWorkId.Text = "0"
        '
        'labelEmployerID
        '
        Me.labelEmployerID.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.labelEmployerID.Location = New System.Drawing.Point(224, 24)
        Me.labelEmployerID.Name = "labelEmployerID"
        Me.labelEmployerID.Size = New System.Drawing.Size(80, 20)
        Me.labelEmployerID.TabIndex = 77
        Me.labelEmployerID.Text = "Employer ID"
        Me.labelEmployerID.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtEmployerID
        '
        Me.txtEmployerID.Location = New System.Drawing.Point(312, 24)
        Me.txtEmployerID.Name = "txtEmployerID"
        Me.txtEmployerID.ReadOnly = True
        Me.txtEmployerID.Size = New System.Drawing.Size(64, 20)
        Me.txtEmployerID.TabIndex = 76
        Me.txtEmployerID.TabStop = False
        Me.txtEmployerID.Text = ""
        '
        'labelInitial
        '
        Me.labelInitial.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.labelInitial.Location = New System.Drawing.Point(24, 120)
        Me.labelInitial.Name = "labelInitial"
        Me.labelInitial.Size = New System.Drawing.Size(80, 20)
        Me.labelInitial.TabIndex = 75
        Me.labelInitial.Text = "Middle Initials"
        Me.labelInitial.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtInitial
        '
        Me.txtInitial.Location = New System.Drawing.Point(104, 120)
        Me.txtInitial.MaxLength = 5
        Me.txtInitial.Name = "txtInitial"
        Me.txtInitial.Size = New System.Drawing.Size(48, 20)
        Me.txtInitial.TabIndex = 4
        Me.txtInitial.Text = ""
        '
        'labelDOB
        '
        Me.labelDOB.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.labelDOB.Location = New System.Drawing.Point(24, 144)
        Me.labelDOB.Name = "labelDOB"
        Me.labelDOB.Size = New System.Drawing.Size(72, 20)
        Me.labelDOB.TabIndex = 72
        Me.labelDOB.Text = "Date of birth"
        Me.labelDOB.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labelClientID
        '
        Me.labelClientID.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.labelClientID.Location = New System.Drawing.Point(24, 24)
        Me.labelClientID.Name = "labelClientID"
        Me.labelClientID.Size = New System.Drawing.Size(48, 20)
        Me.labelClientID.TabIndex = 73
        Me.labelClientID.Text = "Client ID"
        Me.labelClientID.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labelTitle
        '
        Me.labelTitle.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.labelTitle.Location = New System.Drawing.Point(24, 48)
        Me.labelTitle.Name = "labelTitle"
        Me.labelTitle.Size = New System.Drawing.Size(72, 20)
        Me.labelTitle.TabIndex = 71
        Me.labelTitle.Text = "Title"
        Me.labelTitle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labelSurname
        '
        Me.labelSurname.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.labelSurname.Location = New System.Drawing.Point(24, 96)
        Me.labelSurname.Name = "labelSurname"
        Me.labelSurname.Size = New System.Drawing.Size(72, 20)
        Me.labelSurname.TabIndex = 70
        Me.labelSurname.Text = "Surname"
        Me.labelSurname.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labelForename
        '
        Me.labelForename.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.labelForename.Location = New System.Drawing.Point(24, 72)
        Me.labelForename.Name = "labelForename"
        Me.labelForename.Size = New System.Drawing.Size(72, 20)
        Me.labelForename.TabIndex = 69
        Me.labelForename.Text = "Forename"
        Me.labelForename.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'groupboxSex
        '
        Me.groupboxSex.Controls.Add(Me.radioFemale)
        Me.groupboxSex.Controls.Add(Me.radioMale)
        Me.groupboxSex.Location = New System.Drawing.Point(24, 176)
        Me.groupboxSex.Name = "groupboxSex"
        Me.groupboxSex.Size = New System.Drawing.Size(112, 72)
        Me.groupboxSex.TabIndex = 7
        Me.groupboxSex.TabStop = False
        '
        'radioFemale
        '
        Me.radioFemale.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.radioFemale.Location = New System.Drawing.Point(16, 40)
        Me.radioFemale.Name = "radioFemale"
        Me.radioFemale.Size = New System.Drawing.Size(80, 24)
        Me.radioFemale.TabIndex = 1
        Me.radioFemale.TabStop = True
        Me.radioFemale.Text = "Female"
        '
        'radioMale
        '
        Me.radioMale.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.radioMale.Location = New System.Drawing.Point(16, 16)
        Me.radioMale.Name = "radioMale"
        Me.radioMale.Size = New System.Drawing.Size(80, 24)
        Me.radioMale.TabIndex = 0
        Me.radioMale.TabStop = True
        Me.radioMale.Text = "Male"
        '
        'txtClientID
        '
        Me.txtClientID.Location = New System.Drawing.Point(104, 24)
        Me.txtClientID.Name = "txtClientID"
        Me.txtClientID.ReadOnly = True
        Me.txtClientID.Size = New System.Drawing.Size(64, 20)
        Me.txtClientID.TabIndex = 68
        Me.txtClientID.TabStop = False
        Me.txtClientID.Text = ""
        '
        'txtSurname
        '
        Me.txtSurname.Location = New System.Drawing.Point(104, 96)
        Me.txtSurname.MaxLength = 50
        Me.txtSurname.Name = "txtSurname"
        Me.txtSurname.Size = New System.Drawing.Size(184, 20)
        Me.txtSurname.TabIndex = 3
        Me.txtSurname.Text = ""
        '
        'txtTitle
        '
        Me.txtTitle.Location = New System.Drawing.Point(104, 48)
        Me.txtTitle.MaxLength = 10
        Me.txtTitle.Name = "txtTitle"
        Me.txtTitle.Size = New System.Drawing.Size(48, 20)
        Me.txtTitle.TabIndex = 0
        Me.txtTitle.Text = ""
        '
        'txtForename
        '
        Me.txtForename.Location = New System.Drawing.Point(104, 72)
        Me.txtForename.MaxLength = 50
        Me.txtForename.Name = "txtForename"
        Me.txtForename.Size = New System.Drawing.Size(184, 20)
        Me.txtForename.TabIndex = 2
        Me.txtForename.Text = ""
        '
        'checkboxDirector
        '
        Me.checkboxDirector.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.checkboxDirector.Location = New System.Drawing.Point(276, 144)
        Me.checkboxDirector.Name = "checkboxDirector"
        Me.checkboxDirector.TabIndex = 6
        Me.checkboxDirector.Text = "Director"
        '
        'tabContact
        '
        Me.tabContact.Controls.Add(Me.txtAddress)
        Me.tabContact.Controls.Add(Me.txtEmail)
        Me.tabContact.Controls.Add(Me.labelEmail)
        Me.tabContact.Controls.Add(Me.txtPostcode)
        Me.tabContact.Controls.Add(Me.txtFax)
        Me.tabContact.Controls.Add(Me.labelFax)
        Me.tabContact.Controls.Add(Me.labelTelephone)
        Me.tabContact.Controls.Add(Me.labelAddress)
        Me.tabContact.Controls.Add(Me.labelPostcode)
        Me.tabContact.Controls.Add(Me.txtTelephone)
        Me.tabContact.Location = New System.Drawing.Point(4, 22)
        Me.tabContact.Name = "tabContact"
        Me.tabContact.Size = New System.Drawing.Size(400, 257)
        Me.tabContact.TabIndex = 4
        Me.tabContact.Text = "Contact Details"
        '
        'txtAddress
        '
        Me.txtAddress.AcceptsReturn = True
        Me.txtAddress.Location = New System.Drawing.Point(104, 24)
        Me.txtAddress.Multiline = True
        Me.txtAddress.Name = "txtAddress"
        Me.txtAddress.Size = New System.Drawing.Size(264, 80)
        Me.txtAddress.TabIndex = 0
        Me.txtAddress.Text = ""
        '
        'txtEmail
        '
        Me.txtEmail.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.txtEmail.Location = New System.Drawing.Point(104, 184)
        Me.txtEmail.MaxLength = 50
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(136, 20)
        Me.txtEmail.TabIndex = 4
        Me.txtEmail.Text = ""
        '
        'labelEmail
        '
        Me.labelEmail.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.labelEmail.Location = New System.Drawing.Point(24, 184)
        Me.labelEmail.Name = "labelEmail"
        Me.labelEmail.Size = New System.Drawing.Size(72, 20)
        Me.labelEmail.TabIndex = 54
        Me.labelEmail.Text = "Email"
        Me.labelEmail.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtPostcode
        '
        Me.txtPostcode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtPostcode.Location = New System.Drawing.Point(104, 112)
        Me.txtPostcode.MaxLength = 10
        Me.txtPostcode.Name = "txtPostcode"
        Me.txtPostcode.Size = New System.Drawing.Size(136, 20)
        Me.txtPostcode.TabIndex = 1
        Me.txtPostcode.Text = ""
        '
        'txtFax
        '
        Me.txtFax.Location = New System.Drawing.Point(104, 160)
        Me.txtFax.MaxLength = 35
        Me.txtFax.Name = "txtFax"
        Me.txtFax.Size = New System.Drawing.Size(136, 20)
        Me.txtFax.TabIndex = 3
        Me.txtFax.Text = ""
        '
        'labelFax
        '
        Me.labelFax.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.labelFax.Location = New System.Drawing.Point(24, 160)
        Me.labelFax.Name = "labelFax"
        Me.labelFax.Size = New System.Drawing.Size(72, 20)
        Me.labelFax.TabIndex = 52
        Me.labelFax.Text = "Fax"
        Me.labelFax.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labelTelephone
        '
        Me.labelTelephone.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.labelTelephone.Location = New System.Drawing.Point(24, 136)
        Me.labelTelephone.Name = "labelTelephone"
        Me.labelTelephone.Size = New System.Drawing.Size(72, 20)
        Me.labelTelephone.TabIndex = 50
        Me.labelTelephone.Text = "Telephone"
        Me.labelTelephone.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labelAddress
        '
        Me.labelAddress.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.labelAddress.Location = New System.Drawing.Point(24, 24)
        Me.labelAddress.Name = "labelAddress"
        Me.labelAddress.Size = New System.Drawing.Size(72, 20)
        Me.labelAddress.TabIndex = 48
        Me.labelAddress.Text = "Address"
        Me.labelAddress.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labelPostcode
        '
        Me.labelPostcode.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.labelPostcode.Location = New System.Drawing.Point(24, 112)
        Me.labelPostcode.Name = "labelPostcode"
        Me.labelPostcode.Size = New System.Drawing.Size(72, 20)
        Me.labelPostcode.TabIndex = 56
        Me.labelPostcode.Text = "Postcode"
        Me.labelPostcode.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtTelephone
        '
        Me.txtTelephone.Location = New System.Drawing.Point(104, 136)
        Me.txtTelephone.MaxLength = 35
        Me.txtTelephone.Name = "txtTelephone"
        Me.txtTelephone.Size = New System.Drawing.Size(136, 20)
        Me.txtTelephone.TabIndex = 2
        Me.txtTelephone.Text = ""
        '
        'tabBusiness
        '
        Me.tabBusiness.Controls.Add(Me.lblPMWDataFile)
        Me.tabBusiness.Controls.Add(Me.txtPMWDatafile)
        Me.tabBusiness.Controls.Add(Me.lableAccountOffice)
        Me.tabBusiness.Controls.Add(Me.txtAccountOffice)
        Me.tabBusiness.Controls.Add(Me.labelPAYETaxREference)
        Me.tabBusiness.Controls.Add(Me.txtPAYEDistrict)
        Me.tabBusiness.Controls.Add(Me.labelTaxDistrict)
        Me.tabBusiness.Controls.Add(Me.txtPAYEReference)
        Me.tabBusiness.Controls.Add(Me.checkboxSupplier)
        Me.tabBusiness.Controls.Add(Me.checkboxCustomer)
        Me.tabBusiness.Controls.Add(Me.labelContact)
        Me.tabBusiness.Controls.Add(Me.labelBusinessID)
        Me.tabBusiness.Controls.Add(Me.txtContact)
        Me.tabBusiness.Controls.Add(Me.txtBusinessID)
        Me.tabBusiness.Controls.Add(Me.labelBusinessName)
        Me.tabBusiness.Controls.Add(Me.labelBusType)
        Me.tabBusiness.Controls.Add(Me.txtBusinessName)
        Me.tabBusiness.Location = New System.Drawing.Point(4, 22)
        Me.tabBusiness.Name = "tabBusiness"
        Me.tabBusiness.Size = New System.Drawing.Size(400, 257)
        Me.tabBusiness.TabIndex = 6
        Me.tabBusiness.Text = "Business"
        '
        'lblPMWDataFile
        '
        Me.lblPMWDataFile.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblPMWDataFile.Location = New System.Drawing.Point(24, 80)
        Me.lblPMWDataFile.Name = "lblPMWDataFile"
        Me.lblPMWDataFile.Size = New System.Drawing.Size(128, 20)
        Me.lblPMWDataFile.TabIndex = 89
        Me.lblPMWDataFile.Text = "Imported DataFile Name"
        Me.lblPMWDataFile.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtPMWDatafile
        '
        Me.txtPMWDatafile.Enabled = False
        Me.txtPMWDatafile.Location = New System.Drawing.Point(160, 80)
        Me.txtPMWDatafile.Name = "txtPMWDatafile"
        Me.txtPMWDatafile.ReadOnly = True
        Me.txtPMWDatafile.Size = New System.Drawing.Size(216, 20)
        Me.txtPMWDatafile.TabIndex = 88
        Me.txtPMWDatafile.TabStop = False
        Me.txtPMWDatafile.Text = ""
        '
        'lableAccountOffice
        '
        Me.lableAccountOffice.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lableAccountOffice.Location = New System.Drawing.Point(24, 176)
        Me.lableAccountOffice.Name = "lableAccountOffice"
        Me.lableAccountOffice.Size = New System.Drawing.Size(119, 20)
        Me.lableAccountOffice.TabIndex = 87
        Me.lableAccountOffice.Text = "Accounts office ref."
        Me.lableAccountOffice.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtAccountOffice
        '
        Me.txtAccountOffice.Location = New System.Drawing.Point(160, 176)
        Me.txtAccountOffice.MaxLength = 50
        Me.txtAccountOffice.Name = "txtAccountOffice"
        Me.txtAccountOffice.Size = New System.Drawing.Size(216, 20)
        Me.txtAccountOffice.TabIndex = 4
        Me.txtAccountOffice.Text = ""
        '
        'labelPAYETaxREference
        '
        Me.labelPAYETaxREference.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.labelPAYETaxREference.Location = New System.Drawing.Point(24, 128)
        Me.labelPAYETaxREference.Name = "labelPAYETaxREference"
        Me.labelPAYETaxREference.Size = New System.Drawing.Size(120, 20)
        Me.labelPAYETaxREference.TabIndex = 83
        Me.labelPAYETaxREference.Text = "PAYE tax reference"
        Me.labelPAYETaxREference.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtPAYEDistrict
        '
        Me.txtPAYEDistrict.Location = New System.Drawing.Point(160, 152)
        Me.txtPAYEDistrict.MaxLength = 50
        Me.txtPAYEDistrict.Name = "txtPAYEDistrict"
        Me.txtPAYEDistrict.Size = New System.Drawing.Size(216, 20)
        Me.txtPAYEDistrict.TabIndex = 3
        Me.txtPAYEDistrict.Text = ""
        '
        'labelTaxDistrict
        '
        Me.labelTaxDistrict.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.labelTaxDistrict.Location = New System.Drawing.Point(24, 152)
        Me.labelTaxDistrict.Name = "labelTaxDistrict"
        Me.labelTaxDistrict.Size = New System.Drawing.Size(120, 20)
        Me.labelTaxDistrict.TabIndex = 85
        Me.labelTaxDistrict.Text = "PAYE district"
        Me.labelTaxDistrict.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtPAYEReference
        '
        Me.txtPAYEReference.ErrorString = "Invalid character - must be a letter (a-z or A-Z) or number (1-9)"
        Me.txtPAYEReference.Location = New System.Drawing.Point(160, 128)
        Me.txtPAYEReference.MaxLength = 20
        Me.txtPAYEReference.Name = "txtPAYEReference"
        Me.txtPAYEReference.Size = New System.Drawing.Size(216, 20)
        Me.txtPAYEReference.TabIndex = 2
        Me.txtPAYEReference.Text = ""
        '
        'checkboxSupplier
        '
        Me.checkboxSupplier.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.checkboxSupplier.Location = New System.Drawing.Point(160, 232)
        Me.checkboxSupplier.Name = "checkboxSupplier"
        Me.checkboxSupplier.TabIndex = 6
        Me.checkboxSupplier.Text = "&Supplier"
        Me.checkboxSupplier.Visible = False
        '
        'checkboxCustomer
        '
        Me.checkboxCustomer.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.checkboxCustomer.Location = New System.Drawing.Point(160, 208)
        Me.checkboxCustomer.Name = "checkboxCustomer"
        Me.checkboxCustomer.TabIndex = 5
        Me.checkboxCustomer.Text = "&Customer"
        Me.checkboxCustomer.Visible = False
        '
        'labelContact
        '
        Me.labelContact.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.labelContact.Location = New System.Drawing.Point(24, 104)
        Me.labelContact.Name = "labelContact"
        Me.labelContact.Size = New System.Drawing.Size(120, 20)
        Me.labelContact.TabIndex = 79
        Me.labelContact.Text = "Contact"
        Me.labelContact.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labelBusinessID
        '
        Me.labelBusinessID.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.labelBusinessID.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.labelBusinessID.Location = New System.Drawing.Point(24, 27)
        Me.labelBusinessID.Name = "labelBusinessID"
        Me.labelBusinessID.Size = New System.Drawing.Size(72, 20)
        Me.labelBusinessID.TabIndex = 77
        Me.labelBusinessID.Text = "Client ID"
        '
        'txtContact
        '
        Me.txtContact.Location = New System.Drawing.Point(160, 104)
        Me.txtContact.MaxLength = 50
        Me.txtContact.Name = "txtContact"
        Me.txtContact.Size = New System.Drawing.Size(216, 20)
        Me.txtContact.TabIndex = 1
        Me.txtContact.Text = ""
        '
        'txtBusinessID
        '
        Me.txtBusinessID.Location = New System.Drawing.Point(160, 24)
        Me.txtBusinessID.Name = "txtBusinessID"
        Me.txtBusinessID.ReadOnly = True
        Me.txtBusinessID.Size = New System.Drawing.Size(64, 20)
        Me.txtBusinessID.TabIndex = 76
        Me.txtBusinessID.TabStop = False
        Me.txtBusinessID.Text = ""
        '
        'labelBusinessName
        '
        Me.labelBusinessName.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.labelBusinessName.Location = New System.Drawing.Point(24, 56)
        Me.labelBusinessName.Name = "labelBusinessName"
        Me.labelBusinessName.Size = New System.Drawing.Size(120, 20)
        Me.labelBusinessName.TabIndex = 74
        Me.labelBusinessName.Text = "Business Name"
        Me.labelBusinessName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labelBusType
        '
        Me.labelBusType.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.labelBusType.Location = New System.Drawing.Point(24, 208)
        Me.labelBusType.Name = "labelBusType"
        Me.labelBusType.Size = New System.Drawing.Size(120, 20)
        Me.labelBusType.TabIndex = 73
        Me.labelBusType.Text = "Business Type"
        Me.labelBusType.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.labelBusType.Visible = False
        '
        'txtBusinessName
        '
        Me.txtBusinessName.Location = New System.Drawing.Point(160, 56)
        Me.txtBusinessName.MaxLength = 50
        Me.txtBusinessName.Name = "txtBusinessName"
        Me.txtBusinessName.Size = New System.Drawing.Size(216, 20)
        Me.txtBusinessName.TabIndex = 0
        Me.txtBusinessName.Text = ""
        '
        'tabNotes
        '
        Me.tabNotes.Controls.Add(Me.txtMemo)
        Me.tabNotes.Controls.Add(Me.labelMemo)
        Me.tabNotes.Location = New System.Drawing.Point(4, 22)
        Me.tabNotes.Name = "tabNotes"
        Me.tabNotes.Size = New System.Drawing.Size(400, 257)
        Me.tabNotes.TabIndex = 5
        Me.tabNotes.Text = "Notes"
        '
        'txtMemo
        '
        Me.txtMemo.Location = New System.Drawing.Point(104, 24)
        Me.txtMemo.Multiline = True
        Me.txtMemo.Name = "txtMemo"
        Me.txtMemo.Size = New System.Drawing.Size(264, 192)
        Me.txtMemo.TabIndex = 0
        Me.txtMemo.Text = ""
        '
        'labelMemo
        '
        Me.labelMemo.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.labelMemo.Location = New System.Drawing.Point(24, 24)
        Me.labelMemo.Name = "labelMemo"
        Me.labelMemo.Size = New System.Drawing.Size(72, 20)
        Me.labelMemo.TabIndex = 36
        Me.labelMemo.Text = "Memo"
        Me.labelMemo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tabDepartments
        '
        Me.tabDepartments.Controls.Add(Me.btnRename)
        Me.tabDepartments.Controls.Add(Me.btnDepartmentRemove)
        Me.tabDepartments.Controls.Add(Me.btnDepartmentAdd)
        Me.tabDepartments.Controls.Add(Me.lvDepartments)
        Me.tabDepartments.Controls.Add(Me.labelDepartments)
        Me.tabDepartments.Location = New System.Drawing.Point(4, 22)
        Me.tabDepartments.Name = "tabDepartments"
        Me.tabDepartments.Size = New System.Drawing.Size(400, 257)
        Me.tabDepartments.TabIndex = 8
        Me.tabDepartments.Text = "Departments"
        '
        'btnRename
        '
        Me.btnRename.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnRename.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnRename.Location = New System.Drawing.Point(144, 224)
        Me.btnRename.Name = "btnRename"
        Me.btnRename.Size = New System.Drawing.Size(112, 23)
        Me.btnRename.TabIndex = 1
        Me.btnRename.Text = "Re&name Department"
        '
        'btnDepartmentRemove
        '
        Me.btnDepartmentRemove.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnDepartmentRemove.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnDepartmentRemove.Location = New System.Drawing.Point(264, 224)
        Me.btnDepartmentRemove.Name = "btnDepartmentRemove"
        Me.btnDepartmentRemove.Size = New System.Drawing.Size(112, 23)
        Me.btnDepartmentRemove.TabIndex = 3
        Me.btnDepartmentRemove.Text = "Re&move Department"
        '
        'btnDepartmentAdd
        '
        Me.btnDepartmentAdd.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnDepartmentAdd.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnDepartmentAdd.Location = New System.Drawing.Point(24, 224)
        Me.btnDepartmentAdd.Name = "btnDepartmentAdd"
        Me.btnDepartmentAdd.Size = New System.Drawing.Size(112, 23)
        Me.btnDepartmentAdd.TabIndex = 1
        Me.btnDepartmentAdd.Text = "Add Depar&tment"
        '
        'lvDepartments
        '
        Me.lvDepartments.CheckBoxes = True
        Me.lvDepartments.Location = New System.Drawing.Point(24, 40)
        Me.lvDepartments.MultiSelect = False
        Me.lvDepartments.Name = "lvDepartments"
        Me.lvDepartments.Size = New System.Drawing.Size(352, 176)
        Me.lvDepartments.TabIndex = 0
        Me.lvDepartments.View = System.Windows.Forms.View.Details
        '
        'labelDepartments
        '
        Me.labelDepartments.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.labelDepartments.Location = New System.Drawing.Point(24, 16)
        Me.labelDepartments.Name = "labelDepartments"
        Me.labelDepartments.Size = New System.Drawing.Size(88, 20)
        Me.labelDepartments.TabIndex = 0
        Me.labelDepartments.Text = "Departments:"
        Me.labelDepartments.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'splitterClient
        '
        Me.splitterClient.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.splitterClient.Location = New System.Drawing.Point(232, 0)
        Me.splitterClient.Name = "splitterClient"
        Me.splitterClient.Size = New System.Drawing.Size(1, 283)
        Me.splitterClient.TabIndex = 20
        Me.splitterClient.TabStop = False
        '
        'panelBtns
        '
        Me.panelBtns.Controls.Add(Me.GroupBox1)
        Me.panelBtns.Controls.Add(Me.btnApply)
        Me.panelBtns.Controls.Add(Me.btnDelete)
        Me.panelBtns.Controls.Add(Me.btnCancel)
        Me.panelBtns.Controls.Add(Me.btnAccept)
        Me.panelBtns.Controls.Add(Me.btnAdd)
        Me.panelBtns.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.panelBtns.Location = New System.Drawing.Point(0, 283)
        Me.panelBtns.Name = "panelBtns"
        Me.panelBtns.Size = New System.Drawing.Size(640, 112)
        Me.panelBtns.TabIndex = 21
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.PictureBox6)
        Me.GroupBox1.Controls.Add(Me.PictureBox5)
        Me.GroupBox1.Controls.Add(Me.PictureBox4)
        Me.GroupBox1.Controls.Add(Me.PictureBox3)
        Me.GroupBox1.Controls.Add(Me.PictureBox2)
        Me.GroupBox1.Controls.Add(Me.btnRefreshPAYEdata)
        Me.GroupBox1.Controls.Add(Me.btnGetPAYEdata)
        Me.GroupBox1.Controls.Add(Me.PictureBox1)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 33)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(604, 72)
        Me.GroupBox1.TabIndex = 29
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Import company and employee data from another BRAROZO product"
        '
        'PictureBox6
        '
        Me.PictureBox6.Image = CType(resources.GetObject("PictureBox6.Image"), System.Drawing.Image)
        Me.PictureBox6.Location = New System.Drawing.Point(296, 26)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox6.TabIndex = 37
        Me.PictureBox6.TabStop = False
        '
        'PictureBox5
        '
        Me.PictureBox5.Image = CType(resources.GetObject("PictureBox5.Image"), System.Drawing.Image)
        Me.PictureBox5.Location = New System.Drawing.Point(184, 26)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox5.TabIndex = 36
        Me.PictureBox5.TabStop = False
        '
        'PictureBox4
        '
        Me.PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
        Me.PictureBox4.Location = New System.Drawing.Point(240, 26)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox4.TabIndex = 35
        Me.PictureBox4.TabStop = False
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.SystemColors.Control
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(128, 26)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(40, 32)
        Me.PictureBox3.TabIndex = 33
        Me.PictureBox3.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(16, 26)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(40, 32)
        Me.PictureBox2.TabIndex = 31
        Me.PictureBox2.TabStop = False
        '
        'btnRefreshPAYEdata
        '
        Me.btnRefreshPAYEdata.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnRefreshPAYEdata.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnRefreshPAYEdata.Location = New System.Drawing.Point(392, 32)
        Me.btnRefreshPAYEdata.Name = "btnRefreshPAYEdata"
        Me.btnRefreshPAYEdata.Size = New System.Drawing.Size(80, 23)
        Me.btnRefreshPAYEdata.TabIndex = 7
        Me.btnRefreshPAYEdata.Text = "&Refresh Data"
        '
        'btnGetPAYEdata
        '
        Me.btnGetPAYEdata.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnGetPAYEdata.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnGetPAYEdata.Location = New System.Drawing.Point(488, 32)
        Me.btnGetPAYEdata.Name = "btnGetPAYEdata"
        Me.btnGetPAYEdata.Size = New System.Drawing.Size(80, 23)
        Me.btnGetPAYEdata.TabIndex = 8
        Me.btnGetPAYEdata.Text = "&Get Data"
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.SystemColors.Control
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.PictureBox1.Location = New System.Drawing.Point(64, 26)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(48, 32)
        Me.PictureBox1.TabIndex = 28
        Me.PictureBox1.TabStop = False
        '
        'btnApply
        '
        Me.btnApply.Enabled = False
        Me.btnApply.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnApply.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnApply.Location = New System.Drawing.Point(536, 5)
        Me.btnApply.Name = "btnApply"
        Me.btnApply.TabIndex = 6
        Me.btnApply.Text = "A&pply"
        '
        'btnDelete
        '
        Me.btnDelete.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnDelete.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnDelete.Location = New System.Drawing.Point(120, 5)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(96, 23)
        Me.btnDelete.TabIndex = 3
        Me.btnDelete.Text = "&Delete"
        '
        'btnAdd
        '
        Me.btnAdd.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnAdd.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnAdd.Location = New System.Drawing.Point(8, 5)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(96, 23)
        Me.btnAdd.TabIndex = 2
        Me.btnAdd.Text = "&Add"
        '
        'menuTreeView
        '
        Me.menuTreeView.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuitemAddClient, Me.mnuitemDelete})
        Me.menuTreeView.RightToLeft = System.Windows.Forms.RightToLeft.No
        '
        'mnuitemAddClient
        '
        Me.mnuitemAddClient.Index = 0
        Me.mnuitemAddClient.Text = "&Add new client"
        Me.mnuitemAddClient.Visible = False
        '
        'mnuitemDelete
        '
        Me.mnuitemDelete.Index = 1
        Me.mnuitemDelete.Text = "&Delete Client"
        Me.mnuitemDelete.Visible = False
        '
        'panelClients
        '
        Me.panelClients.Controls.Add(Me.tvClient)
        Me.panelClients.Dock = System.Windows.Forms.DockStyle.Left
        Me.panelClients.Location = New System.Drawing.Point(0, 0)
        Me.panelClients.Name = "panelClients"
        Me.panelClients.Size = New System.Drawing.Size(232, 283)
        Me.panelClients.TabIndex = 22
        '
        'tvClient
        '
        Me.tvClient.ContextMenu = Me.menuTreeView
        Me.tvClient.Dock = System.Windows.Forms.DockStyle.Left
        Me.tvClient.HideSelection = False
        Me.tvClient.ImageIndex = -1
        Me.tvClient.Indent = 19
        Me.tvClient.ItemHeight = 16
        Me.tvClient.Location = New System.Drawing.Point(0, 0)
        Me.tvClient.Name = "tvClient"
        Me.tvClient.SelectedImageIndex = -1
        Me.tvClient.Size = New System.Drawing.Size(232, 283)
        Me.tvClient.Sorted = True
        Me.tvClient.TabIndex = 0
        '
        'mnuMain
        '
        Me.mnuMain.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuFile, Me.mnuImport})
        '
        'mnuFile
        '
        Me.mnuFile.Index = 0
        Me.mnuFile.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuExit})
        Me.mnuFile.Text = "&File"
        Me.mnuFile.Visible = False
        '
        'mnuExit
        '
        Me.mnuExit.Index = 0
        Me.mnuExit.Text = "&Exit"
        Me.mnuExit.Visible = False
        '
        'mnuImport
        '
        Me.mnuImport.Index = 1
        Me.mnuImport.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuPAYEImport, Me.mnuPAYEUpdate})
        Me.mnuImport.Text = "&Import"
        Me.mnuImport.Visible = False
        '
        'mnuPAYEImport
        '
        Me.mnuPAYEImport.Index = 0
        Me.mnuPAYEImport.Text = "&Get PAYE-Master Clients"
        Me.mnuPAYEImport.Visible = False
        '
        'mnuPAYEUpdate
        '
        Me.mnuPAYEUpdate.Index = 1
        Me.mnuPAYEUpdate.Text = "&Update PAYE-Master Data"
        Me.mnuPAYEUpdate.Visible = False
        '
        'frmClient
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(640, 419)
        Me.Controls.Add(Me.splitterClient)
        Me.Controls.Add(Me.tabClientData)
        Me.Controls.Add(Me.panelClients)
        Me.Controls.Add(Me.panelBtns)
        Me.Controls.Add(Me.statusClient)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(0, 150)
        Me.MaximizeBox = False
        Me.Menu = Me.mnuMain
        Me.MinimizeBox = False
        Me.Name = "frmClient"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Client Details"
        Me.tabClientData.ResumeLayout(False)
        Me.tabPersonal.ResumeLayout(False)
        Me.groupboxSex.ResumeLayout(False)
        Me.tabContact.ResumeLayout(False)
        Me.tabBusiness.ResumeLayout(False)
        Me.tabNotes.ResumeLayout(False)
        Me.tabDepartments.ResumeLayout(False)
        Me.panelBtns.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.panelClients.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
