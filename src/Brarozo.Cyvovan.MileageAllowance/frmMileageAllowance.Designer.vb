Partial Class frmMileageAllowance
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents cboType As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtMiles As Brarozo.Cyvovan.Controls.Extended.NumberBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtPaidEmployer As Brarozo.Cyvovan.Controls.Extended.MoneyBox
    Friend WithEvents panelPassengers As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtAllowance As Brarozo.Cyvovan.Controls.Extended.MoneyBox
    Friend WithEvents txtPassengerMiles2 As Brarozo.Cyvovan.Controls.Extended.NumberBox
    Friend WithEvents txtPassengerMiles3 As Brarozo.Cyvovan.Controls.Extended.NumberBox
    Friend WithEvents txtPassengerMiles4 As Brarozo.Cyvovan.Controls.Extended.NumberBox
    Friend WithEvents txtPassengerMiles5 As Brarozo.Cyvovan.Controls.Extended.NumberBox
    Friend WithEvents txtPassengerMiles1 As Brarozo.Cyvovan.Controls.Extended.NumberBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents daMileage As System.Data.OleDb.OleDbDataAdapter
    Friend WithEvents cnMileage As System.Data.OleDb.OleDbConnection
    Friend WithEvents DsAllowance1 As Brarozo.Cyvovan.MileageAllowance.dsAllowance
    Friend WithEvents txtPassengerPaid1 As Brarozo.Cyvovan.Controls.Extended.MoneyBox
    Friend WithEvents txtPassengerPaid5 As Brarozo.Cyvovan.Controls.Extended.MoneyBox
    Friend WithEvents txtPassengerPaid3 As Brarozo.Cyvovan.Controls.Extended.MoneyBox
    Friend WithEvents txtPassengerPaid4 As Brarozo.Cyvovan.Controls.Extended.MoneyBox
    Friend WithEvents txtPassengerPaid2 As Brarozo.Cyvovan.Controls.Extended.MoneyBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtTaxDeducted As Brarozo.Cyvovan.Controls.Extended.MoneyBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents OleDbConnection1 As System.Data.OleDb.OleDbConnection
    Friend WithEvents OleDbSelectCommand2 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbInsertCommand2 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbUpdateCommand2 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbDeleteCommand2 As System.Data.OleDb.OleDbCommand
    Friend WithEvents DsMileageRates2 As Brarozo.Cyvovan.MileageAllowance.dsMileageRates
    Friend WithEvents daMileageRates As System.Data.OleDb.OleDbDataAdapter
    Friend WithEvents OleDbSelectCommand1 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbInsertCommand1 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbUpdateCommand1 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbDeleteCommand1 As System.Data.OleDb.OleDbCommand
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
<System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmMileageAllowance))
        Me.cboType = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtMiles = New Brarozo.Cyvovan.Controls.Extended.NumberBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtPaidEmployer = New Brarozo.Cyvovan.Controls.Extended.MoneyBox
        Me.panelPassengers = New System.Windows.Forms.Panel
        Me.Label12 = New System.Windows.Forms.Label
        Me.txtPassengerPaid1 = New Brarozo.Cyvovan.Controls.Extended.MoneyBox
        Me.txtPassengerPaid5 = New Brarozo.Cyvovan.Controls.Extended.MoneyBox
        Me.txtPassengerPaid3 = New Brarozo.Cyvovan.Controls.Extended.MoneyBox
        Me.txtPassengerPaid4 = New Brarozo.Cyvovan.Controls.Extended.MoneyBox
        Me.txtPassengerPaid2 = New Brarozo.Cyvovan.Controls.Extended.MoneyBox
        Me.txtPassengerMiles1 = New Brarozo.Cyvovan.Controls.Extended.NumberBox
        Me.txtPassengerMiles5 = New Brarozo.Cyvovan.Controls.Extended.NumberBox
        Me.txtPassengerMiles3 = New Brarozo.Cyvovan.Controls.Extended.NumberBox
        Me.txtPassengerMiles4 = New Brarozo.Cyvovan.Controls.Extended.NumberBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtPassengerMiles2 = New Brarozo.Cyvovan.Controls.Extended.NumberBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.txtAllowance = New Brarozo.Cyvovan.Controls.Extended.MoneyBox
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.daMileage = New System.Data.OleDb.OleDbDataAdapter
        Me.cnMileage = New System.Data.OleDb.OleDbConnection
        Me.DsAllowance1 = New Brarozo.Cyvovan.MileageAllowance.dsAllowance
        Me.Label15 = New System.Windows.Forms.Label
        Me.txtTaxDeducted = New Brarozo.Cyvovan.Controls.Extended.MoneyBox
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.OleDbConnection1 = New System.Data.OleDb.OleDbConnection
        Me.daMileageRates = New System.Data.OleDb.OleDbDataAdapter
        Me.OleDbDeleteCommand2 = New System.Data.OleDb.OleDbCommand
        Me.OleDbInsertCommand2 = New System.Data.OleDb.OleDbCommand
        Me.OleDbSelectCommand2 = New System.Data.OleDb.OleDbCommand
        Me.OleDbUpdateCommand2 = New System.Data.OleDb.OleDbCommand
        Me.DsMileageRates2 = New Brarozo.Cyvovan.MileageAllowance.dsMileageRates
        Me.OleDbSelectCommand1 = New System.Data.OleDb.OleDbCommand
        Me.OleDbInsertCommand1 = New System.Data.OleDb.OleDbCommand
        Me.OleDbUpdateCommand1 = New System.Data.OleDb.OleDbCommand
        Me.OleDbDeleteCommand1 = New System.Data.OleDb.OleDbCommand
        Me.panelPassengers.SuspendLayout()
        CType(Me.DsAllowance1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsMileageRates2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cboType
        '
        Me.cboType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboType.Location = New System.Drawing.Point(204, 16)
        Me.cboType.Name = "cboType"
        Me.cboType.Size = New System.Drawing.Size(120, 21)
        Me.cboType.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(9, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(176, 19)
        Me.Label1.TabIndex = 11
        Me.Label1.Text = "Claim for"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtMiles
        '
        Me.txtMiles.AcceptsReturn = True
        Me.txtMiles.ErrorString = "Invalid number - must be numbers (1-9)"
        Me.txtMiles.LeadingZeros = 0
        Me.txtMiles.Location = New System.Drawing.Point(204, 48)
        Me.txtMiles.MaxLength = 9
        Me.txtMiles.Name = "txtMiles"
        Me.txtMiles.NullText = "0"
        Me.txtMiles.TabIndex = 1
        Me.txtMiles.Text = "0"
        Me.txtMiles.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(9, 48)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(176, 19)
        Me.Label4.TabIndex = 12
        Me.Label4.Text = "Total business mileage"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(9, 72)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(176, 19)
        Me.Label2.TabIndex = 13
        Me.Label2.Text = "Total amount paid by employer"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtPaidEmployer
        '
        Me.txtPaidEmployer.DecimalPlaces = 2
        Me.txtPaidEmployer.Location = New System.Drawing.Point(204, 72)
        Me.txtPaidEmployer.maxValue = 0
        Me.txtPaidEmployer.Name = "txtPaidEmployer"
        Me.txtPaidEmployer.TabIndex = 2
        Me.txtPaidEmployer.Text = "0.00"
        Me.txtPaidEmployer.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtPaidEmployer.TruncatePlaces = 0
        '
        'panelPassengers
        '
        Me.panelPassengers.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panelPassengers.Controls.Add(Me.Label12)
        Me.panelPassengers.Controls.Add(Me.txtPassengerPaid1)
        Me.panelPassengers.Controls.Add(Me.txtPassengerPaid5)
        Me.panelPassengers.Controls.Add(Me.txtPassengerPaid3)
        Me.panelPassengers.Controls.Add(Me.txtPassengerPaid4)
        Me.panelPassengers.Controls.Add(Me.txtPassengerPaid2)
        Me.panelPassengers.Controls.Add(Me.txtPassengerMiles1)
        Me.panelPassengers.Controls.Add(Me.txtPassengerMiles5)
        Me.panelPassengers.Controls.Add(Me.txtPassengerMiles3)
        Me.panelPassengers.Controls.Add(Me.txtPassengerMiles4)
        Me.panelPassengers.Controls.Add(Me.Label11)
        Me.panelPassengers.Controls.Add(Me.Label10)
        Me.panelPassengers.Controls.Add(Me.Label9)
        Me.panelPassengers.Controls.Add(Me.Label8)
        Me.panelPassengers.Controls.Add(Me.Label7)
        Me.panelPassengers.Controls.Add(Me.Label6)
        Me.panelPassengers.Controls.Add(Me.Label5)
        Me.panelPassengers.Controls.Add(Me.Label3)
        Me.panelPassengers.Controls.Add(Me.txtPassengerMiles2)
        Me.panelPassengers.Location = New System.Drawing.Point(9, 132)
        Me.panelPassengers.Name = "panelPassengers"
        Me.panelPassengers.Size = New System.Drawing.Size(315, 232)
        Me.panelPassengers.TabIndex = 4
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(12, 174)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(288, 48)
        Me.Label12.TabIndex = 21
        Me.Label12.Text = "Enter details of business trips where colleagues were carried for business purpose" & _
            "s and an additional payment was made by the employer."
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtPassengerPaid1
        '
        Me.txtPassengerPaid1.DecimalPlaces = 2
        Me.txtPassengerPaid1.Location = New System.Drawing.Point(198, 48)
        Me.txtPassengerPaid1.maxValue = 0
        Me.txtPassengerPaid1.Name = "txtPassengerPaid1"
        Me.txtPassengerPaid1.TabIndex = 1
        Me.txtPassengerPaid1.Text = "0.00"
        Me.txtPassengerPaid1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtPassengerPaid1.TruncatePlaces = 0
        '
        'txtPassengerPaid5
        '
        Me.txtPassengerPaid5.DecimalPlaces = 2
        Me.txtPassengerPaid5.Location = New System.Drawing.Point(198, 144)
        Me.txtPassengerPaid5.maxValue = 0
        Me.txtPassengerPaid5.Name = "txtPassengerPaid5"
        Me.txtPassengerPaid5.TabIndex = 9
        Me.txtPassengerPaid5.Text = "0.00"
        Me.txtPassengerPaid5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtPassengerPaid5.TruncatePlaces = 0
        '
        'txtPassengerPaid3
        '
        Me.txtPassengerPaid3.DecimalPlaces = 2
        Me.txtPassengerPaid3.Location = New System.Drawing.Point(198, 96)
        Me.txtPassengerPaid3.maxValue = 0
        Me.txtPassengerPaid3.Name = "txtPassengerPaid3"
        Me.txtPassengerPaid3.TabIndex = 5
        Me.txtPassengerPaid3.Text = "0.00"
        Me.txtPassengerPaid3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtPassengerPaid3.TruncatePlaces = 0
        '
        'txtPassengerPaid4
        '
        Me.txtPassengerPaid4.DecimalPlaces = 2
        Me.txtPassengerPaid4.Location = New System.Drawing.Point(198, 120)
        Me.txtPassengerPaid4.maxValue = 0
        Me.txtPassengerPaid4.Name = "txtPassengerPaid4"
        Me.txtPassengerPaid4.TabIndex = 7
        Me.txtPassengerPaid4.Text = "0.00"
        Me.txtPassengerPaid4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtPassengerPaid4.TruncatePlaces = 0
        '
        'txtPassengerPaid2
        '
        Me.txtPassengerPaid2.DecimalPlaces = 2
        Me.txtPassengerPaid2.Location = New System.Drawing.Point(198, 72)
        Me.txtPassengerPaid2.maxValue = 0
        Me.txtPassengerPaid2.Name = "txtPassengerPaid2"
        Me.txtPassengerPaid2.TabIndex = 3
        Me.txtPassengerPaid2.Text = "0.00"
        Me.txtPassengerPaid2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtPassengerPaid2.TruncatePlaces = 0
        '
        'txtPassengerMiles1
        '
        Me.txtPassengerMiles1.AcceptsReturn = True
        Me.txtPassengerMiles1.ErrorString = "Invalid number - must be numbers (1-9)"
        Me.txtPassengerMiles1.LeadingZeros = 0
        Me.txtPassengerMiles1.Location = New System.Drawing.Point(84, 48)
        Me.txtPassengerMiles1.MaxLength = 9
        Me.txtPassengerMiles1.Name = "txtPassengerMiles1"
        Me.txtPassengerMiles1.NullText = "0"
        Me.txtPassengerMiles1.TabIndex = 0
        Me.txtPassengerMiles1.Text = "0"
        Me.txtPassengerMiles1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtPassengerMiles5
        '
        Me.txtPassengerMiles5.AcceptsReturn = True
        Me.txtPassengerMiles5.ErrorString = "Invalid number - must be numbers (1-9)"
        Me.txtPassengerMiles5.LeadingZeros = 0
        Me.txtPassengerMiles5.Location = New System.Drawing.Point(84, 144)
        Me.txtPassengerMiles5.MaxLength = 9
        Me.txtPassengerMiles5.Name = "txtPassengerMiles5"
        Me.txtPassengerMiles5.NullText = "0"
        Me.txtPassengerMiles5.TabIndex = 8
        Me.txtPassengerMiles5.Text = "0"
        Me.txtPassengerMiles5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtPassengerMiles3
        '
        Me.txtPassengerMiles3.AcceptsReturn = True
        Me.txtPassengerMiles3.ErrorString = "Invalid number - must be numbers (1-9)"
        Me.txtPassengerMiles3.LeadingZeros = 0
        Me.txtPassengerMiles3.Location = New System.Drawing.Point(84, 96)
        Me.txtPassengerMiles3.MaxLength = 9
        Me.txtPassengerMiles3.Name = "txtPassengerMiles3"
        Me.txtPassengerMiles3.NullText = "0"
        Me.txtPassengerMiles3.TabIndex = 4
        Me.txtPassengerMiles3.Text = "0"
        Me.txtPassengerMiles3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtPassengerMiles4
        '
        Me.txtPassengerMiles4.AcceptsReturn = True
        Me.txtPassengerMiles4.ErrorString = "Invalid number - must be numbers (1-9)"
        Me.txtPassengerMiles4.LeadingZeros = 0
        Me.txtPassengerMiles4.Location = New System.Drawing.Point(84, 120)
        Me.txtPassengerMiles4.MaxLength = 9
        Me.txtPassengerMiles4.Name = "txtPassengerMiles4"
        Me.txtPassengerMiles4.NullText = "0"
        Me.txtPassengerMiles4.TabIndex = 6
        Me.txtPassengerMiles4.Text = "0"
        Me.txtPassengerMiles4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(56, 72)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(16, 20)
        Me.Label11.TabIndex = 7
        Me.Label11.Text = "2"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(56, 96)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(16, 20)
        Me.Label10.TabIndex = 6
        Me.Label10.Text = "3"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(56, 120)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(16, 20)
        Me.Label9.TabIndex = 5
        Me.Label9.Text = "4"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(56, 144)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(16, 20)
        Me.Label8.TabIndex = 4
        Me.Label8.Text = "5"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(56, 48)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(16, 20)
        Me.Label7.TabIndex = 3
        Me.Label7.Text = "1"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(198, 8)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(100, 32)
        Me.Label6.TabIndex = 2
        Me.Label6.Text = "Total extra amount paid"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(84, 8)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(100, 32)
        Me.Label5.TabIndex = 1
        Me.Label5.Text = "Business miles"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(6, 8)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(66, 32)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Number of passengers"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtPassengerMiles2
        '
        Me.txtPassengerMiles2.AcceptsReturn = True
        Me.txtPassengerMiles2.ErrorString = "Invalid number - must be numbers (1-9)"
        Me.txtPassengerMiles2.LeadingZeros = 0
        Me.txtPassengerMiles2.Location = New System.Drawing.Point(84, 72)
        Me.txtPassengerMiles2.MaxLength = 9
        Me.txtPassengerMiles2.Name = "txtPassengerMiles2"
        Me.txtPassengerMiles2.NullText = "0"
        Me.txtPassengerMiles2.TabIndex = 2
        Me.txtPassengerMiles2.Text = "0"
        Me.txtPassengerMiles2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(9, 372)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(320, 19)
        Me.Label13.TabIndex = 10
        Me.Label13.Text = "Enter the total amounts paid, not the amount per mile."
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(9, 396)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(100, 19)
        Me.Label14.TabIndex = 12
        Me.Label14.Text = "Mileage allowance"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtAllowance
        '
        Me.txtAllowance.DecimalPlaces = 2
        Me.txtAllowance.Location = New System.Drawing.Point(222, 396)
        Me.txtAllowance.maxValue = 0
        Me.txtAllowance.Name = "txtAllowance"
        Me.txtAllowance.ReadOnly = True
        Me.txtAllowance.TabIndex = 5
        Me.txtAllowance.TabStop = False
        Me.txtAllowance.Text = "0.00"
        Me.txtAllowance.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtAllowance.TruncatePlaces = 0
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(162, 432)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.TabIndex = 5
        Me.btnOK.Text = "&OK"
        Me.ToolTip1.SetToolTip(Me.btnOK, "Save changes (this cant be undone)")
        '
        'btnCancel
        '
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(250, 432)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 6
        Me.btnCancel.Text = "&Cancel"
        Me.ToolTip1.SetToolTip(Me.btnCancel, "Close and discard changes")
        '
        'daMileage
        '
        Me.daMileage.DeleteCommand = Me.OleDbDeleteCommand1
        Me.daMileage.InsertCommand = Me.OleDbInsertCommand1
        Me.daMileage.SelectCommand = Me.OleDbSelectCommand1
        Me.daMileage.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "Mileage", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("ClientId", "ClientId"), New System.Data.Common.DataColumnMapping("MileageAllowance", "MileageAllowance"), New System.Data.Common.DataColumnMapping("Passenger1BusinessMiles", "Passenger1BusinessMiles"), New System.Data.Common.DataColumnMapping("Passenger1ExtraPaid", "Passenger1ExtraPaid"), New System.Data.Common.DataColumnMapping("Passenger2BusinessMiles", "Passenger2BusinessMiles"), New System.Data.Common.DataColumnMapping("Passenger2ExtraPaid", "Passenger2ExtraPaid"), New System.Data.Common.DataColumnMapping("Passenger3BusinessMiles", "Passenger3BusinessMiles"), New System.Data.Common.DataColumnMapping("Passenger3ExtraPaid", "Passenger3ExtraPaid"), New System.Data.Common.DataColumnMapping("Passenger4BusinessMiles", "Passenger4BusinessMiles"), New System.Data.Common.DataColumnMapping("Passenger4ExtraPaid", "Passenger4ExtraPaid"), New System.Data.Common.DataColumnMapping("Passenger5BusinessMiles", "Passenger5BusinessMiles"), New System.Data.Common.DataColumnMapping("Passenger5ExtraPaid", "Passenger5ExtraPaid"), New System.Data.Common.DataColumnMapping("TaxYear", "TaxYear"), New System.Data.Common.DataColumnMapping("TotalEmployerPaid", "TotalEmployerPaid"), New System.Data.Common.DataColumnMapping("TotalMileage", "TotalMileage"), New System.Data.Common.DataColumnMapping("VehicleType", "VehicleType"), New System.Data.Common.DataColumnMapping("MileageId", "MileageId"), New System.Data.Common.DataColumnMapping("TotalPassengerMiles", "TotalPassengerMiles"), New System.Data.Common.DataColumnMapping("TotalPassengerPaid", "TotalPassengerPaid"), New System.Data.Common.DataColumnMapping("taxDeducted", "taxDeducted"), New System.Data.Common.DataColumnMapping("S232Claim", "S232Claim")})})
        Me.daMileage.UpdateCommand = Me.OleDbUpdateCommand1
        '
        'DsAllowance1
        '
        Me.DsAllowance1.DataSetName = "dsAllowance"
        Me.DsAllowance1.Locale = New System.Globalization.CultureInfo("en-GB")
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(9, 96)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(176, 19)
        Me.Label15.TabIndex = 14
        Me.Label15.Text = "Amounts with tax deducted"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtTaxDeducted
        '
        Me.txtTaxDeducted.DecimalPlaces = 2
        Me.txtTaxDeducted.Location = New System.Drawing.Point(204, 96)
        Me.txtTaxDeducted.maxValue = 0
        Me.txtTaxDeducted.Name = "txtTaxDeducted"
        Me.txtTaxDeducted.TabIndex = 3
        Me.txtTaxDeducted.Text = "0.00"
        Me.txtTaxDeducted.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtTaxDeducted.TruncatePlaces = 0
        '
        'daMileageRates
        '
        Me.daMileageRates.DeleteCommand = Me.OleDbDeleteCommand2
        Me.daMileageRates.InsertCommand = Me.OleDbInsertCommand2
        Me.daMileageRates.SelectCommand = Me.OleDbSelectCommand2
        Me.daMileageRates.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "MileageRates", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("ClientID", "ClientID"), New System.Data.Common.DataColumnMapping("CVAbove", "CVAbove"), New System.Data.Common.DataColumnMapping("CVBelow", "CVBelow"), New System.Data.Common.DataColumnMapping("CYAbove", "CYAbove"), New System.Data.Common.DataColumnMapping("CYBelow", "CYBelow"), New System.Data.Common.DataColumnMapping("MCAbove", "MCAbove"), New System.Data.Common.DataColumnMapping("MCBelow", "MCBelow"), New System.Data.Common.DataColumnMapping("TaxYear", "TaxYear")})})
        Me.daMileageRates.UpdateCommand = Me.OleDbUpdateCommand2
        '
        'OleDbDeleteCommand2
        '
        Me.OleDbDeleteCommand2.CommandText = "DELETE FROM MileageRates WHERE (ClientID = ?) AND (CVAbove = ? OR ? IS NULL AND " & _
            "CVAbove IS NULL) AND (CVBelow = ? OR ? IS NULL AND CVBelow IS NULL) AND (CYAbove" & _
            " = ? OR ? IS NULL AND CYAbove IS NULL) AND (CYBelow = ? OR ? IS NULL AND CYBelow" & _
            " IS NULL) AND (MCAbove = ? OR ? IS NULL AND MCAbove IS NULL) AND (MCBelow = ? OR" & _
            " ? IS NULL AND MCBelow IS NULL) AND (TaxYear = ? OR ? IS NULL AND TaxYear IS NUL" & _
            "L)"
        Me.OleDbDeleteCommand2.Connection = Me.OleDbConnection1
        Me.OleDbDeleteCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_ClientID", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ClientID", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_CVAbove", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CVAbove", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_CVAbove1", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CVAbove", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_CVBelow", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CVBelow", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_CVBelow1", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CVBelow", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_CYAbove", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CYAbove", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_CYAbove1", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CYAbove", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_CYBelow", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CYBelow", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_CYBelow1", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CYBelow", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_MCAbove", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "MCAbove", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_MCAbove1", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "MCAbove", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_MCBelow", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "MCBelow", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_MCBelow1", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "MCBelow", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_TaxYear", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TaxYear", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_TaxYear1", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TaxYear", System.Data.DataRowVersion.Original, Nothing))
        '
        'OleDbInsertCommand2
        '
        Me.OleDbInsertCommand2.CommandText = "INSERT INTO MileageRates(ClientID, CVAbove, CVBelow, CYAbove, CYBelow, MCAbove, M" & _
            "CBelow, TaxYear) VALUES (?, ?, ?, ?, ?, ?, ?, ?)"
        Me.OleDbInsertCommand2.Connection = Me.OleDbConnection1
        Me.OleDbInsertCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("ClientID", System.Data.OleDb.OleDbType.[Integer], 0, "ClientID"))
        Me.OleDbInsertCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("CVAbove", System.Data.OleDb.OleDbType.[Integer], 0, "CVAbove"))
        Me.OleDbInsertCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("CVBelow", System.Data.OleDb.OleDbType.[Integer], 0, "CVBelow"))
        Me.OleDbInsertCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("CYAbove", System.Data.OleDb.OleDbType.[Integer], 0, "CYAbove"))
        Me.OleDbInsertCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("CYBelow", System.Data.OleDb.OleDbType.[Integer], 0, "CYBelow"))
        Me.OleDbInsertCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("MCAbove", System.Data.OleDb.OleDbType.[Integer], 0, "MCAbove"))
        Me.OleDbInsertCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("MCBelow", System.Data.OleDb.OleDbType.[Integer], 0, "MCBelow"))
        Me.OleDbInsertCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("TaxYear", System.Data.OleDb.OleDbType.[Integer], 0, "TaxYear"))
        '
        'OleDbSelectCommand2
        '
        Me.OleDbSelectCommand2.CommandText = "SELECT ClientID, CVAbove, CVBelow, CYAbove, CYBelow, MCAbove, MCBelow, TaxYear FR" & _
            "OM MileageRates WHERE (ClientID = ?) AND (TaxYear = ?)"
        Me.OleDbSelectCommand2.Connection = Me.OleDbConnection1
        Me.OleDbSelectCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("ClientID", System.Data.OleDb.OleDbType.[Integer], 0, "ClientID"))
        Me.OleDbSelectCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("TaxYear", System.Data.OleDb.OleDbType.[Integer], 0, "TaxYear"))
        '
        'OleDbUpdateCommand2
        '
        Me.OleDbUpdateCommand2.CommandText = "UPDATE MileageRates SET ClientID = ?, CVAbove = ?, CVBelow = ?, CYAbove = ?, CYBe" & _
            "low = ?, MCAbove = ?, MCBelow = ?, TaxYear = ? WHERE (ClientID = ?) AND (CVAbove" & _
            " = ? OR ? IS NULL AND CVAbove IS NULL) AND (CVBelow = ? OR ? IS NULL AND CVBelow" & _
            " IS NULL) AND (CYAbove = ? OR ? IS NULL AND CYAbove IS NULL) AND (CYBelow = ? OR" & _
            " ? IS NULL AND CYBelow IS NULL) AND (MCAbove = ? OR ? IS NULL AND MCAbove IS NUL" & _
            "L) AND (MCBelow = ? OR ? IS NULL AND MCBelow IS NULL) AND (TaxYear = ? OR ? IS N" & _
            "ULL AND TaxYear IS NULL)"
        Me.OleDbUpdateCommand2.Connection = Me.OleDbConnection1
        Me.OleDbUpdateCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("ClientID", System.Data.OleDb.OleDbType.[Integer], 0, "ClientID"))
        Me.OleDbUpdateCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("CVAbove", System.Data.OleDb.OleDbType.[Integer], 0, "CVAbove"))
        Me.OleDbUpdateCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("CVBelow", System.Data.OleDb.OleDbType.[Integer], 0, "CVBelow"))
        Me.OleDbUpdateCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("CYAbove", System.Data.OleDb.OleDbType.[Integer], 0, "CYAbove"))
        Me.OleDbUpdateCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("CYBelow", System.Data.OleDb.OleDbType.[Integer], 0, "CYBelow"))
        Me.OleDbUpdateCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("MCAbove", System.Data.OleDb.OleDbType.[Integer], 0, "MCAbove"))
        Me.OleDbUpdateCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("MCBelow", System.Data.OleDb.OleDbType.[Integer], 0, "MCBelow"))
        Me.OleDbUpdateCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("TaxYear", System.Data.OleDb.OleDbType.[Integer], 0, "TaxYear"))
        Me.OleDbUpdateCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_ClientID", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ClientID", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_CVAbove", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CVAbove", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_CVAbove1", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CVAbove", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_CVBelow", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CVBelow", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_CVBelow1", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CVBelow", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_CYAbove", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CYAbove", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_CYAbove1", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CYAbove", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_CYBelow", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CYBelow", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_CYBelow1", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CYBelow", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_MCAbove", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "MCAbove", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_MCAbove1", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "MCAbove", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_MCBelow", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "MCBelow", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_MCBelow1", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "MCBelow", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_TaxYear", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TaxYear", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_TaxYear1", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TaxYear", System.Data.DataRowVersion.Original, Nothing))
        '
        'DsMileageRates2
        '
        Me.DsMileageRates2.DataSetName = "dsMileageRates"
        Me.DsMileageRates2.Locale = New System.Globalization.CultureInfo("en-GB")
        '
        'OleDbSelectCommand1
        '
        Me.OleDbSelectCommand1.CommandText = "SELECT ClientId, MileageAllowance, Passenger1BusinessMiles, Passenger1ExtraPaid," & _
            " Passenger2BusinessMiles, Passenger2ExtraPaid, Passenger3BusinessMiles, Passenge" & _
            "r3ExtraPaid, Passenger4BusinessMiles, Passenger4ExtraPaid, Passenger5BusinessMil" & _
            "es, Passenger5ExtraPaid, TaxYear, TotalEmployerPaid, TotalMileage, VehicleType, " & _
            "MileageId, TotalPassengerMiles, TotalPassengerPaid, taxDeducted, S232Claim FROM M" & _
            "ileage"
        Me.OleDbSelectCommand1.Connection = Me.OleDbConnection1
        '
        'OleDbInsertCommand1
        '
        Me.OleDbInsertCommand1.CommandText = "INSERT INTO Mileage(ClientId, MileageAllowance, Passenger1BusinessMiles, Passenge" & _
            "r1ExtraPaid, Passenger2BusinessMiles, Passenger2ExtraPaid, Passenger3BusinessMil" & _
            "es, Passenger3ExtraPaid, Passenger4BusinessMiles, Passenger4ExtraPaid, Passenger" & _
            "5BusinessMiles, Passenger5ExtraPaid, TaxYear, TotalEmployerPaid, TotalMileage, V" & _
            "ehicleType, TotalPassengerMiles, TotalPassengerPaid, taxDeducted, S232Claim) VAL" & _
            "UES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?)"
        Me.OleDbInsertCommand1.Connection = Me.OleDbConnection1
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("ClientId", System.Data.OleDb.OleDbType.[Integer], 0, "ClientId"))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("MileageAllowance", System.Data.OleDb.OleDbType.Currency, 0, "MileageAllowance"))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Passenger1BusinessMiles", System.Data.OleDb.OleDbType.[Integer], 0, "Passenger1BusinessMiles"))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Passenger1ExtraPaid", System.Data.OleDb.OleDbType.Currency, 0, "Passenger1ExtraPaid"))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Passenger2BusinessMiles", System.Data.OleDb.OleDbType.[Integer], 0, "Passenger2BusinessMiles"))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Passenger2ExtraPaid", System.Data.OleDb.OleDbType.Currency, 0, "Passenger2ExtraPaid"))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Passenger3BusinessMiles", System.Data.OleDb.OleDbType.[Integer], 0, "Passenger3BusinessMiles"))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Passenger3ExtraPaid", System.Data.OleDb.OleDbType.Currency, 0, "Passenger3ExtraPaid"))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Passenger4BusinessMiles", System.Data.OleDb.OleDbType.[Integer], 0, "Passenger4BusinessMiles"))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Passenger4ExtraPaid", System.Data.OleDb.OleDbType.Currency, 0, "Passenger4ExtraPaid"))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Passenger5BusinessMiles", System.Data.OleDb.OleDbType.[Integer], 0, "Passenger5BusinessMiles"))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Passenger5ExtraPaid", System.Data.OleDb.OleDbType.Currency, 0, "Passenger5ExtraPaid"))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("TaxYear", System.Data.OleDb.OleDbType.[Integer], 0, "TaxYear"))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("TotalEmployerPaid", System.Data.OleDb.OleDbType.Currency, 0, "TotalEmployerPaid"))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("TotalMileage", System.Data.OleDb.OleDbType.[Integer], 0, "TotalMileage"))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("VehicleType", System.Data.OleDb.OleDbType.[Integer], 0, "VehicleType"))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("TotalPassengerMiles", System.Data.OleDb.OleDbType.[Integer], 0, "TotalPassengerMiles"))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("TotalPassengerPaid", System.Data.OleDb.OleDbType.Currency, 0, "TotalPassengerPaid"))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("taxDeducted", System.Data.OleDb.OleDbType.Currency, 0, "taxDeducted"))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("S232Claim", System.Data.OleDb.OleDbType.[Boolean], 2, "S232Claim"))
        '
        'OleDbUpdateCommand1
        '
        Me.OleDbUpdateCommand1.CommandText = "UPDATE Mileage SET ClientId = ?, MileageAllowance = ?, Passenger1BusinessMiles = " & _
            "?, Passenger1ExtraPaid = ?, Passenger2BusinessMiles = ?, Passenger2ExtraPaid = ?" & _
            ", Passenger3BusinessMiles = ?, Passenger3ExtraPaid = ?, Passenger4BusinessMiles " & _
            "= ?, Passenger4ExtraPaid = ?, Passenger5BusinessMiles = ?, Passenger5ExtraPaid =" & _
            " ?, TaxYear = ?, TotalEmployerPaid = ?, TotalMileage = ?, VehicleType = ?, TotalP" & _
            "assengerMiles = ?, TotalPassengerPaid = ?, taxDeducted = ?, S232Claim = ? WHERE (" & _
            "MileageId = ?) AND (ClientId = ? OR ? IS NULL AND ClientId IS NULL) AND (Mileage" & _
            "Allowance = ? OR ? IS NULL AND MileageAllowance IS NULL) AND (Passenger1Business" & _
            "Miles = ? OR ? IS NULL AND Passenger1BusinessMiles IS NULL) AND (Passenger1Extra" & _
            "Paid = ? OR ? IS NULL AND Passenger1ExtraPaid IS NULL) AND (Passenger2BusinessMi" & _
            "les = ? OR ? IS NULL AND Passenger2BusinessMiles IS NULL) AND (Passenger2ExtraPa" & _
            "id = ? OR ? IS NULL AND Passenger2ExtraPaid IS NULL) AND (Passenger3BusinessMile" & _
            "s = ? OR ? IS NULL AND Passenger3BusinessMiles IS NULL) AND (Passenger3ExtraPaid" & _
            " = ? OR ? IS NULL AND Passenger3ExtraPaid IS NULL) AND (Passenger4BusinessMiles " & _
            "= ? OR ? IS NULL AND Passenger4BusinessMiles IS NULL) AND (Passenger4ExtraPaid =" & _
            " ? OR ? IS NULL AND Passenger4ExtraPaid IS NULL) AND (Passenger5BusinessMiles = " & _
            "? OR ? IS NULL AND Passenger5BusinessMiles IS NULL) AND (Passenger5ExtraPaid = ?" & _
            " OR ? IS NULL AND Passenger5ExtraPaid IS NULL) AND (S232Claim = ?) AND (TaxYear " & _
            "= ? OR ? IS NULL AND TaxYear IS NULL) AND (TotalEmployerPaid = ? OR ? IS NULL AN" & _
            "D TotalEmployerPaid IS NULL) AND (TotalMileage = ? OR ? IS NULL AND TotalMileage " & _
            "IS NULL) AND (TotalPassengerMiles = ? OR ? IS NULL AND TotalPassengerMiles IS NU" & _
            "LL) AND (TotalPassengerPaid = ? OR ? IS NULL AND TotalPassengerPaid IS NULL) AND" & _
            " (VehicleType = ? OR ? IS NULL AND VehicleType IS NULL) AND (taxDeducted = ? OR " & _
            "? IS NULL AND taxDeducted IS NULL)"
        Me.OleDbUpdateCommand1.Connection = Me.OleDbConnection1
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("ClientId", System.Data.OleDb.OleDbType.[Integer], 0, "ClientId"))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("MileageAllowance", System.Data.OleDb.OleDbType.Currency, 0, "MileageAllowance"))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Passenger1BusinessMiles", System.Data.OleDb.OleDbType.[Integer], 0, "Passenger1BusinessMiles"))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Passenger1ExtraPaid", System.Data.OleDb.OleDbType.Currency, 0, "Passenger1ExtraPaid"))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Passenger2BusinessMiles", System.Data.OleDb.OleDbType.[Integer], 0, "Passenger2BusinessMiles"))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Passenger2ExtraPaid", System.Data.OleDb.OleDbType.Currency, 0, "Passenger2ExtraPaid"))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Passenger3BusinessMiles", System.Data.OleDb.OleDbType.[Integer], 0, "Passenger3BusinessMiles"))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Passenger3ExtraPaid", System.Data.OleDb.OleDbType.Currency, 0, "Passenger3ExtraPaid"))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Passenger4BusinessMiles", System.Data.OleDb.OleDbType.[Integer], 0, "Passenger4BusinessMiles"))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Passenger4ExtraPaid", System.Data.OleDb.OleDbType.Currency, 0, "Passenger4ExtraPaid"))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Passenger5BusinessMiles", System.Data.OleDb.OleDbType.[Integer], 0, "Passenger5BusinessMiles"))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Passenger5ExtraPaid", System.Data.OleDb.OleDbType.Currency, 0, "Passenger5ExtraPaid"))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("TaxYear", System.Data.OleDb.OleDbType.[Integer], 0, "TaxYear"))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("TotalEmployerPaid", System.Data.OleDb.OleDbType.Currency, 0, "TotalEmployerPaid"))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("TotalMileage", System.Data.OleDb.OleDbType.[Integer], 0, "TotalMileage"))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("VehicleType", System.Data.OleDb.OleDbType.[Integer], 0, "VehicleType"))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("TotalPassengerMiles", System.Data.OleDb.OleDbType.[Integer], 0, "TotalPassengerMiles"))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("TotalPassengerPaid", System.Data.OleDb.OleDbType.Currency, 0, "TotalPassengerPaid"))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("taxDeducted", System.Data.OleDb.OleDbType.Currency, 0, "taxDeducted"))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("S232Claim", System.Data.OleDb.OleDbType.[Boolean], 2, "S232Claim"))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_MileageId", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "MileageId", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_ClientId", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ClientId", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_ClientId1", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ClientId", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_MileageAllowance", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "MileageAllowance", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_MileageAllowance1", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "MileageAllowance", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Passenger1BusinessMiles", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Passenger1BusinessMiles", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Passenger1BusinessMiles1", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Passenger1BusinessMiles", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Passenger1ExtraPaid", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Passenger1ExtraPaid", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Passenger1ExtraPaid1", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Passenger1ExtraPaid", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Passenger2BusinessMiles", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Passenger2BusinessMiles", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Passenger2BusinessMiles1", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Passenger2BusinessMiles", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Passenger2ExtraPaid", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Passenger2ExtraPaid", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Passenger2ExtraPaid1", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Passenger2ExtraPaid", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Passenger3BusinessMiles", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Passenger3BusinessMiles", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Passenger3BusinessMiles1", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Passenger3BusinessMiles", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Passenger3ExtraPaid", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Passenger3ExtraPaid", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Passenger3ExtraPaid1", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Passenger3ExtraPaid", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Passenger4BusinessMiles", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Passenger4BusinessMiles", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Passenger4BusinessMiles1", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Passenger4BusinessMiles", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Passenger4ExtraPaid", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Passenger4ExtraPaid", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Passenger4ExtraPaid1", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Passenger4ExtraPaid", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Passenger5BusinessMiles", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Passenger5BusinessMiles", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Passenger5BusinessMiles1", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Passenger5BusinessMiles", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Passenger5ExtraPaid", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Passenger5ExtraPaid", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Passenger5ExtraPaid1", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Passenger5ExtraPaid", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_S232Claim", System.Data.OleDb.OleDbType.[Boolean], 2, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "S232Claim", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_TaxYear", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TaxYear", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_TaxYear1", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TaxYear", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_TotalEmployerPaid", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TotalEmployerPaid", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_TotalEmployerPaid1", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TotalEmployerPaid", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_TotalMileage", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TotalMileage", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_TotalMileage1", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TotalMileage", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_TotalPassengerMiles", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TotalPassengerMiles", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_TotalPassengerMiles1", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TotalPassengerMiles", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_TotalPassengerPaid", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TotalPassengerPaid", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_TotalPassengerPaid1", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TotalPassengerPaid", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_VehicleType", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "VehicleType", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_VehicleType1", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "VehicleType", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_taxDeducted", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "taxDeducted", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_taxDeducted1", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "taxDeducted", System.Data.DataRowVersion.Original, Nothing))
        '
        'OleDbDeleteCommand1
        '
        Me.OleDbDeleteCommand1.CommandText = "DELETE FROM Mileage WHERE (MileageId = ?) AND (ClientId = ? OR ? IS NULL AND Clie" & _
            "ntId IS NULL) AND (MileageAllowance = ? OR ? IS NULL AND MileageAllowance IS NUL" & _
            "L) AND (Passenger1BusinessMiles = ? OR ? IS NULL AND Passenger1BusinessMiles IS " & _
            "NULL) AND (Passenger1ExtraPaid = ? OR ? IS NULL AND Passenger1ExtraPaid IS NULL)" & _
            " AND (Passenger2BusinessMiles = ? OR ? IS NULL AND Passenger2BusinessMiles IS NU" & _
            "LL) AND (Passenger2ExtraPaid = ? OR ? IS NULL AND Passenger2ExtraPaid IS NULL) A" & _
            "ND (Passenger3BusinessMiles = ? OR ? IS NULL AND Passenger3BusinessMiles IS NULL" & _
            ") AND (Passenger3ExtraPaid = ? OR ? IS NULL AND Passenger3ExtraPaid IS NULL) AND" & _
            " (Passenger4BusinessMiles = ? OR ? IS NULL AND Passenger4BusinessMiles IS NULL) " & _
            "AND (Passenger4ExtraPaid = ? OR ? IS NULL AND Passenger4ExtraPaid IS NULL) AND (" & _
            "Passenger5BusinessMiles = ? OR ? IS NULL AND Passenger5BusinessMiles IS NULL) AN" & _
            "D (Passenger5ExtraPaid = ? OR ? IS NULL AND Passenger5ExtraPaid IS NULL) AND (S2" & _
            "32Claim = ?) AND (TaxYear = ? OR ? IS NULL AND TaxYear IS NULL) AND (TotalEmploy" & _
            "erPaid = ? OR ? IS NULL AND TotalEmployerPaid IS NULL) AND (TotalMileage = ? OR " & _
            "? IS NULL AND TotalMileage IS NULL) AND (TotalPassengerMiles = ? OR ? IS NULL AND" & _
            " TotalPassengerMiles IS NULL) AND (TotalPassengerPaid = ? OR ? IS NULL AND TotalP" & _
            "assengerPaid IS NULL) AND (VehicleType = ? OR ? IS NULL AND VehicleType IS NULL)" & _
            " AND (taxDeducted = ? OR ? IS NULL AND taxDeducted IS NULL)"
        Me.OleDbDeleteCommand1.Connection = Me.OleDbConnection1
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_MileageId", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "MileageId", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_ClientId", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ClientId", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_ClientId1", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ClientId", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_MileageAllowance", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "MileageAllowance", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_MileageAllowance1", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "MileageAllowance", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Passenger1BusinessMiles", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Passenger1BusinessMiles", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Passenger1BusinessMiles1", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Passenger1BusinessMiles", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Passenger1ExtraPaid", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Passenger1ExtraPaid", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Passenger1ExtraPaid1", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Passenger1ExtraPaid", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Passenger2BusinessMiles", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Passenger2BusinessMiles", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Passenger2BusinessMiles1", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Passenger2BusinessMiles", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Passenger2ExtraPaid", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Passenger2ExtraPaid", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Passenger2ExtraPaid1", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Passenger2ExtraPaid", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Passenger3BusinessMiles", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Passenger3BusinessMiles", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Passenger3BusinessMiles1", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Passenger3BusinessMiles", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Passenger3ExtraPaid", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Passenger3ExtraPaid", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Passenger3ExtraPaid1", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Passenger3ExtraPaid", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Passenger4BusinessMiles", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Passenger4BusinessMiles", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Passenger4BusinessMiles1", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Passenger4BusinessMiles", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Passenger4ExtraPaid", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Passenger4ExtraPaid", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Passenger4ExtraPaid1", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Passenger4ExtraPaid", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Passenger5BusinessMiles", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Passenger5BusinessMiles", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Passenger5BusinessMiles1", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Passenger5BusinessMiles", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Passenger5ExtraPaid", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Passenger5ExtraPaid", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Passenger5ExtraPaid1", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Passenger5ExtraPaid", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_S232Claim", System.Data.OleDb.OleDbType.[Boolean], 2, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "S232Claim", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_TaxYear", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TaxYear", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_TaxYear1", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TaxYear", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_TotalEmployerPaid", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TotalEmployerPaid", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_TotalEmployerPaid1", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TotalEmployerPaid", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_TotalMileage", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TotalMileage", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_TotalMileage1", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TotalMileage", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_TotalPassengerMiles", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TotalPassengerMiles", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_TotalPassengerMiles1", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TotalPassengerMiles", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_TotalPassengerPaid", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TotalPassengerPaid", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_TotalPassengerPaid1", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TotalPassengerPaid", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_VehicleType", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "VehicleType", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_VehicleType1", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "VehicleType", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_taxDeducted", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "taxDeducted", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_taxDeducted1", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "taxDeducted", System.Data.DataRowVersion.Original, Nothing))
        '
        'frmMileageAllowance
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(336, 464)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.txtTaxDeducted)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.txtAllowance)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.panelPassengers)
        Me.Controls.Add(Me.txtMiles)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtPaidEmployer)
        Me.Controls.Add(Me.cboType)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMileageAllowance"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Mileage allowance"
        Me.panelPassengers.ResumeLayout(False)
        CType(Me.DsAllowance1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsMileageRates2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
