Option Strict Off
Option Explicit On

Partial Class frmMileageRates
#Region "Windows Form Designer generated code "
	'Form overrides dispose to clean up the component list.
	Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing AndAlso components IsNot Nothing Then
			components.Dispose()
		End If
		MyBase.Dispose(disposing)
	End Sub

	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer

	Friend WithEvents Label1 As System.Windows.Forms.Label
	Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
	Friend WithEvents Label2 As System.Windows.Forms.Label
	Friend WithEvents Label3 As System.Windows.Forms.Label
	Friend WithEvents Label4 As System.Windows.Forms.Label
	Friend WithEvents Label5 As System.Windows.Forms.Label
	Friend WithEvents Label6 As System.Windows.Forms.Label
	Friend WithEvents Label7 As System.Windows.Forms.Label
	Friend WithEvents Label8 As System.Windows.Forms.Label
	Friend WithEvents Label9 As System.Windows.Forms.Label
	Friend WithEvents Label10 As System.Windows.Forms.Label
	Friend WithEvents Label11 As System.Windows.Forms.Label
	Friend WithEvents Label12 As System.Windows.Forms.Label
	Friend WithEvents Label13 As System.Windows.Forms.Label
	Friend WithEvents cmdCancel As System.Windows.Forms.Button
	Friend WithEvents txtCVBelow As Brarozo.Cyvovan.Controls.Extended.NumberBox
	Friend WithEvents txtCVAbove As Brarozo.Cyvovan.Controls.Extended.NumberBox
	Friend WithEvents txtMBelow As Brarozo.Cyvovan.Controls.Extended.NumberBox
	Friend WithEvents txtMAbove As Brarozo.Cyvovan.Controls.Extended.NumberBox
	Friend WithEvents txtCycleBelow As Brarozo.Cyvovan.Controls.Extended.NumberBox
	Friend WithEvents txtCycleAbove As Brarozo.Cyvovan.Controls.Extended.NumberBox
	Friend WithEvents cmdOK As System.Windows.Forms.Button
	Friend WithEvents cmdHMRC As System.Windows.Forms.Button
	Friend WithEvents OleDbConnectionMileageRates As System.Data.OleDb.OleDbConnection
	Friend WithEvents daMileageRates As System.Data.OleDb.OleDbDataAdapter
	Friend WithEvents DsMileageRates1 As DSMileageRates
	Friend WithEvents OleDbSelectCommand1 As System.Data.OleDb.OleDbCommand
	Friend WithEvents OleDbInsertCommand1 As System.Data.OleDb.OleDbCommand
	Friend WithEvents OleDbUpdateCommand1 As System.Data.OleDb.OleDbCommand
	Friend WithEvents OleDbDeleteCommand1 As System.Data.OleDb.OleDbCommand
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmMileageRates))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtCycleAbove = New Brarozo.Cyvovan.Controls.Extended.NumberBox()
        Me.txtCycleBelow = New Brarozo.Cyvovan.Controls.Extended.NumberBox()
        Me.txtMAbove = New Brarozo.Cyvovan.Controls.Extended.NumberBox()
        Me.txtMBelow = New Brarozo.Cyvovan.Controls.Extended.NumberBox()
        Me.txtCVAbove = New Brarozo.Cyvovan.Controls.Extended.NumberBox()
        Me.txtCVBelow = New Brarozo.Cyvovan.Controls.Extended.NumberBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cmdHMRC = New System.Windows.Forms.Button()
        Me.cmdOK = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.daMileageRates = New System.Data.OleDb.OleDbDataAdapter()
        Me.OleDbDeleteCommand1 = New System.Data.OleDb.OleDbCommand()
        Me.OleDbConnectionMileageRates = New System.Data.OleDb.OleDbConnection()
        Me.OleDbInsertCommand1 = New System.Data.OleDb.OleDbCommand()
        Me.OleDbSelectCommand1 = New System.Data.OleDb.OleDbCommand()
        Me.OleDbUpdateCommand1 = New System.Data.OleDb.OleDbCommand()
        Me.DsMileageRates1 = New Brarozo.Cyvovan.Management.Run.DSMileageRates()
        Me.GroupBox1.SuspendLayout()
        CType(Me.DsMileageRates1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(360, 32)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Set your mileage rates per business mile on this screen if those rates differ to " & _
            "HMRC's."
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtCycleAbove)
        Me.GroupBox1.Controls.Add(Me.txtCycleBelow)
        Me.GroupBox1.Controls.Add(Me.txtMAbove)
        Me.GroupBox1.Controls.Add(Me.txtMBelow)
        Me.GroupBox1.Controls.Add(Me.txtCVAbove)
        Me.GroupBox1.Controls.Add(Me.txtCVBelow)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 56)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(392, 152)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Mileage Rates"
        '
        'txtCycleAbove
        '
        Me.txtCycleAbove.AcceptsReturn = True
        Me.txtCycleAbove.ErrorString = "Invalid number - must be numbers (0-9)"
        Me.txtCycleAbove.LeadingZeros = 0
        Me.txtCycleAbove.Location = New System.Drawing.Point(280, 112)
        Me.txtCycleAbove.MaxLength = 3
        Me.txtCycleAbove.Name = "txtCycleAbove"
        Me.txtCycleAbove.NullText = "0"
        Me.txtCycleAbove.Size = New System.Drawing.Size(48, 20)
        Me.txtCycleAbove.TabIndex = 5
        Me.txtCycleAbove.Text = "0"
        Me.txtCycleAbove.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtCycleBelow
        '
        Me.txtCycleBelow.AcceptsReturn = True
        Me.txtCycleBelow.ErrorString = "Invalid number - must be numbers (0-9)"
        Me.txtCycleBelow.LeadingZeros = 0
        Me.txtCycleBelow.Location = New System.Drawing.Point(152, 112)
        Me.txtCycleBelow.MaxLength = 3
        Me.txtCycleBelow.Name = "txtCycleBelow"
        Me.txtCycleBelow.NullText = "0"
        Me.txtCycleBelow.Size = New System.Drawing.Size(48, 20)
        Me.txtCycleBelow.TabIndex = 4
        Me.txtCycleBelow.Text = "0"
        Me.txtCycleBelow.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtMAbove
        '
        Me.txtMAbove.AcceptsReturn = True
        Me.txtMAbove.ErrorString = "Invalid number - must be numbers (0-9)"
        Me.txtMAbove.LeadingZeros = 0
        Me.txtMAbove.Location = New System.Drawing.Point(280, 80)
        Me.txtMAbove.MaxLength = 3
        Me.txtMAbove.Name = "txtMAbove"
        Me.txtMAbove.NullText = "0"
        Me.txtMAbove.Size = New System.Drawing.Size(48, 20)
        Me.txtMAbove.TabIndex = 3
        Me.txtMAbove.Text = "0"
        Me.txtMAbove.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtMBelow
        '
        Me.txtMBelow.AcceptsReturn = True
        Me.txtMBelow.ErrorString = "Invalid number - must be numbers (0-9)"
        Me.txtMBelow.LeadingZeros = 0
        Me.txtMBelow.Location = New System.Drawing.Point(152, 80)
        Me.txtMBelow.MaxLength = 3
        Me.txtMBelow.Name = "txtMBelow"
        Me.txtMBelow.NullText = "0"
        Me.txtMBelow.Size = New System.Drawing.Size(48, 20)
        Me.txtMBelow.TabIndex = 2
        Me.txtMBelow.Text = "0"
        Me.txtMBelow.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtCVAbove
        '
        Me.txtCVAbove.AcceptsReturn = True
        Me.txtCVAbove.ErrorString = "Invalid number - must be numbers (0-9)"
        Me.txtCVAbove.LeadingZeros = 0
        Me.txtCVAbove.Location = New System.Drawing.Point(280, 48)
        Me.txtCVAbove.MaxLength = 3
        Me.txtCVAbove.Name = "txtCVAbove"
        Me.txtCVAbove.NullText = "0"
        Me.txtCVAbove.Size = New System.Drawing.Size(48, 20)
        Me.txtCVAbove.TabIndex = 1
        Me.txtCVAbove.Text = "0"
        Me.txtCVAbove.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtCVBelow
        '
        Me.txtCVBelow.AcceptsReturn = True
        Me.txtCVBelow.ErrorString = "Invalid number - must be numbers (0-9)"
        Me.txtCVBelow.LeadingZeros = 0
        Me.txtCVBelow.Location = New System.Drawing.Point(152, 48)
        Me.txtCVBelow.MaxLength = 3
        Me.txtCVBelow.Name = "txtCVBelow"
        Me.txtCVBelow.NullText = "0"
        Me.txtCVBelow.Size = New System.Drawing.Size(48, 20)
        Me.txtCVBelow.TabIndex = 0
        Me.txtCVBelow.Text = "0"
        Me.txtCVBelow.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(328, 112)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(16, 23)
        Me.Label13.TabIndex = 11
        Me.Label13.Text = "p"
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(328, 80)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(16, 23)
        Me.Label12.TabIndex = 10
        Me.Label12.Text = "p"
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(328, 48)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(16, 23)
        Me.Label11.TabIndex = 9
        Me.Label11.Text = "p"
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(200, 112)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(16, 23)
        Me.Label10.TabIndex = 8
        Me.Label10.Text = "p"
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(200, 80)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(16, 23)
        Me.Label9.TabIndex = 7
        Me.Label9.Text = "p"
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(200, 48)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(16, 23)
        Me.Label8.TabIndex = 6
        Me.Label8.Text = "p"
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(8, 112)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(100, 16)
        Me.Label7.TabIndex = 5
        Me.Label7.Text = "Cycles"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(8, 48)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(100, 16)
        Me.Label5.TabIndex = 3
        Me.Label5.Text = "Cars and vans"
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(256, 24)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(112, 23)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "Above 10,000 miles"
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(128, 24)
        Me.Label3.Name = "Label3"
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "First 10,000 miles"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(8, 24)
        Me.Label2.Name = "Label2"
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Type of vehicle"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(8, 80)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(100, 16)
        Me.Label6.TabIndex = 4
        Me.Label6.Text = "Motorcycles"
        '
        'cmdHMRC
        '
        Me.cmdHMRC.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmdHMRC.Location = New System.Drawing.Point(8, 216)
        Me.cmdHMRC.Name = "cmdHMRC"
        Me.cmdHMRC.Size = New System.Drawing.Size(88, 23)
        Me.cmdHMRC.TabIndex = 2
        Me.cmdHMRC.Text = "HMRC's Rates"
        '
        'cmdOK
        '
        Me.cmdOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmdOK.Location = New System.Drawing.Point(232, 216)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.TabIndex = 3
        Me.cmdOK.Text = "OK"
        '
        'cmdCancel
        '
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmdCancel.Location = New System.Drawing.Point(320, 216)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.TabIndex = 4
        Me.cmdCancel.Text = "Cancel"
        '
        'daMileageRates
        '
        Me.daMileageRates.DeleteCommand = Me.OleDbDeleteCommand1
        Me.daMileageRates.InsertCommand = Me.OleDbInsertCommand1
        Me.daMileageRates.SelectCommand = Me.OleDbSelectCommand1
        Me.daMileageRates.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "MileageRates", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("ClientID", "ClientID"), New System.Data.Common.DataColumnMapping("CVAbove", "CVAbove"), New System.Data.Common.DataColumnMapping("CVBelow", "CVBelow"), New System.Data.Common.DataColumnMapping("CYAbove", "CYAbove"), New System.Data.Common.DataColumnMapping("CYBelow", "CYBelow"), New System.Data.Common.DataColumnMapping("MCAbove", "MCAbove"), New System.Data.Common.DataColumnMapping("MCBelow", "MCBelow"), New System.Data.Common.DataColumnMapping("TaxYear", "TaxYear")})})
        Me.daMileageRates.UpdateCommand = Me.OleDbUpdateCommand1
        '
        'OleDbDeleteCommand1
        '
        Me.OleDbDeleteCommand1.CommandText = "DELETE FROM MileageRates WHERE (ClientID = ?) AND (CVAbove = ? OR ? IS NULL AND" & _
            " CVAbove IS NULL) AND (CVBelow = ? OR ? IS NULL AND CVBelow IS NULL) AND (CYAbov" & _
            "e = ? OR ? IS NULL AND CYAbove IS NULL) AND (CYBelow = ? OR ? IS NULL AND CYBelo" & _
            "w IS NULL) AND (MCAbove = ? OR ? IS NULL AND MCAbove IS NULL) AND (MCBelow = ? O" & _
            "R ? IS NULL AND MCBelow IS NULL) AND (TaxYear = ? OR ? IS NULL AND TaxYear IS NU" & _
            "LL)"
        Me.OleDbDeleteCommand1.Connection = Me.OleDbConnectionMileageRates
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_ClientID", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ClientID", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_CVAbove", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CVAbove", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_CVAbove1", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CVAbove", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_CVBelow", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CVBelow", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_CVBelow1", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CVBelow", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_CYAbove", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CYAbove", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_CYAbove1", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CYAbove", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_CYBelow", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CYBelow", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_CYBelow1", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CYBelow", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_MCAbove", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "MCAbove", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_MCAbove1", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "MCAbove", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_MCBelow", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "MCBelow", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_MCBelow1", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "MCBelow", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_TaxYear", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TaxYear", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_TaxYear1", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TaxYear", System.Data.DataRowVersion.Original, Nothing))
        '
        'OleDbConnectionMileageRates
        '
        '
        'OleDbInsertCommand1
        '
        Me.OleDbInsertCommand1.CommandText = "INSERT INTO MileageRates(ClientID, CVAbove, CVBelow, CYAbove, CYBelow, MCAbove, M" & _
            "CBelow, TaxYear) VALUES (?, ?, ?, ?, ?, ?, ?, ?)"
        Me.OleDbInsertCommand1.Connection = Me.OleDbConnectionMileageRates
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("ClientID", System.Data.OleDb.OleDbType.[Integer], 0, "ClientID"))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("CVAbove", System.Data.OleDb.OleDbType.[Integer], 0, "CVAbove"))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("CVBelow", System.Data.OleDb.OleDbType.[Integer], 0, "CVBelow"))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("CYAbove", System.Data.OleDb.OleDbType.[Integer], 0, "CYAbove"))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("CYBelow", System.Data.OleDb.OleDbType.[Integer], 0, "CYBelow"))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("MCAbove", System.Data.OleDb.OleDbType.[Integer], 0, "MCAbove"))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("MCBelow", System.Data.OleDb.OleDbType.[Integer], 0, "MCBelow"))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("TaxYear", System.Data.OleDb.OleDbType.[Integer], 0, "TaxYear"))
        '
        'OleDbSelectCommand1
        '
        Me.OleDbSelectCommand1.CommandText = "SELECT ClientID, CVAbove, CVBelow, CYAbove, CYBelow, MCAbove, MCBelow, TaxYear FR" & _
            "OM MileageRates WHERE (ClientID = ?) AND (TaxYear = ?)"
        Me.OleDbSelectCommand1.Connection = Me.OleDbConnectionMileageRates
        Me.OleDbSelectCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("ClientID", System.Data.OleDb.OleDbType.[Integer], 0, "ClientID"))
        Me.OleDbSelectCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("TaxYear", System.Data.OleDb.OleDbType.[Integer], 0, "TaxYear"))
        '
        'OleDbUpdateCommand1
        '
        Me.OleDbUpdateCommand1.CommandText = "UPDATE MileageRates SET ClientID = ?, CVAbove = ?, CVBelow = ?, CYAbove = ?, CYBe" & _
            "low = ?, MCAbove = ?, MCBelow = ?, TaxYear = ? WHERE (ClientID = ?) AND (CVAbove" & _
            " = ? OR ? IS NULL AND CVAbove IS NULL) AND (CVBelow = ? OR ? IS NULL AND CVBelow" & _
            " IS NULL) AND (CYAbove = ? OR ? IS NULL AND CYAbove IS NULL) AND (CYBelow = ? OR" & _
            " ? IS NULL AND CYBelow IS NULL) AND (MCAbove = ? OR ? IS NULL AND MCAbove IS NUL" & _
            "L) AND (MCBelow = ? OR ? IS NULL AND MCBelow IS NULL) AND (TaxYear = ? OR ? IS N" & _
            "ULL AND TaxYear IS NULL)"
        Me.OleDbUpdateCommand1.Connection = Me.OleDbConnectionMileageRates
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("ClientID", System.Data.OleDb.OleDbType.[Integer], 0, "ClientID"))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("CVAbove", System.Data.OleDb.OleDbType.[Integer], 0, "CVAbove"))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("CVBelow", System.Data.OleDb.OleDbType.[Integer], 0, "CVBelow"))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("CYAbove", System.Data.OleDb.OleDbType.[Integer], 0, "CYAbove"))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("CYBelow", System.Data.OleDb.OleDbType.[Integer], 0, "CYBelow"))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("MCAbove", System.Data.OleDb.OleDbType.[Integer], 0, "MCAbove"))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("MCBelow", System.Data.OleDb.OleDbType.[Integer], 0, "MCBelow"))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("TaxYear", System.Data.OleDb.OleDbType.[Integer], 0, "TaxYear"))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_ClientID", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ClientID", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_CVAbove", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CVAbove", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_CVAbove1", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CVAbove", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_CVBelow", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CVBelow", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_CVBelow1", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CVBelow", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_CYAbove", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CYAbove", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_CYAbove1", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CYAbove", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_CYBelow", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CYBelow", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_CYBelow1", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CYBelow", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_MCAbove", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "MCAbove", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_MCAbove1", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "MCAbove", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_MCBelow", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "MCBelow", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_MCBelow1", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "MCBelow", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_TaxYear", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TaxYear", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_TaxYear1", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TaxYear", System.Data.DataRowVersion.Original, Nothing))
        '
        'DsMileageRates1
        '
        Me.DsMileageRates1.DataSetName = "DSMileageRates"
        Me.DsMileageRates1.Locale = New System.Globalization.CultureInfo("en-GB")
        '
        'frmMileageRates
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(408, 250)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.cmdHMRC)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmMileageRates"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Mileage Rates"
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.DsMileageRates1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
