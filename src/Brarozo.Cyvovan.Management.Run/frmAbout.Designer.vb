Partial Class frmAbout
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer Generated Code"

    'Form overrides dispose to clean up the component list
    Protected Overloads Overrides Sub Dispose( ByVal disposing As Boolean )
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    Friend WithEvents pbIcon As System.Windows.Forms.PictureBox
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents lblVersion As System.Windows.Forms.Label
    Friend WithEvents lblDescription As System.Windows.Forms.Label
    Friend WithEvents lblCopyright As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents btnCopyright As System.Windows.Forms.Button
    Friend WithEvents pnlTitle As System.Windows.Forms.Panel
    Friend WithEvents pnlMain As System.Windows.Forms.Panel
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents lblProdDesc As System.Windows.Forms.Label
    Friend WithEvents lblLicencing As System.Windows.Forms.Label
    Friend WithEvents lblCodebase As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtProgramVersion As System.Windows.Forms.TextBox
    Friend WithEvents txtProgramFolder As System.Windows.Forms.TextBox
    Friend WithEvents txtProgramFile As System.Windows.Forms.TextBox
    Friend WithEvents txtSystemFolder As System.Windows.Forms.TextBox
    Friend WithEvents txtWindowsFolder As System.Windows.Forms.TextBox
    Friend WithEvents txtParallel As System.Windows.Forms.TextBox
    Friend WithEvents txtSerial As System.Windows.Forms.TextBox
    Friend WithEvents txtFloppies As System.Windows.Forms.TextBox
    Friend WithEvents txtDataFile As System.Windows.Forms.TextBox
    Friend WithEvents txtDataFileSize As System.Windows.Forms.TextBox
    Friend WithEvents txtCentralDatabase As System.Windows.Forms.TextBox
    Friend WithEvents txtClientsUsed As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents lblPackageLimit As System.Windows.Forms.Label
    Friend WithEvents txtCopyright As System.Windows.Forms.TextBox
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmAbout))
        Me.pbIcon = New System.Windows.Forms.PictureBox
        Me.lblTitle = New System.Windows.Forms.Label
        Me.lblVersion = New System.Windows.Forms.Label
        Me.lblDescription = New System.Windows.Forms.Label
        Me.btnClose = New System.Windows.Forms.Button
        Me.lblCopyright = New System.Windows.Forms.Label
        Me.lblCodebase = New System.Windows.Forms.Label
        Me.lblLicencing = New System.Windows.Forms.Label
        Me.pnlMain = New System.Windows.Forms.Panel
        Me.lblPackageLimit = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.txtCentralDatabase = New System.Windows.Forms.TextBox
        Me.txtDataFileSize = New System.Windows.Forms.TextBox
        Me.txtDataFile = New System.Windows.Forms.TextBox
        Me.txtClientsUsed = New System.Windows.Forms.TextBox
        Me.txtFloppies = New System.Windows.Forms.TextBox
        Me.txtSerial = New System.Windows.Forms.TextBox
        Me.txtParallel = New System.Windows.Forms.TextBox
        Me.txtWindowsFolder = New System.Windows.Forms.TextBox
        Me.txtSystemFolder = New System.Windows.Forms.TextBox
        Me.txtProgramFile = New System.Windows.Forms.TextBox
        Me.txtProgramFolder = New System.Windows.Forms.TextBox
        Me.txtProgramVersion = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.pnlTitle = New System.Windows.Forms.Panel
        Me.lblProdDesc = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.btnCopyright = New System.Windows.Forms.Button
        Me.txtCopyright = New System.Windows.Forms.TextBox
        Me.btnOK = New System.Windows.Forms.Button
        Me.pnlMain.SuspendLayout()
        Me.pnlTitle.SuspendLayout()
        Me.SuspendLayout()
        '
        'pbIcon
        '
        Me.pbIcon.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pbIcon.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.pbIcon.Location = New System.Drawing.Point(16, 16)
        Me.pbIcon.Name = "pbIcon"
        Me.pbIcon.Size = New System.Drawing.Size(32, 32)
        Me.pbIcon.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pbIcon.TabIndex = 0
        Me.pbIcon.TabStop = False
        Me.pbIcon.Visible = False
        '
        'lblTitle
        '
        Me.lblTitle.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblTitle.Location = New System.Drawing.Point(72, 16)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(360, 23)
        Me.lblTitle.TabIndex = 1
        Me.lblTitle.Text = "Application Title"
        Me.lblTitle.Visible = False
        '
        'lblVersion
        '
        Me.lblVersion.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblVersion.Location = New System.Drawing.Point(72, 40)
        Me.lblVersion.Name = "lblVersion"
        Me.lblVersion.Size = New System.Drawing.Size(360, 23)
        Me.lblVersion.TabIndex = 2
        Me.lblVersion.Text = "Application Version"
        Me.lblVersion.Visible = False
        '
        'lblDescription
        '
        Me.lblDescription.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblDescription.Location = New System.Drawing.Point(72, 136)
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.Size = New System.Drawing.Size(360, 24)
        Me.lblDescription.TabIndex = 3
        Me.lblDescription.Text = "Application Description"
        Me.lblDescription.Visible = False
        '
        'btnClose
        '
        Me.btnClose.BackColor = System.Drawing.SystemColors.Control
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnClose.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnClose.Location = New System.Drawing.Point(320, 408)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.TabIndex = 4
        Me.btnClose.Text = "Close"
        '
        'lblCopyright
        '
        Me.lblCopyright.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblCopyright.Location = New System.Drawing.Point(72, 56)
        Me.lblCopyright.Name = "lblCopyright"
        Me.lblCopyright.Size = New System.Drawing.Size(360, 72)
        Me.lblCopyright.TabIndex = 5
        Me.lblCopyright.Text = "Application Copyright"
        Me.lblCopyright.Visible = False
        '
        'lblCodebase
        '
        Me.lblCodebase.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblCodebase.Location = New System.Drawing.Point(72, 176)
        Me.lblCodebase.Name = "lblCodebase"
        Me.lblCodebase.Size = New System.Drawing.Size(360, 40)
        Me.lblCodebase.TabIndex = 6
        Me.lblCodebase.Text = "Application Codebase"
        Me.lblCodebase.Visible = False
        '
        'lblLicencing
        '
        Me.lblLicencing.Location = New System.Drawing.Point(80, 224)
        Me.lblLicencing.Name = "lblLicencing"
        Me.lblLicencing.Size = New System.Drawing.Size(240, 16)
        Me.lblLicencing.TabIndex = 7
        Me.lblLicencing.Text = "Clients of"
        Me.lblLicencing.Visible = False
        '
        'pnlMain
        '
        Me.pnlMain.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlMain.Controls.Add(Me.lblPackageLimit)
        Me.pnlMain.Controls.Add(Me.Label13)
        Me.pnlMain.Controls.Add(Me.txtCentralDatabase)
        Me.pnlMain.Controls.Add(Me.txtDataFileSize)
        Me.pnlMain.Controls.Add(Me.txtDataFile)
        Me.pnlMain.Controls.Add(Me.txtClientsUsed)
        Me.pnlMain.Controls.Add(Me.txtFloppies)
        Me.pnlMain.Controls.Add(Me.txtSerial)
        Me.pnlMain.Controls.Add(Me.txtParallel)
        Me.pnlMain.Controls.Add(Me.txtWindowsFolder)
        Me.pnlMain.Controls.Add(Me.txtSystemFolder)
        Me.pnlMain.Controls.Add(Me.txtProgramFile)
        Me.pnlMain.Controls.Add(Me.txtProgramFolder)
        Me.pnlMain.Controls.Add(Me.txtProgramVersion)
        Me.pnlMain.Controls.Add(Me.Label12)
        Me.pnlMain.Controls.Add(Me.Label11)
        Me.pnlMain.Controls.Add(Me.Label10)
        Me.pnlMain.Controls.Add(Me.Label9)
        Me.pnlMain.Controls.Add(Me.Label8)
        Me.pnlMain.Controls.Add(Me.Label7)
        Me.pnlMain.Controls.Add(Me.Label6)
        Me.pnlMain.Controls.Add(Me.Label5)
        Me.pnlMain.Controls.Add(Me.Label4)
        Me.pnlMain.Controls.Add(Me.Label3)
        Me.pnlMain.Controls.Add(Me.Label2)
        Me.pnlMain.Controls.Add(Me.Label1)
        Me.pnlMain.Location = New System.Drawing.Point(12, 96)
        Me.pnlMain.Name = "pnlMain"
        Me.pnlMain.Size = New System.Drawing.Size(384, 298)
        Me.pnlMain.TabIndex = 8
        '
        'lblPackageLimit
        '
        Me.lblPackageLimit.Location = New System.Drawing.Point(352, 155)
        Me.lblPackageLimit.Name = "lblPackageLimit"
        Me.lblPackageLimit.Size = New System.Drawing.Size(32, 16)
        Me.lblPackageLimit.TabIndex = 25
        Me.lblPackageLimit.Text = "0"
        '
        'Label13
        '
        Me.Label13.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label13.Location = New System.Drawing.Point(342, 155)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(10, 16)
        Me.Label13.TabIndex = 24
        Me.Label13.Text = "of"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtCentralDatabase
        '
        Me.txtCentralDatabase.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtCentralDatabase.Location = New System.Drawing.Point(112, 248)
        Me.txtCentralDatabase.Multiline = True
        Me.txtCentralDatabase.Name = "txtCentralDatabase"
        Me.txtCentralDatabase.ReadOnly = True
        Me.txtCentralDatabase.Size = New System.Drawing.Size(264, 40)
        Me.txtCentralDatabase.TabIndex = 23
        Me.txtCentralDatabase.Text = ""
        '
        'txtDataFileSize
        '
        Me.txtDataFileSize.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtDataFileSize.Location = New System.Drawing.Point(112, 224)
        Me.txtDataFileSize.Name = "txtDataFileSize"
        Me.txtDataFileSize.ReadOnly = True
        Me.txtDataFileSize.Size = New System.Drawing.Size(264, 20)
        Me.txtDataFileSize.TabIndex = 22
        Me.txtDataFileSize.Text = ""
        '
        'txtDataFile
        '
        Me.txtDataFile.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtDataFile.Location = New System.Drawing.Point(112, 176)
        Me.txtDataFile.Multiline = True
        Me.txtDataFile.Name = "txtDataFile"
        Me.txtDataFile.ReadOnly = True
        Me.txtDataFile.Size = New System.Drawing.Size(264, 44)
        Me.txtDataFile.TabIndex = 21
        Me.txtDataFile.Text = ""
        '
        'txtClientsUsed
        '
        Me.txtClientsUsed.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtClientsUsed.Location = New System.Drawing.Point(296, 152)
        Me.txtClientsUsed.Name = "txtClientsUsed"
        Me.txtClientsUsed.ReadOnly = True
        Me.txtClientsUsed.Size = New System.Drawing.Size(40, 20)
        Me.txtClientsUsed.TabIndex = 20
        Me.txtClientsUsed.Text = ""
        '
        'txtFloppies
        '
        Me.txtFloppies.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtFloppies.Location = New System.Drawing.Point(112, 152)
        Me.txtFloppies.Name = "txtFloppies"
        Me.txtFloppies.ReadOnly = True
        Me.txtFloppies.Size = New System.Drawing.Size(40, 20)
        Me.txtFloppies.TabIndex = 19
        Me.txtFloppies.Text = ""
        '
        'txtSerial
        '
        Me.txtSerial.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtSerial.Location = New System.Drawing.Point(296, 128)
        Me.txtSerial.Name = "txtSerial"
        Me.txtSerial.ReadOnly = True
        Me.txtSerial.Size = New System.Drawing.Size(40, 20)
        Me.txtSerial.TabIndex = 18
        Me.txtSerial.Text = ""
        '
        'txtParallel
        '
        Me.txtParallel.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtParallel.Location = New System.Drawing.Point(112, 128)
        Me.txtParallel.Name = "txtParallel"
        Me.txtParallel.ReadOnly = True
        Me.txtParallel.Size = New System.Drawing.Size(40, 20)
        Me.txtParallel.TabIndex = 17
        Me.txtParallel.Text = ""
        '
        'txtWindowsFolder
        '
        Me.txtWindowsFolder.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtWindowsFolder.Location = New System.Drawing.Point(112, 104)
        Me.txtWindowsFolder.Name = "txtWindowsFolder"
        Me.txtWindowsFolder.ReadOnly = True
        Me.txtWindowsFolder.Size = New System.Drawing.Size(264, 20)
        Me.txtWindowsFolder.TabIndex = 16
        Me.txtWindowsFolder.Text = ""
        '
        'txtSystemFolder
        '
        Me.txtSystemFolder.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtSystemFolder.Location = New System.Drawing.Point(112, 80)
        Me.txtSystemFolder.Name = "txtSystemFolder"
        Me.txtSystemFolder.ReadOnly = True
        Me.txtSystemFolder.Size = New System.Drawing.Size(264, 20)
        Me.txtSystemFolder.TabIndex = 15
        Me.txtSystemFolder.Text = ""
        '
        'txtProgramFile
        '
        Me.txtProgramFile.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtProgramFile.Location = New System.Drawing.Point(112, 56)
        Me.txtProgramFile.Name = "txtProgramFile"
        Me.txtProgramFile.ReadOnly = True
        Me.txtProgramFile.Size = New System.Drawing.Size(264, 20)
        Me.txtProgramFile.TabIndex = 14
        Me.txtProgramFile.Text = ""
        '
        'txtProgramFolder
        '
        Me.txtProgramFolder.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtProgramFolder.Location = New System.Drawing.Point(112, 32)
        Me.txtProgramFolder.Name = "txtProgramFolder"
        Me.txtProgramFolder.ReadOnly = True
        Me.txtProgramFolder.Size = New System.Drawing.Size(264, 20)
        Me.txtProgramFolder.TabIndex = 13
        Me.txtProgramFolder.Text = ""
        '
        'txtProgramVersion
        '
        Me.txtProgramVersion.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtProgramVersion.Location = New System.Drawing.Point(112, 8)
        Me.txtProgramVersion.Name = "txtProgramVersion"
        Me.txtProgramVersion.ReadOnly = True
        Me.txtProgramVersion.Size = New System.Drawing.Size(264, 20)
        Me.txtProgramVersion.TabIndex = 12
        Me.txtProgramVersion.Text = ""
        '
        'Label12
        '
        Me.Label12.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label12.Location = New System.Drawing.Point(8, 251)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(88, 16)
        Me.Label12.TabIndex = 11
        Me.Label12.Text = "Central Database"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label11
        '
        Me.Label11.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label11.Location = New System.Drawing.Point(8, 227)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(80, 16)
        Me.Label11.TabIndex = 10
        Me.Label11.Text = "Data File Size"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label10
        '
        Me.Label10.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label10.Location = New System.Drawing.Point(8, 179)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(80, 16)
        Me.Label10.TabIndex = 9
        Me.Label10.Text = "Data File"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label9
        '
        Me.Label9.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label9.Location = New System.Drawing.Point(224, 155)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(64, 16)
        Me.Label9.TabIndex = 8
        Me.Label9.Text = "Clients Used"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Me.Label8.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label8.Location = New System.Drawing.Point(8, 155)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(88, 16)
        Me.Label8.TabIndex = 7
        Me.Label8.Text = "Removable Drives"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label7.Location = New System.Drawing.Point(224, 131)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(56, 16)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = "Serial Ports"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label6.Location = New System.Drawing.Point(8, 131)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(80, 16)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "Parallel Ports"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label5.Location = New System.Drawing.Point(8, 106)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(80, 16)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "Windows Folder"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label4.Location = New System.Drawing.Point(8, 82)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(80, 16)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "System Folder"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label3.Location = New System.Drawing.Point(8, 58)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(80, 16)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Program File"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label2.Location = New System.Drawing.Point(8, 34)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(80, 16)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Program Folder"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label1.Location = New System.Drawing.Point(8, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(88, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Program Version"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnlTitle
        '
        Me.pnlTitle.BackColor = System.Drawing.Color.White
        Me.pnlTitle.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlTitle.Controls.Add(Me.lblProdDesc)
        Me.pnlTitle.Controls.Add(Me.PictureBox1)
        Me.pnlTitle.Location = New System.Drawing.Point(12, 16)
        Me.pnlTitle.Name = "pnlTitle"
        Me.pnlTitle.Size = New System.Drawing.Size(384, 72)
        Me.pnlTitle.TabIndex = 9
        '
        'lblProdDesc
        '
        Me.lblProdDesc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProdDesc.Location = New System.Drawing.Point(128, 0)
        Me.lblProdDesc.Name = "lblProdDesc"
        Me.lblProdDesc.Size = New System.Drawing.Size(234, 67)
        Me.lblProdDesc.TabIndex = 12
        Me.lblProdDesc.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(8, 8)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(121, 46)
        Me.PictureBox1.TabIndex = 11
        Me.PictureBox1.TabStop = False
        '
        'btnCopyright
        '
        Me.btnCopyright.BackColor = System.Drawing.SystemColors.Control
        Me.btnCopyright.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCopyright.Location = New System.Drawing.Point(12, 408)
        Me.btnCopyright.Name = "btnCopyright"
        Me.btnCopyright.Size = New System.Drawing.Size(103, 23)
        Me.btnCopyright.TabIndex = 10
        Me.btnCopyright.Text = "Copyright"
        '
        'txtCopyright
        '
        Me.txtCopyright.BackColor = System.Drawing.Color.GhostWhite
        Me.txtCopyright.Location = New System.Drawing.Point(12, 96)
        Me.txtCopyright.Multiline = True
        Me.txtCopyright.Name = "txtCopyright"
        Me.txtCopyright.ReadOnly = True
        Me.txtCopyright.Size = New System.Drawing.Size(385, 296)
        Me.txtCopyright.TabIndex = 11
        Me.txtCopyright.Text = ""
        '
        'btnOK
        '
        Me.btnOK.BackColor = System.Drawing.SystemColors.Control
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(320, 408)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.TabIndex = 12
        Me.btnOK.Text = "OK"
        Me.btnOK.Visible = False
        '
        'frmAbout
        '
        Me.AcceptButton = Me.btnClose
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.GhostWhite
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(410, 439)
        Me.ControlBox = False
        Me.Controls.Add(Me.pnlMain)
        Me.Controls.Add(Me.btnCopyright)
        Me.Controls.Add(Me.pnlTitle)
        Me.Controls.Add(Me.lblLicencing)
        Me.Controls.Add(Me.lblCodebase)
        Me.Controls.Add(Me.lblDescription)
        Me.Controls.Add(Me.lblVersion)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.pbIcon)
        Me.Controls.Add(Me.lblCopyright)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.txtCopyright)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAbout"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "About ..."
        Me.pnlMain.ResumeLayout(False)
        Me.pnlTitle.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
