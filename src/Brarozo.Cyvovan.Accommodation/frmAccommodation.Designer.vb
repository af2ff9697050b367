Partial Class frmAccommodation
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

    Friend WithEvents DsAccommodationRecords1 As Brarozo.Cyvovan.Accommodation.dsAccommodationRecords
    Friend WithEvents DataGridTextBoxColumn4 As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents txtReference As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtAddress As System.Windows.Forms.TextBox
    Friend WithEvents DataGridTableStyle2 As System.Windows.Forms.DataGridTableStyle
    Friend WithEvents DataGridTextBoxColumn1 As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents DataGridTextBoxColumn2 As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents txtDescription As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtFromDate As Brarozo.Cyvovan.Controls.Extended.DateTimePicker
    Friend WithEvents txtToDate As Brarozo.Cyvovan.Controls.Extended.DateTimePicker
    Friend WithEvents txtRentByEmployee As Brarozo.Cyvovan.Controls.Extended.MoneyBox
    Friend WithEvents txtEmployeePayments As Brarozo.Cyvovan.Controls.Extended.MoneyBox
    Friend WithEvents txtAccommodationCost As Brarozo.Cyvovan.Controls.Extended.MoneyBox
    Friend WithEvents grdAccommodation As System.Windows.Forms.DataGrid
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents txtAnnualValue As Brarozo.Cyvovan.Controls.Extended.MoneyBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents txtCashEquivilent As Brarozo.Cyvovan.Controls.Extended.MoneyBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents txtAmountMadeGood As Brarozo.Cyvovan.Controls.Extended.MoneyBox
    Friend WithEvents txtRentPaidByEmployer As Brarozo.Cyvovan.Controls.Extended.MoneyBox

    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnNew As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents OleDbDataAdapter1 As System.Data.OleDb.OleDbDataAdapter
    Friend WithEvents OleDbConnection1 As System.Data.OleDb.OleDbConnection
    Friend WithEvents daInterestRates As System.Data.OleDb.OleDbDataAdapter
    Friend WithEvents OleDbSelectInterestRates As System.Data.OleDb.OleDbCommand
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents OleDbSelectCommand1 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbInsertCommand1 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbUpdateCommand1 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbDeleteCommand1 As System.Data.OleDb.OleDbCommand
    Friend WithEvents txtRateableValue As Brarozo.Cyvovan.Controls.Extended.MoneyBox
    Friend WithEvents txtEmployee As System.Windows.Forms.TextBox
    Friend WithEvents txtProRataValue As Brarozo.Cyvovan.Controls.Extended.MoneyBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Label24 As System.Windows.Forms.Label
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmAccommodation))
        Me.txtAddress = New System.Windows.Forms.TextBox()
        Me.DsAccommodationRecords1 = New Brarozo.Cyvovan.Accommodation.dsAccommodationRecords()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtEmployee = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtToDate = New Brarozo.Cyvovan.Controls.Extended.DateTimePicker()
        Me.txtFromDate = New Brarozo.Cyvovan.Controls.Extended.DateTimePicker()
        Me.txtDescription = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtReference = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtProRataValue = New Brarozo.Cyvovan.Controls.Extended.MoneyBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txtAmountMadeGood = New Brarozo.Cyvovan.Controls.Extended.MoneyBox()
        Me.txtRentPaidByEmployer = New Brarozo.Cyvovan.Controls.Extended.MoneyBox()
        Me.txtAnnualValue = New Brarozo.Cyvovan.Controls.Extended.MoneyBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.txtRentByEmployee = New Brarozo.Cyvovan.Controls.Extended.MoneyBox()
        Me.txtEmployeePayments = New Brarozo.Cyvovan.Controls.Extended.MoneyBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txtAccommodationCost = New Brarozo.Cyvovan.Controls.Extended.MoneyBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.txtCashEquivilent = New Brarozo.Cyvovan.Controls.Extended.MoneyBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtRateableValue = New Brarozo.Cyvovan.Controls.Extended.MoneyBox()
        Me.grdAccommodation = New System.Windows.Forms.DataGrid()
        Me.DataGridTableStyle2 = New System.Windows.Forms.DataGridTableStyle()
        Me.DataGridTextBoxColumn1 = New System.Windows.Forms.DataGridTextBoxColumn()
        Me.DataGridTextBoxColumn4 = New System.Windows.Forms.DataGridTextBoxColumn()
        Me.DataGridTextBoxColumn2 = New System.Windows.Forms.DataGridTextBoxColumn()
        Me.btnAdd = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.btnNew = New System.Windows.Forms.Button()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.OleDbDataAdapter1 = New System.Data.OleDb.OleDbDataAdapter()
        Me.OleDbDeleteCommand1 = New System.Data.OleDb.OleDbCommand()
        Me.OleDbConnection1 = New System.Data.OleDb.OleDbConnection()
        Me.OleDbInsertCommand1 = New System.Data.OleDb.OleDbCommand()
        Me.OleDbSelectCommand1 = New System.Data.OleDb.OleDbCommand()
        Me.OleDbUpdateCommand1 = New System.Data.OleDb.OleDbCommand()
        Me.daInterestRates = New System.Data.OleDb.OleDbDataAdapter()
        Me.OleDbSelectInterestRates = New System.Data.OleDb.OleDbCommand()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.DsAccommodationRecords1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.grdAccommodation, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtAddress
        '
        Me.txtAddress.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsAccommodationRecords1, "AccommodationRecords.PropertyAddress"))
        Me.txtAddress.Location = New System.Drawing.Point(10, 64)
        Me.txtAddress.MaxLength = 150
        Me.txtAddress.Multiline = True
        Me.txtAddress.Name = "txtAddress"
        Me.txtAddress.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtAddress.Size = New System.Drawing.Size(424, 48)
        Me.txtAddress.TabIndex = 0
        Me.txtAddress.Text = ""
        '
        'DsAccommodationRecords1
        '
        Me.DsAccommodationRecords1.DataSetName = "dsAccommodationRecords"
        Me.DsAccommodationRecords1.Locale = New System.Globalization.CultureInfo("en-GB")
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(9, 48)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(100, 16)
        Me.Label10.TabIndex = 33
        Me.Label10.Text = "Address"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Location = New System.Drawing.Point(8, 8)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(456, 432)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.Label12)
        Me.TabPage4.Controls.Add(Me.txtEmployee)
        Me.TabPage4.Controls.Add(Me.Label16)
        Me.TabPage4.Controls.Add(Me.Label15)
        Me.TabPage4.Controls.Add(Me.Label9)
        Me.TabPage4.Controls.Add(Me.txtToDate)
        Me.TabPage4.Controls.Add(Me.txtFromDate)
        Me.TabPage4.Controls.Add(Me.txtDescription)
        Me.TabPage4.Controls.Add(Me.Label14)
        Me.TabPage4.Controls.Add(Me.txtReference)
        Me.TabPage4.Controls.Add(Me.Label13)
        Me.TabPage4.Controls.Add(Me.txtAddress)
        Me.TabPage4.Controls.Add(Me.Label10)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(448, 406)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "General"
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(10, 18)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(56, 16)
        Me.Label12.TabIndex = 31
        Me.Label12.Text = "Employee"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtEmployee
        '
        Me.txtEmployee.Location = New System.Drawing.Point(72, 16)
        Me.txtEmployee.Name = "txtEmployee"
        Me.txtEmployee.ReadOnly = True
        Me.txtEmployee.Size = New System.Drawing.Size(160, 20)
        Me.txtEmployee.TabIndex = 29
        Me.txtEmployee.TabStop = False
        Me.txtEmployee.Text = ""
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(10, 239)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(32, 24)
        Me.Label16.TabIndex = 28
        Me.Label16.Text = "From"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(192, 239)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(20, 24)
        Me.Label15.TabIndex = 27
        Me.Label15.Text = "To"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(10, 216)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(224, 23)
        Me.Label9.TabIndex = 26
        Me.Label9.Text = "Dates the accommodation was provided for"
        '
        'txtToDate
        '
        Me.txtToDate.CustomFormat = "yyyy-MM-dd"
        Me.txtToDate.DroppedDown = False
        Me.txtToDate.FormatEx = Brarozo.Cyvovan.Controls.Extended.DateTimePicker.dtpCustomExtensions.CustomVariance
        Me.txtToDate.LinkedTo = Nothing
        Me.txtToDate.Location = New System.Drawing.Point(224, 240)
        Me.txtToDate.Name = "txtToDate"
        Me.txtToDate.ReadOnly = False
        Me.txtToDate.RunDate = New Date(2004, 3, 16, 17, 32, 4, 468)
        Me.txtToDate.SelectionLength = 0
        Me.txtToDate.SelectionStart = 0
        Me.txtToDate.ShowButtons = True
        Me.txtToDate.Size = New System.Drawing.Size(136, 20)
        Me.txtToDate.TabIndex = 3
        Me.txtToDate.Value = New Date(1753, 1, 1, 15, 8, 40, 119)
        '
        'txtFromDate
        '
        Me.txtFromDate.CustomFormat = "yyyy-MM-dd"
        Me.txtFromDate.DroppedDown = False
        Me.txtFromDate.FormatEx = Brarozo.Cyvovan.Controls.Extended.DateTimePicker.dtpCustomExtensions.CustomVariance
        Me.txtFromDate.LinkedTo = Nothing
        Me.txtFromDate.Location = New System.Drawing.Point(46, 240)
        Me.txtFromDate.Name = "txtFromDate"
        Me.txtFromDate.ReadOnly = False
        Me.txtFromDate.RunDate = New Date(2004, 3, 16, 17, 32, 4, 515)
        Me.txtFromDate.SelectionLength = 0
        Me.txtFromDate.SelectionStart = 0
        Me.txtFromDate.ShowButtons = True
        Me.txtFromDate.Size = New System.Drawing.Size(136, 20)
        Me.txtFromDate.TabIndex = 2
        Me.txtFromDate.Value = New Date(1753, 1, 1, 15, 8, 40, 119)
        '
        'txtDescription
        '
        Me.txtDescription.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsAccommodationRecords1, "AccommodationRecords.Description"))
        Me.txtDescription.Location = New System.Drawing.Point(10, 144)
        Me.txtDescription.Multiline = True
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtDescription.Size = New System.Drawing.Size(424, 48)
        Me.txtDescription.TabIndex = 1
        Me.txtDescription.Text = ""
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(10, 128)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(100, 16)
        Me.Label14.TabIndex = 22
        Me.Label14.Text = "Notes"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtReference
        '
        Me.txtReference.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsAccommodationRecords1, "AccommodationRecords.Reference"))
        Me.txtReference.Location = New System.Drawing.Point(336, 16)
        Me.txtReference.Name = "txtReference"
        Me.txtReference.ReadOnly = True
        Me.txtReference.Size = New System.Drawing.Size(96, 20)
        Me.txtReference.TabIndex = 19
        Me.txtReference.TabStop = False
        Me.txtReference.Text = ""
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(272, 18)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(56, 16)
        Me.Label13.TabIndex = 20
        Me.Label13.Text = "Reference"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.GroupBox2)
        Me.TabPage5.Controls.Add(Me.GroupBox1)
        Me.TabPage5.Controls.Add(Me.Label24)
        Me.TabPage5.Controls.Add(Me.txtCashEquivilent)
        Me.TabPage5.Controls.Add(Me.Label1)
        Me.TabPage5.Controls.Add(Me.txtRateableValue)
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(448, 406)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "Amounts"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.txtProRataValue)
        Me.GroupBox2.Controls.Add(Me.Label22)
        Me.GroupBox2.Controls.Add(Me.Label21)
        Me.GroupBox2.Controls.Add(Me.Label20)
        Me.GroupBox2.Controls.Add(Me.txtAmountMadeGood)
        Me.GroupBox2.Controls.Add(Me.txtRentPaidByEmployer)
        Me.GroupBox2.Controls.Add(Me.txtAnnualValue)
        Me.GroupBox2.Location = New System.Drawing.Point(8, 56)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(432, 152)
        Me.GroupBox2.TabIndex = 7
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Basic Charge"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(8, 93)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(296, 16)
        Me.Label2.TabIndex = 34
        Me.Label2.Text = "Prorata annual value of the accommodation"
        '
        'txtProRataValue
        '
        Me.txtProRataValue.DecimalPlaces = 2
        Me.txtProRataValue.Enabled = False
        Me.txtProRataValue.Location = New System.Drawing.Point(320, 88)
        Me.txtProRataValue.maxValue = 0
        Me.txtProRataValue.Name = "txtProRataValue"
        Me.txtProRataValue.Size = New System.Drawing.Size(96, 20)
        Me.txtProRataValue.TabIndex = 33
        Me.txtProRataValue.Text = "0.00"
        Me.txtProRataValue.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtProRataValue.TruncatePlaces = 0
        '
        'Label22
        '
        Me.Label22.Location = New System.Drawing.Point(8, 24)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(296, 24)
        Me.Label22.TabIndex = 32
        Me.Label22.Text = "Rent paid by employer"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(8, 56)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(296, 24)
        Me.Label21.TabIndex = 31
        Me.Label21.Text = "Annual value of the accommodation"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(8, 120)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(296, 24)
        Me.Label20.TabIndex = 30
        Me.Label20.Text = "Amount made good by employee"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtAmountMadeGood
        '
        Me.txtAmountMadeGood.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsAccommodationRecords1, "AccommodationRecords.MadeGood"))
        Me.txtAmountMadeGood.DecimalPlaces = 2
        Me.txtAmountMadeGood.Location = New System.Drawing.Point(320, 120)
        Me.txtAmountMadeGood.maxValue = 0
        Me.txtAmountMadeGood.Name = "txtAmountMadeGood"
        Me.txtAmountMadeGood.Size = New System.Drawing.Size(96, 20)
        Me.txtAmountMadeGood.TabIndex = 7
        Me.txtAmountMadeGood.Text = "0.00"
        Me.txtAmountMadeGood.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtAmountMadeGood.TruncatePlaces = 0
        '
        'txtRentPaidByEmployer
        '
        Me.txtRentPaidByEmployer.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsAccommodationRecords1, "AccommodationRecords.EmployerRentPaid"))
        Me.txtRentPaidByEmployer.DecimalPlaces = 2
        Me.txtRentPaidByEmployer.Location = New System.Drawing.Point(320, 24)
        Me.txtRentPaidByEmployer.MaxLength = 0
        Me.txtRentPaidByEmployer.maxValue = 9999999.99
        Me.txtRentPaidByEmployer.Name = "txtRentPaidByEmployer"
        Me.txtRentPaidByEmployer.Size = New System.Drawing.Size(96, 20)
        Me.txtRentPaidByEmployer.TabIndex = 5
        Me.txtRentPaidByEmployer.Text = "0.00"
        Me.txtRentPaidByEmployer.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtRentPaidByEmployer.TruncatePlaces = 0
        Me.txtRentPaidByEmployer.WordWrap = False
        '
        'txtAnnualValue
        '
        Me.txtAnnualValue.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsAccommodationRecords1, "AccommodationRecords.AnnualValue"))
        Me.txtAnnualValue.DecimalPlaces = 2
        Me.txtAnnualValue.Location = New System.Drawing.Point(320, 56)
        Me.txtAnnualValue.maxValue = 0
        Me.txtAnnualValue.Name = "txtAnnualValue"
        Me.txtAnnualValue.Size = New System.Drawing.Size(96, 20)
        Me.txtAnnualValue.TabIndex = 6
        Me.txtAnnualValue.Text = "0.00"
        Me.txtAnnualValue.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtAnnualValue.TruncatePlaces = 0
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label23)
        Me.GroupBox1.Controls.Add(Me.txtRentByEmployee)
        Me.GroupBox1.Controls.Add(Me.txtEmployeePayments)
        Me.GroupBox1.Controls.Add(Me.Label17)
        Me.GroupBox1.Controls.Add(Me.Label18)
        Me.GroupBox1.Controls.Add(Me.Label19)
        Me.GroupBox1.Controls.Add(Me.txtAccommodationCost)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 224)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(432, 144)
        Me.GroupBox1.TabIndex = 11
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Additional Charge"
        '
        'Label23
        '
        Me.Label23.Location = New System.Drawing.Point(8, 16)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(384, 24)
        Me.Label23.TabIndex = 24
        Me.Label23.Text = "Fill out this section if the cost of the accommodation is more than £75,000"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtRentByEmployee
        '
        Me.txtRentByEmployee.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsAccommodationRecords1, "AccommodationRecords.RentpaidByEmployee"))
        Me.txtRentByEmployee.DecimalPlaces = 2
        Me.txtRentByEmployee.Location = New System.Drawing.Point(320, 112)
        Me.txtRentByEmployee.maxValue = 0
        Me.txtRentByEmployee.Name = "txtRentByEmployee"
        Me.txtRentByEmployee.Size = New System.Drawing.Size(96, 20)
        Me.txtRentByEmployee.TabIndex = 10
        Me.txtRentByEmployee.Text = "0.00"
        Me.txtRentByEmployee.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtRentByEmployee.TruncatePlaces = 0
        '
        'txtEmployeePayments
        '
        Me.txtEmployeePayments.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsAccommodationRecords1, "AccommodationRecords.PaymentsMadeToCost"))
        Me.txtEmployeePayments.DecimalPlaces = 2
        Me.txtEmployeePayments.Location = New System.Drawing.Point(320, 80)
        Me.txtEmployeePayments.maxValue = 0
        Me.txtEmployeePayments.Name = "txtEmployeePayments"
        Me.txtEmployeePayments.Size = New System.Drawing.Size(96, 20)
        Me.txtEmployeePayments.TabIndex = 9
        Me.txtEmployeePayments.Text = "0.00"
        Me.txtEmployeePayments.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtEmployeePayments.TruncatePlaces = 0
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(8, 112)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(296, 24)
        Me.Label17.TabIndex = 21
        Me.Label17.Text = "Rent paid by the employee"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(8, 80)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(296, 24)
        Me.Label18.TabIndex = 22
        Me.Label18.Text = "Payments made by the employee towards the cost"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(8, 48)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(296, 24)
        Me.Label19.TabIndex = 23
        Me.Label19.Text = "Cost of the accommodation"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtAccommodationCost
        '
        Me.txtAccommodationCost.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsAccommodationRecords1, "AccommodationRecords.AccommodationCost"))
        Me.txtAccommodationCost.DecimalPlaces = 2
        Me.txtAccommodationCost.Location = New System.Drawing.Point(320, 48)
        Me.txtAccommodationCost.maxValue = 0
        Me.txtAccommodationCost.Name = "txtAccommodationCost"
        Me.txtAccommodationCost.Size = New System.Drawing.Size(96, 20)
        Me.txtAccommodationCost.TabIndex = 8
        Me.txtAccommodationCost.Text = "0.00"
        Me.txtAccommodationCost.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtAccommodationCost.TruncatePlaces = 0
        '
        'Label24
        '
        Me.Label24.Location = New System.Drawing.Point(16, 376)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(296, 24)
        Me.Label24.TabIndex = 25
        Me.Label24.Tag = ""
        Me.Label24.Text = "Cash equivalent"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtCashEquivilent
        '
        Me.txtCashEquivilent.DecimalPlaces = 2
        Me.txtCashEquivilent.Location = New System.Drawing.Point(328, 378)
        Me.txtCashEquivilent.maxValue = 0
        Me.txtCashEquivilent.Name = "txtCashEquivilent"
        Me.txtCashEquivilent.ReadOnly = True
        Me.txtCashEquivilent.Size = New System.Drawing.Size(96, 20)
        Me.txtCashEquivilent.TabIndex = 25
        Me.txtCashEquivilent.TabStop = False
        Me.txtCashEquivilent.Text = "0.00"
        Me.txtCashEquivilent.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtCashEquivilent.TruncatePlaces = 0
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(16, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(296, 24)
        Me.Label1.TabIndex = 34
        Me.Label1.Text = "Rateable value of property"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label1.Visible = False
        '
        'txtRateableValue
        '
        Me.txtRateableValue.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsAccommodationRecords1, "AccommodationRecords.RateableValue"))
        Me.txtRateableValue.DecimalPlaces = 2
        Me.txtRateableValue.Location = New System.Drawing.Point(328, 16)
        Me.txtRateableValue.maxValue = 0
        Me.txtRateableValue.Name = "txtRateableValue"
        Me.txtRateableValue.Size = New System.Drawing.Size(96, 20)
        Me.txtRateableValue.TabIndex = 4
        Me.txtRateableValue.Text = "0.00"
        Me.txtRateableValue.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtRateableValue.TruncatePlaces = 0
        Me.txtRateableValue.Visible = False
        '
        'grdAccommodation
        '
        Me.grdAccommodation.CaptionVisible = False
        Me.grdAccommodation.DataMember = ""
        Me.grdAccommodation.DataSource = Me.DsAccommodationRecords1.AccommodationRecords
        Me.grdAccommodation.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.grdAccommodation.Location = New System.Drawing.Point(8, 448)
        Me.grdAccommodation.Name = "grdAccommodation"
        Me.grdAccommodation.ReadOnly = True
        Me.grdAccommodation.Size = New System.Drawing.Size(48, 32)
        Me.grdAccommodation.TabIndex = 0
        Me.grdAccommodation.TableStyles.AddRange(New System.Windows.Forms.DataGridTableStyle() {Me.DataGridTableStyle2})
        Me.grdAccommodation.TabStop = False
        Me.grdAccommodation.Visible = False
        '
        'DataGridTableStyle2
        '
        Me.DataGridTableStyle2.DataGrid = Me.grdAccommodation
        Me.DataGridTableStyle2.GridColumnStyles.AddRange(New System.Windows.Forms.DataGridColumnStyle() {Me.DataGridTextBoxColumn1, Me.DataGridTextBoxColumn4, Me.DataGridTextBoxColumn2})
        Me.DataGridTableStyle2.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridTableStyle2.MappingName = "AccommodationRecords"
        Me.DataGridTableStyle2.RowHeadersVisible = False
        '
        'DataGridTextBoxColumn1
        '
        Me.DataGridTextBoxColumn1.Format = ""
        Me.DataGridTextBoxColumn1.FormatInfo = Nothing
        Me.DataGridTextBoxColumn1.HeaderText = "Reference"
        Me.DataGridTextBoxColumn1.MappingName = "Reference"
        Me.DataGridTextBoxColumn1.Width = 70
        '
        'DataGridTextBoxColumn4
        '
        Me.DataGridTextBoxColumn4.Format = ""
        Me.DataGridTextBoxColumn4.FormatInfo = Nothing
        Me.DataGridTextBoxColumn4.HeaderText = "Address"
        Me.DataGridTextBoxColumn4.MappingName = "PropertyAddress"
        Me.DataGridTextBoxColumn4.Width = 200
        '
        'DataGridTextBoxColumn2
        '
        Me.DataGridTextBoxColumn2.Format = ""
        Me.DataGridTextBoxColumn2.FormatInfo = Nothing
        Me.DataGridTextBoxColumn2.HeaderText = "Description"
        Me.DataGridTextBoxColumn2.MappingName = "Description"
        Me.DataGridTextBoxColumn2.Width = 180
        '
        'btnAdd
        '
        Me.btnAdd.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnAdd.Location = New System.Drawing.Point(80, 464)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.TabIndex = 20
        Me.btnAdd.TabStop = False
        Me.btnAdd.Text = "Add"
        Me.btnAdd.Visible = False
        '
        'btnSave
        '
        Me.btnSave.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSave.Location = New System.Drawing.Point(296, 456)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.TabIndex = 5
        Me.btnSave.Text = "&OK"
        Me.ToolTip1.SetToolTip(Me.btnSave, "Save changes (this cant be undone)")
        '
        'btnDelete
        '
        Me.btnDelete.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnDelete.Location = New System.Drawing.Point(56, 448)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.TabIndex = 22
        Me.btnDelete.TabStop = False
        Me.btnDelete.Text = "&Delete"
        Me.btnDelete.Visible = False
        '
        'btnNew
        '
        Me.btnNew.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnNew.Location = New System.Drawing.Point(64, 456)
        Me.btnNew.Name = "btnNew"
        Me.btnNew.TabIndex = 19
        Me.btnNew.TabStop = False
        Me.btnNew.Text = "New"
        Me.btnNew.Visible = False
        '
        'btnExit
        '
        Me.btnExit.CausesValidation = False
        Me.btnExit.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnExit.Location = New System.Drawing.Point(384, 456)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.TabIndex = 6
        Me.btnExit.Text = "&Cancel"
        Me.ToolTip1.SetToolTip(Me.btnExit, "Close and discard any changes")
        '
        'OleDbDataAdapter1
        '
        Me.OleDbDataAdapter1.DeleteCommand = Me.OleDbDeleteCommand1
        Me.OleDbDataAdapter1.InsertCommand = Me.OleDbInsertCommand1
        Me.OleDbDataAdapter1.SelectCommand = Me.OleDbSelectCommand1
        Me.OleDbDataAdapter1.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "AccommodationRecords", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("AccommodationCost", "AccommodationCost"), New System.Data.Common.DataColumnMapping("AnnualValue", "AnnualValue"), New System.Data.Common.DataColumnMapping("CashEquivalent", "CashEquivalent"), New System.Data.Common.DataColumnMapping("ClientID", "ClientID"), New System.Data.Common.DataColumnMapping("Description", "Description"), New System.Data.Common.DataColumnMapping("EmployerRentPaid", "EmployerRentPaid"), New System.Data.Common.DataColumnMapping("FromDate", "FromDate"), New System.Data.Common.DataColumnMapping("MadeGood", "MadeGood"), New System.Data.Common.DataColumnMapping("PaymentsMadeToCost", "PaymentsMadeToCost"), New System.Data.Common.DataColumnMapping("PropertyAddress", "PropertyAddress"), New System.Data.Common.DataColumnMapping("Reference", "Reference"), New System.Data.Common.DataColumnMapping("RentpaidByEmployee", "RentpaidByEmployee"), New System.Data.Common.DataColumnMapping("ToDate", "ToDate"), New System.Data.Common.DataColumnMapping("FurnitureBen", "FurnitureBen"), New System.Data.Common.DataColumnMapping("FurnitureVal", "FurnitureVal"), New System.Data.Common.DataColumnMapping("Heating", "Heating"), New System.Data.Common.DataColumnMapping("Lighting", "Lighting"), New System.Data.Common.DataColumnMapping("Other", "Other"), New System.Data.Common.DataColumnMapping("OtherDescription", "OtherDescription"), New System.Data.Common.DataColumnMapping("Repairs", "Repairs"), New System.Data.Common.DataColumnMapping("Expenses", "Expenses"), New System.Data.Common.DataColumnMapping("FullTaxYear", "FullTaxYear"), New System.Data.Common.DataColumnMapping("TaxYear", "TaxYear"), New System.Data.Common.DataColumnMapping("RateableValue", "RateableValue")})})
        Me.OleDbDataAdapter1.UpdateCommand = Me.OleDbUpdateCommand1
        '
        'OleDbDeleteCommand1
        '
        Me.OleDbDeleteCommand1.CommandText = "DELETE FROM AccommodationRecords WHERE (Reference = ?) AND (AccommodationCost = " & _
        "? OR ? IS NULL AND AccommodationCost IS NULL) AND (AnnualValue = ? OR ? IS NULL A" & _
        "ND AnnualValue IS NULL) AND (CashEquivalent = ? OR ? IS NULL AND CashEquivalent " & _
        "IS NULL) AND (ClientID = ? OR ? IS NULL AND ClientID IS NULL) AND (Description = " & _
        "? OR ? IS NULL AND Description IS NULL) AND (EmployerRentPaid = ? OR ? IS NULL AN" & _
        "D EmployerRentPaid IS NULL) AND (Expenses = ? OR ? IS NULL AND Expenses IS NULL)" & _
        " AND (FromDate = ? OR ? IS NULL AND FromDate IS NULL) AND (FullTaxYear = ? OR ? I" & _
        "S NULL AND FullTaxYear IS NULL) AND (FurnitureBen = ? OR ? IS NULL AND FurnitureB" & _
        "en IS NULL) AND (FurnitureVal = ? OR ? IS NULL AND FurnitureVal IS NULL) AND (Hea" & _
        "ting = ? OR ? IS NULL AND Heating IS NULL) AND (Lighting = ? OR ? IS NULL AND Lig" & _
        "hting IS NULL) AND (MadeGood = ? OR ? IS NULL AND MadeGood IS NULL) AND (Other = " & _
        "? OR ? IS NULL AND Other IS NULL) AND (OtherDescription = ? OR ? IS NULL AND Othe" & _
        "rDescription IS NULL) AND (PaymentsMadeToCost = ? OR ? IS NULL AND PaymentsMadeTo" & _
        "Cost IS NULL) AND (PropertyAddress = ? OR ? IS NULL AND PropertyAddress IS NULL) " & _
        "AND (RateableValue = ? OR ? IS NULL AND RateableValue IS NULL) AND (RentpaidByEmp" & _
        "loyee = ? OR ? IS NULL AND RentpaidByEmployee IS NULL) AND (Repairs = ? OR ? IS N" & _
        "ULL AND Repairs IS NULL) AND (ToDate = ? OR ? IS NULL AND ToDate IS NULL)"
        Me.OleDbDeleteCommand1.Connection = Me.OleDbConnection1
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Reference", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "Reference", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_AccommodationCost", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "AccommodationCost", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_AccommodationCost1", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "AccommodationCost", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_AnnualValue", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "AnnualValue", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_AnnualValue1", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "AnnualValue", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_CashEquivalent", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "CashEquivalent", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_CashEquivalent1", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "CashEquivalent", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_ClientID", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ClientID", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_ClientID1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ClientID", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Description", System.Data.OleDb.OleDbType.VarWChar, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Description", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Description1", System.Data.OleDb.OleDbType.VarWChar, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Description", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmployerRentPaid", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "EmployerRentPaid", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmployerRentPaid1", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "EmployerRentPaid", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Expenses", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "Expenses", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Expenses1", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "Expenses", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_FromDate", System.Data.OleDb.OleDbType.DBDate, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "FromDate", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_FromDate1", System.Data.OleDb.OleDbType.DBDate, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "FromDate", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_FullTaxYear", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "FullTaxYear", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_FullTaxYear1", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "FullTaxYear", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_FurnitureBen", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "FurnitureBen", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_FurnitureBen1", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "FurnitureBen", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_FurnitureVal", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "FurnitureVal", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_FurnitureVal1", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "FurnitureVal", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Heating", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "Heating", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Heating1", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "Heating", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Lighting", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "Lighting", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Lighting1", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "Lighting", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_MadeGood", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "MadeGood", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_MadeGood1", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "MadeGood", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Other", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "Other", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Other1", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "Other", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_OtherDescription", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "OtherDescription", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_OtherDescription1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "OtherDescription", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_PaymentsMadeToCost", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "PaymentsMadeToCost", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_PaymentsMadeToCost1", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "PaymentsMadeToCost", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_PropertyAddress", System.Data.OleDb.OleDbType.VarWChar, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PropertyAddress", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_PropertyAddress1", System.Data.OleDb.OleDbType.VarWChar, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PropertyAddress", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_RateableValue", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "RateableValue", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_RateableValue1", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "RateableValue", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_RentpaidByEmployee", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "RentpaidByEmployee", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_RentpaidByEmployee1", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "RentpaidByEmployee", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Repairs", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "Repairs", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Repairs1", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "Repairs", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_ToDate", System.Data.OleDb.OleDbType.DBDate, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ToDate", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_ToDate1", System.Data.OleDb.OleDbType.DBDate, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ToDate", System.Data.DataRowVersion.Original, Nothing))
        '
        'OleDbInsertCommand1
        '
        Me.OleDbInsertCommand1.CommandText = "INSERT INTO AccommodationRecords(AccommodationCost, AnnualValue, CashEquivalent, " & _
        "ClientID, Description, EmployerRentPaid, FromDate, MadeGood, PaymentsMadeToCost, " & _
        "PropertyAddress, RentpaidByEmployee, ToDate, FurnitureBen, FurnitureVal, Heating," & _
        " Lighting, Other, OtherDescription, Repairs, Expenses, FullTaxYear, TaxYear, Ratea" & _
        "bleValue) VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?" & _
        ", ?)"
        Me.OleDbInsertCommand1.Connection = Me.OleDbConnection1
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("AccommodationCost", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "AccommodationCost", System.Data.DataRowVersion.Current, Nothing))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("AnnualValue", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "AnnualValue", System.Data.DataRowVersion.Current, Nothing))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("CashEquivalent", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "CashEquivalent", System.Data.DataRowVersion.Current, Nothing))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("ClientID", System.Data.OleDb.OleDbType.VarWChar, 50, "ClientID"))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Description", System.Data.OleDb.OleDbType.VarWChar, 0, "Description"))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("EmployerRentPaid", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "EmployerRentPaid", System.Data.DataRowVersion.Current, Nothing))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("FromDate", System.Data.OleDb.OleDbType.DBDate, 0, "FromDate"))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("MadeGood", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "MadeGood", System.Data.DataRowVersion.Current, Nothing))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("PaymentsMadeToCost", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "PaymentsMadeToCost", System.Data.DataRowVersion.Current, Nothing))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("PropertyAddress", System.Data.OleDb.OleDbType.VarWChar, 0, "PropertyAddress"))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("RentpaidByEmployee", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "RentpaidByEmployee", System.Data.DataRowVersion.Current, Nothing))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("ToDate", System.Data.OleDb.OleDbType.DBDate, 0, "ToDate"))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("FurnitureBen", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "FurnitureBen", System.Data.DataRowVersion.Current, Nothing))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("FurnitureVal", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "FurnitureVal", System.Data.DataRowVersion.Current, Nothing))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Heating", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "Heating", System.Data.DataRowVersion.Current, Nothing))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Lighting", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "Lighting", System.Data.DataRowVersion.Current, Nothing))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Other", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "Other", System.Data.DataRowVersion.Current, Nothing))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("OtherDescription", System.Data.OleDb.OleDbType.VarWChar, 50, "OtherDescription"))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Repairs", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "Repairs", System.Data.DataRowVersion.Current, Nothing))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Expenses", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "Expenses", System.Data.DataRowVersion.Current, Nothing))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("FullTaxYear", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "FullTaxYear", System.Data.DataRowVersion.Current, Nothing))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("TaxYear", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "TaxYear", System.Data.DataRowVersion.Current, Nothing))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("RateableValue", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "RateableValue", System.Data.DataRowVersion.Current, Nothing))
        '
        'OleDbSelectCommand1
        '
        Me.OleDbSelectCommand1.CommandText = "SELECT AccommodationCost, AnnualValue, CashEquivalent, ClientID, Description, Emp" & _
        "loyerRentPaid, FromDate, MadeGood, PaymentsMadeToCost, PropertyAddress, Referenc" & _
        "e, RentpaidByEmployee, ToDate, FurnitureBen, FurnitureVal, Heating, Lighting, Oth" & _
        "er, OtherDescription, Repairs, Expenses, FullTaxYear, TaxYear, RateableValue FROM" & _
        " AccommodationRecords WHERE (Reference = ?)"
        Me.OleDbSelectCommand1.Connection = Me.OleDbConnection1
        Me.OleDbSelectCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Reference", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "Reference", System.Data.DataRowVersion.Current, Nothing))
        '
        'OleDbUpdateCommand1
        '
        Me.OleDbUpdateCommand1.CommandText = "UPDATE AccommodationRecords SET AccommodationCost = ?, AnnualValue = ?, CashEquiv" & _
        "alent = ?, ClientID = ?, Description = ?, EmployerRentPaid = ?, FromDate = ?, Mad" & _
        "eGood = ?, PaymentsMadeToCost = ?, PropertyAddress = ?, RentpaidByEmployee = ?, T" & _
        "oDate = ?, FurnitureBen = ?, FurnitureVal = ?, Heating = ?, Lighting = ?, Other =" & _
        " ?, OtherDescription = ?, Repairs = ?, Expenses = ?, FullTaxYear = ?, TaxYear = ?," & _
        " RateableValue = ? WHERE (Reference = ?) AND (AccommodationCost = ? OR ? IS NULL " & _
        "AND AccommodationCost IS NULL) AND (AnnualValue = ? OR ? IS NULL AND AnnualValue " & _
        "IS NULL) AND (CashEquivalent = ? OR ? IS NULL AND CashEquivalent IS NULL) AND (Cl" & _
        "ientID = ? OR ? IS NULL AND ClientID IS NULL) AND (Description = ? OR ? IS NULL A" & _
        "ND Description IS NULL) AND (EmployerRentPaid = ? OR ? IS NULL AND EmployerRentPa" & _
        "id IS NULL) AND (Expenses = ? OR ? IS NULL AND Expenses IS NULL) AND (FromDate = " & _
        "? OR ? IS NULL AND FromDate IS NULL) AND (FullTaxYear = ? OR ? IS NULL AND FullTa" & _
        "xYear IS NULL) AND (FurnitureBen = ? OR ? IS NULL AND FurnitureBen IS NULL) AND (" & _
        "FurnitureVal = ? OR ? IS NULL AND FurnitureVal IS NULL) AND (Heating = ? OR ? IS " & _
        "NULL AND Heating IS NULL) AND (Lighting = ? OR ? IS NULL AND Lighting IS NULL) AN" & _
        "D (MadeGood = ? OR ? IS NULL AND MadeGood IS NULL) AND (Other = ? OR ? IS NULL AN" & _
        "D Other IS NULL) AND (OtherDescription = ? OR ? IS NULL AND OtherDescription IS N" & _
        "ULL) AND (PaymentsMadeToCost = ? OR ? IS NULL AND PaymentsMadeToCost IS NULL) AND" & _
        " (PropertyAddress = ? OR ? IS NULL AND PropertyAddress IS NULL) AND (RateableValu" & _
        "e = ? OR ? IS NULL AND RateableValue IS NULL) AND (RentpaidByEmployee = ? OR ? IS" & _
        " NULL AND RentpaidByEmployee IS NULL) AND (Repairs = ? OR ? IS NULL AND Repairs I" & _
        "S NULL) AND (ToDate = ? OR ? IS NULL AND ToDate IS NULL)"
        Me.OleDbUpdateCommand1.Connection = Me.OleDbConnection1
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("AccommodationCost", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "AccommodationCost", System.Data.DataRowVersion.Current, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("AnnualValue", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "AnnualValue", System.Data.DataRowVersion.Current, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("CashEquivalent", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "CashEquivalent", System.Data.DataRowVersion.Current, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("ClientID", System.Data.OleDb.OleDbType.VarWChar, 50, "ClientID"))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Description", System.Data.OleDb.OleDbType.VarWChar, 0, "Description"))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("EmployerRentPaid", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "EmployerRentPaid", System.Data.DataRowVersion.Current, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("FromDate", System.Data.OleDb.OleDbType.DBDate, 0, "FromDate"))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("MadeGood", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "MadeGood", System.Data.DataRowVersion.Current, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("PaymentsMadeToCost", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "PaymentsMadeToCost", System.Data.DataRowVersion.Current, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("PropertyAddress", System.Data.OleDb.OleDbType.VarWChar, 0, "PropertyAddress"))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("RentpaidByEmployee", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "RentpaidByEmployee", System.Data.DataRowVersion.Current, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("ToDate", System.Data.OleDb.OleDbType.DBDate, 0, "ToDate"))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("FurnitureBen", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "FurnitureBen", System.Data.DataRowVersion.Current, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("FurnitureVal", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "FurnitureVal", System.Data.DataRowVersion.Current, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Heating", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "Heating", System.Data.DataRowVersion.Current, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Lighting", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "Lighting", System.Data.DataRowVersion.Current, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Other", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "Other", System.Data.DataRowVersion.Current, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("OtherDescription", System.Data.OleDb.OleDbType.VarWChar, 50, "OtherDescription"))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Repairs", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "Repairs", System.Data.DataRowVersion.Current, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Expenses", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "Expenses", System.Data.DataRowVersion.Current, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("FullTaxYear", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "FullTaxYear", System.Data.DataRowVersion.Current, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("TaxYear", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "TaxYear", System.Data.DataRowVersion.Current, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("RateableValue", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "RateableValue", System.Data.DataRowVersion.Current, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Reference", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "Reference", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_AccommodationCost", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "AccommodationCost", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_AccommodationCost1", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "AccommodationCost", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_AnnualValue", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "AnnualValue", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_AnnualValue1", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "AnnualValue", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_CashEquivalent", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "CashEquivalent", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_CashEquivalent1", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "CashEquivalent", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_ClientID", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ClientID", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_ClientID1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ClientID", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Description", System.Data.OleDb.OleDbType.VarWChar, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Description", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Description1", System.Data.OleDb.OleDbType.VarWChar, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Description", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmployerRentPaid", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "EmployerRentPaid", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmployerRentPaid1", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "EmployerRentPaid", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Expenses", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "Expenses", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Expenses1", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "Expenses", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_FromDate", System.Data.OleDb.OleDbType.DBDate, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "FromDate", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_FromDate1", System.Data.OleDb.OleDbType.DBDate, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "FromDate", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_FullTaxYear", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "FullTaxYear", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_FullTaxYear1", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "FullTaxYear", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_FurnitureBen", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "FurnitureBen", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_FurnitureBen1", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "FurnitureBen", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_FurnitureVal", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "FurnitureVal", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_FurnitureVal1", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "FurnitureVal", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Heating", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "Heating", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Heating1", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "Heating", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Lighting", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "Lighting", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Lighting1", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "Lighting", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_MadeGood", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "MadeGood", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_MadeGood1", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "MadeGood", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Other", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "Other", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Other1", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "Other", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_OtherDescription", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "OtherDescription", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_OtherDescription1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "OtherDescription", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_PaymentsMadeToCost", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "PaymentsMadeToCost", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_PaymentsMadeToCost1", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "PaymentsMadeToCost", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_PropertyAddress", System.Data.OleDb.OleDbType.VarWChar, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PropertyAddress", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_PropertyAddress1", System.Data.OleDb.OleDbType.VarWChar, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PropertyAddress", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_RateableValue", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "RateableValue", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_RateableValue1", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "RateableValue", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_RentpaidByEmployee", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "RentpaidByEmployee", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_RentpaidByEmployee1", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "RentpaidByEmployee", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Repairs", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "Repairs", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Repairs1", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "Repairs", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_ToDate", System.Data.OleDb.OleDbType.DBDate, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ToDate", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_ToDate1", System.Data.OleDb.OleDbType.DBDate, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ToDate", System.Data.DataRowVersion.Original, Nothing))
        '
        'daInterestRates
        '
        Me.daInterestRates.SelectCommand = Me.OleDbSelectInterestRates
        Me.daInterestRates.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "InterestRate", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("DateFrom", "DateFrom"), New System.Data.Common.DataColumnMapping("DateTo", "DateTo"), New System.Data.Common.DataColumnMapping("InterestRate", "InterestRate")})})
        '
        'OleDbSelectInterestRates
        '
        Me.OleDbSelectInterestRates.CommandText = "SELECT DateFrom, DateTo, InterestRate FROM InterestRate"
        Me.OleDbSelectInterestRates.Connection = Me.OleDbConnection1
        '
        'frmAccommodation
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(472, 488)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnNew)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.grdAccommodation)
        Me.Controls.Add(Me.TabControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAccommodation"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Accommodation"
        CType(Me.DsAccommodationRecords1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage5.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.grdAccommodation, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
