Partial Class frmRecords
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtNotes As System.Windows.Forms.TextBox
    Friend WithEvents btnType As System.Windows.Forms.Button
    Friend WithEvents txtCashEquiv As Brarozo.Cyvovan.Controls.Extended.MoneyBox
    Friend WithEvents txtTotInterestpaid As Brarozo.Cyvovan.Controls.Extended.MoneyBox
    Friend WithEvents txtReference As System.Windows.Forms.TextBox
    Friend WithEvents txtMaxOutstanding As Brarozo.Cyvovan.Controls.Extended.MoneyBox
    Friend WithEvents txtJointBorrowers As Brarozo.Cyvovan.Controls.Extended.NumberBox
    Friend WithEvents txtOutstandingMade As Brarozo.Cyvovan.Controls.Extended.MoneyBox
    Friend WithEvents txtPurpose As System.Windows.Forms.TextBox
    Friend WithEvents grdRecords As System.Windows.Forms.DataGrid
    Friend WithEvents btnNew As System.Windows.Forms.Button
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents btnUpdate As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents DataGridTableStyle1 As System.Windows.Forms.DataGridTableStyle
    Friend WithEvents txtCode As System.Windows.Forms.TextBox
    Friend WithEvents DataGridTextBoxColumn1 As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents DataGridTextBoxColumn3 As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents DataGridTextBoxColumn4 As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents DataGridTextBoxColumn5 As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents DataGridTextBoxColumn11 As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents txtDateDischarged As Brarozo.Cyvovan.Controls.Extended.DateTimePicker
    Friend WithEvents txtDateMade As Brarozo.Cyvovan.Controls.Extended.DateTimePicker
    Friend WithEvents DsRecords1 As dsRecords
    Friend WithEvents OleDbConnection1 As System.Data.OleDb.OleDbConnection
    Friend WithEvents daLoanTypes As System.Data.OleDb.OleDbDataAdapter
    Friend WithEvents OleDbSelectLoanTypes As System.Data.OleDb.OleDbCommand
    Friend WithEvents daLoans As System.Data.OleDb.OleDbDataAdapter
    Friend WithEvents OleDbSelectCommand1 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbInsertCommand1 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbUpdateCommand1 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbDeleteCommand1 As System.Data.OleDb.OleDbCommand
    Friend WithEvents txtOutStandingDischarged As Brarozo.Cyvovan.Controls.Extended.MoneyBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents OleDbSelectCommand2 As System.Data.OleDb.OleDbCommand
    Friend WithEvents daRates As System.Data.OleDb.OleDbDataAdapter
    Friend WithEvents txtEmployee As System.Windows.Forms.TextBox
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmRecords))
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtEmployee = New System.Windows.Forms.TextBox()
        Me.DsRecords1 = New dsRecords()
        Me.grdRecords = New System.Windows.Forms.DataGrid()
        Me.DataGridTableStyle1 = New System.Windows.Forms.DataGridTableStyle()
        Me.DataGridTextBoxColumn1 = New System.Windows.Forms.DataGridTextBoxColumn()
        Me.DataGridTextBoxColumn3 = New System.Windows.Forms.DataGridTextBoxColumn()
        Me.DataGridTextBoxColumn4 = New System.Windows.Forms.DataGridTextBoxColumn()
        Me.DataGridTextBoxColumn5 = New System.Windows.Forms.DataGridTextBoxColumn()
        Me.DataGridTextBoxColumn11 = New System.Windows.Forms.DataGridTextBoxColumn()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtNotes = New System.Windows.Forms.TextBox()
        Me.btnType = New System.Windows.Forms.Button()
        Me.txtCashEquiv = New Brarozo.Cyvovan.Controls.Extended.MoneyBox()
        Me.txtTotInterestpaid = New Brarozo.Cyvovan.Controls.Extended.MoneyBox()
        Me.txtReference = New System.Windows.Forms.TextBox()
        Me.txtMaxOutstanding = New Brarozo.Cyvovan.Controls.Extended.MoneyBox()
        Me.txtOutStandingDischarged = New Brarozo.Cyvovan.Controls.Extended.MoneyBox()
        Me.txtJointBorrowers = New Brarozo.Cyvovan.Controls.Extended.NumberBox()
        Me.txtOutstandingMade = New Brarozo.Cyvovan.Controls.Extended.MoneyBox()
        Me.txtPurpose = New System.Windows.Forms.TextBox()
        Me.daLoans = New System.Data.OleDb.OleDbDataAdapter()
        Me.OleDbDeleteCommand1 = New System.Data.OleDb.OleDbCommand()
        Me.OleDbConnection1 = New System.Data.OleDb.OleDbConnection()
        Me.OleDbInsertCommand1 = New System.Data.OleDb.OleDbCommand()
        Me.OleDbSelectCommand1 = New System.Data.OleDb.OleDbCommand()
        Me.OleDbUpdateCommand1 = New System.Data.OleDb.OleDbCommand()
        Me.btnNew = New System.Windows.Forms.Button()
        Me.btnAdd = New System.Windows.Forms.Button()
        Me.btnUpdate = New System.Windows.Forms.Button()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.txtCode = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.txtDateDischarged = New Brarozo.Cyvovan.Controls.Extended.DateTimePicker()
        Me.txtDateMade = New Brarozo.Cyvovan.Controls.Extended.DateTimePicker()
        Me.daLoanTypes = New System.Data.OleDb.OleDbDataAdapter()
        Me.OleDbSelectLoanTypes = New System.Data.OleDb.OleDbCommand()
        Me.daRates = New System.Data.OleDb.OleDbDataAdapter()
        Me.OleDbSelectCommand2 = New System.Data.OleDb.OleDbCommand()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.DsRecords1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdRecords, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(16, 8)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(56, 19)
        Me.Label12.TabIndex = 51
        Me.Label12.Text = "Employee"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtEmployee
        '
        Me.txtEmployee.Location = New System.Drawing.Point(80, 8)
        Me.txtEmployee.Name = "txtEmployee"
        Me.txtEmployee.ReadOnly = True
        Me.txtEmployee.Size = New System.Drawing.Size(164, 20)
        Me.txtEmployee.TabIndex = 50
        Me.txtEmployee.TabStop = False
        Me.txtEmployee.Text = ""
        '
        'DsRecords1
        '
        Me.DsRecords1.DataSetName = "dsRecords"
        Me.DsRecords1.Locale = New System.Globalization.CultureInfo("en-GB")
        '
        'grdRecords
        '
        Me.grdRecords.CaptionVisible = False
        Me.grdRecords.DataMember = ""
        Me.grdRecords.DataSource = Me.DsRecords1.Loans
        Me.grdRecords.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.grdRecords.Location = New System.Drawing.Point(16, 325)
        Me.grdRecords.Name = "grdRecords"
        Me.grdRecords.ReadOnly = True
        Me.grdRecords.Size = New System.Drawing.Size(79, 35)
        Me.grdRecords.TabIndex = 13
        Me.grdRecords.TableStyles.AddRange(New System.Windows.Forms.DataGridTableStyle() {Me.DataGridTableStyle1})
        Me.grdRecords.Visible = False
        '
        'DataGridTableStyle1
        '
        Me.DataGridTableStyle1.DataGrid = Me.grdRecords
        Me.DataGridTableStyle1.GridColumnStyles.AddRange(New System.Windows.Forms.DataGridColumnStyle() {Me.DataGridTextBoxColumn1, Me.DataGridTextBoxColumn3, Me.DataGridTextBoxColumn4, Me.DataGridTextBoxColumn5, Me.DataGridTextBoxColumn11})
        Me.DataGridTableStyle1.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridTableStyle1.MappingName = "Loans"
        Me.DataGridTableStyle1.RowHeadersVisible = False
        '
        'DataGridTextBoxColumn1
        '
        Me.DataGridTextBoxColumn1.Format = ""
        Me.DataGridTextBoxColumn1.FormatInfo = Nothing
        Me.DataGridTextBoxColumn1.HeaderText = "Reference"
        Me.DataGridTextBoxColumn1.MappingName = "Reference"
        Me.DataGridTextBoxColumn1.Width = 75
        '
        'DataGridTextBoxColumn3
        '
        Me.DataGridTextBoxColumn3.Format = ""
        Me.DataGridTextBoxColumn3.FormatInfo = Nothing
        Me.DataGridTextBoxColumn3.HeaderText = "Purpose"
        Me.DataGridTextBoxColumn3.MappingName = "LoanType"
        Me.DataGridTextBoxColumn3.Width = 140
        '
        'DataGridTextBoxColumn4
        '
        Me.DataGridTextBoxColumn4.Format = ""
        Me.DataGridTextBoxColumn4.FormatInfo = Nothing
        Me.DataGridTextBoxColumn4.HeaderText = "Date Made"
        Me.DataGridTextBoxColumn4.MappingName = "DateMade"
        Me.DataGridTextBoxColumn4.Width = 75
        '
        'DataGridTextBoxColumn5
        '
        Me.DataGridTextBoxColumn5.Format = ""
        Me.DataGridTextBoxColumn5.FormatInfo = Nothing
        Me.DataGridTextBoxColumn5.HeaderText = "Date Discharged"
        Me.DataGridTextBoxColumn5.MappingName = "DateDischarged"
        Me.DataGridTextBoxColumn5.Width = 95
        '
        'DataGridTextBoxColumn11
        '
        Me.DataGridTextBoxColumn11.Format = ""
        Me.DataGridTextBoxColumn11.FormatInfo = Nothing
        Me.DataGridTextBoxColumn11.HeaderText = "Cash Equivalent"
        Me.DataGridTextBoxColumn11.MappingName = "CashEquivalent"
        Me.DataGridTextBoxColumn11.Width = 90
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(16, 261)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(40, 16)
        Me.Label10.TabIndex = 47
        Me.Label10.Text = "Notes"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(16, 232)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(375, 19)
        Me.Label9.TabIndex = 46
        Me.Label9.Text = "Cash equivalent of loans after deducting any interest paid by the borrower"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(16, 200)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(375, 19)
        Me.Label8.TabIndex = 45
        Me.Label8.Text = "Total amount of interest paid by the borrower for the year"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(16, 168)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(375, 19)
        Me.Label7.TabIndex = 44
        Me.Label7.Text = "Maximum amount outstanding at any time in the year"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(11, 344)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(96, 24)
        Me.Label6.TabIndex = 43
        Me.Label6.Text = "Purpose for Loan"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label6.Visible = False
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(16, 112)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(127, 40)
        Me.Label5.TabIndex = 42
        Me.Label5.Text = "Amount outstanding at 5/04/2002 or at date loan was made if later"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(16, 47)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(120, 24)
        Me.Label4.TabIndex = 41
        Me.Label4.Text = "Date loan was made in 2002-03 if applicable"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(16, 80)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(208, 19)
        Me.Label2.TabIndex = 39
        Me.Label2.Text = "Number of joint borrowers (if applicable)"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(256, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(136, 19)
        Me.Label1.TabIndex = 38
        Me.Label1.Text = "Benefit Record Reference"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtNotes
        '
        Me.txtNotes.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsRecords1, "Loans.Notes"))
        Me.txtNotes.Location = New System.Drawing.Point(17, 277)
        Me.txtNotes.Multiline = True
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtNotes.Size = New System.Drawing.Size(484, 40)
        Me.txtNotes.TabIndex = 9
        Me.txtNotes.Text = ""
        '
        'btnType
        '
        Me.btnType.Location = New System.Drawing.Point(107, 344)
        Me.btnType.Name = "btnType"
        Me.btnType.Size = New System.Drawing.Size(40, 23)
        Me.btnType.TabIndex = 0
        Me.btnType.Text = "Type"
        Me.btnType.Visible = False
        '
        'txtCashEquiv
        '
        Me.txtCashEquiv.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsRecords1, "Loans.CashEquivalent"))
        Me.txtCashEquiv.DecimalPlaces = 2
        Me.txtCashEquiv.Location = New System.Drawing.Point(400, 232)
        Me.txtCashEquiv.maxValue = 0
        Me.txtCashEquiv.Name = "txtCashEquiv"
        Me.txtCashEquiv.ReadOnly = True
        Me.txtCashEquiv.TabIndex = 35
        Me.txtCashEquiv.TabStop = False
        Me.txtCashEquiv.Text = "0.00"
        Me.txtCashEquiv.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtCashEquiv.TruncatePlaces = 0
        '
        'txtTotInterestpaid
        '
        Me.txtTotInterestpaid.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsRecords1, "Loans.InterestPaid"))
        Me.txtTotInterestpaid.DecimalPlaces = 2
        Me.txtTotInterestpaid.Location = New System.Drawing.Point(400, 200)
        Me.txtTotInterestpaid.maxValue = 0
        Me.txtTotInterestpaid.Name = "txtTotInterestpaid"
        Me.txtTotInterestpaid.TabIndex = 8
        Me.txtTotInterestpaid.Text = "0.00"
        Me.txtTotInterestpaid.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtTotInterestpaid.TruncatePlaces = 0
        '
        'txtReference
        '
        Me.txtReference.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsRecords1, "Loans.Reference"))
        Me.txtReference.Location = New System.Drawing.Point(400, 8)
        Me.txtReference.Name = "txtReference"
        Me.txtReference.ReadOnly = True
        Me.txtReference.TabIndex = 33
        Me.txtReference.TabStop = False
        Me.txtReference.Text = ""
        '
        'txtMaxOutstanding
        '
        Me.txtMaxOutstanding.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsRecords1, "Loans.MaximumOutstanding"))
        Me.txtMaxOutstanding.DecimalPlaces = 2
        Me.txtMaxOutstanding.Location = New System.Drawing.Point(400, 168)
        Me.txtMaxOutstanding.maxValue = 0
        Me.txtMaxOutstanding.Name = "txtMaxOutstanding"
        Me.txtMaxOutstanding.TabIndex = 7
        Me.txtMaxOutstanding.Text = "0.00"
        Me.txtMaxOutstanding.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtMaxOutstanding.TruncatePlaces = 0
        '
        'txtOutStandingDischarged
        '
        Me.txtOutStandingDischarged.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsRecords1, "Loans.OutstandingDischarged"))
        Me.txtOutStandingDischarged.DecimalPlaces = 2
        Me.txtOutStandingDischarged.Location = New System.Drawing.Point(400, 120)
        Me.txtOutStandingDischarged.maxValue = 0
        Me.txtOutStandingDischarged.Name = "txtOutStandingDischarged"
        Me.txtOutStandingDischarged.TabIndex = 6
        Me.txtOutStandingDischarged.Text = "0.00"
        Me.txtOutStandingDischarged.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtOutStandingDischarged.TruncatePlaces = 0
        '
        'txtJointBorrowers
        '
        Me.txtJointBorrowers.AcceptsReturn = True
        Me.txtJointBorrowers.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsRecords1, "Loans.JointBorrowers"))
        Me.txtJointBorrowers.ErrorString = "Invalid number - must be numbers (1-9)"
        Me.txtJointBorrowers.LeadingZeros = CType(0, Short)
        Me.txtJointBorrowers.Location = New System.Drawing.Point(256, 80)
        Me.txtJointBorrowers.MaxLength = 3
        Me.txtJointBorrowers.Name = "txtJointBorrowers"
        Me.txtJointBorrowers.NullText = "0"
        Me.txtJointBorrowers.Size = New System.Drawing.Size(32, 20)
        Me.txtJointBorrowers.TabIndex = 4
        Me.txtJointBorrowers.Text = "0"
        '
        'txtOutstandingMade
        '
        Me.txtOutstandingMade.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsRecords1, "Loans.OutstandingMade"))
        Me.txtOutstandingMade.DecimalPlaces = 2
        Me.txtOutstandingMade.Location = New System.Drawing.Point(144, 120)
        Me.txtOutstandingMade.maxValue = 0
        Me.txtOutstandingMade.Name = "txtOutstandingMade"
        Me.txtOutstandingMade.TabIndex = 5
        Me.txtOutstandingMade.Text = "0.00"
        Me.txtOutstandingMade.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtOutstandingMade.TruncatePlaces = 0
        '
        'txtPurpose
        '
        Me.txtPurpose.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsRecords1, "Loans.LoanType"))
        Me.txtPurpose.Location = New System.Drawing.Point(203, 344)
        Me.txtPurpose.Name = "txtPurpose"
        Me.txtPurpose.ReadOnly = True
        Me.txtPurpose.Size = New System.Drawing.Size(288, 20)
        Me.txtPurpose.TabIndex = 26
        Me.txtPurpose.TabStop = False
        Me.txtPurpose.Text = ""
        Me.txtPurpose.Visible = False
        '
        'daLoans
        '
        Me.daLoans.DeleteCommand = Me.OleDbDeleteCommand1
        Me.daLoans.InsertCommand = Me.OleDbInsertCommand1
        Me.daLoans.SelectCommand = Me.OleDbSelectCommand1
        Me.daLoans.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "Loans", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("CashEquivalent", "CashEquivalent"), New System.Data.Common.DataColumnMapping("ClientID", "ClientID"), New System.Data.Common.DataColumnMapping("DateDischarged", "DateDischarged"), New System.Data.Common.DataColumnMapping("DateMade", "DateMade"), New System.Data.Common.DataColumnMapping("InterestPaid", "InterestPaid"), New System.Data.Common.DataColumnMapping("JointBorrowers", "JointBorrowers"), New System.Data.Common.DataColumnMapping("LoanID", "LoanID"), New System.Data.Common.DataColumnMapping("LoanType", "LoanType"), New System.Data.Common.DataColumnMapping("MaximumOutstanding", "MaximumOutstanding"), New System.Data.Common.DataColumnMapping("Notes", "Notes"), New System.Data.Common.DataColumnMapping("OutstandingDischarged", "OutstandingDischarged"), New System.Data.Common.DataColumnMapping("OutstandingMade", "OutstandingMade"), New System.Data.Common.DataColumnMapping("TaxYear", "TaxYear"), New System.Data.Common.DataColumnMapping("Reference", "Reference")})})
        Me.daLoans.UpdateCommand = Me.OleDbUpdateCommand1
        '
        'OleDbDeleteCommand1
        '
        Me.OleDbDeleteCommand1.CommandText = "DELETE FROM Loans WHERE (Reference = ?) AND (CashEquivalent = ? OR ? IS NULL AND" & _
        " CashEquivalent IS NULL) AND (DateDischarged = ? OR ? IS NULL AND DateDischarged" & _
        " IS NULL) AND (DateMade = ? OR ? IS NULL AND DateMade IS NULL) AND (InterestPaid" & _
        " = ? OR ? IS NULL AND InterestPaid IS NULL) AND (LoanID = ? OR ? IS NULL AND Loa" & _
        "nID IS NULL) AND (LoanType = ? OR ? IS NULL AND LoanType IS NULL) AND (MaximumOu" & _
        "tstanding = ? OR ? IS NULL AND MaximumOutstanding IS NULL) AND (Notes = ? OR ? I" & _
        "S NULL AND Notes IS NULL) AND (OutstandingDischarged = ? OR ? IS NULL AND Outsta" & _
        "ndingDischarged IS NULL) AND (OutstandingMade = ? OR ? IS NULL AND OutstandingMa" & _
        "de IS NULL)"
        Me.OleDbDeleteCommand1.Connection = Me.OleDbConnection1
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Reference", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "Reference", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_CashEquivalent", System.Data.OleDb.OleDbType.[Currency], 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "CashEquivalent", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_CashEquivalent1", System.Data.OleDb.OleDbType.[Currency], 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "CashEquivalent", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_DateDischarged", System.Data.OleDb.OleDbType.DBDate, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateDischarged", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_DateDischarged1", System.Data.OleDb.OleDbType.DBDate, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateDischarged", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_DateMade", System.Data.OleDb.OleDbType.DBDate, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateMade", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_DateMade1", System.Data.OleDb.OleDbType.DBDate, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateMade", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_InterestPaid", System.Data.OleDb.OleDbType.[Currency], 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "InterestPaid", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_InterestPaid1", System.Data.OleDb.OleDbType.[Currency], 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "InterestPaid", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_LoanID", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "LoanID", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_LoanID1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "LoanID", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_LoanType", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "LoanType", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_LoanType1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "LoanType", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_MaximumOutstanding", System.Data.OleDb.OleDbType.[Currency], 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "MaximumOutstanding", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_MaximumOutstanding1", System.Data.OleDb.OleDbType.[Currency], 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "MaximumOutstanding", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Notes", System.Data.OleDb.OleDbType.VarWChar, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Notes", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Notes1", System.Data.OleDb.OleDbType.VarWChar, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Notes", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_OutstandingDischarged", System.Data.OleDb.OleDbType.[Currency], 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "OutstandingDischarged", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_OutstandingDischarged1", System.Data.OleDb.OleDbType.[Currency], 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "OutstandingDischarged", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_OutstandingMade", System.Data.OleDb.OleDbType.[Currency], 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "OutstandingMade", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_OutstandingMade1", System.Data.OleDb.OleDbType.[Currency], 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "OutstandingMade", System.Data.DataRowVersion.Original, Nothing))
        '
        'OleDbConnection1
        '
        '
        'OleDbInsertCommand1
        '
        Me.OleDbInsertCommand1.CommandText = "INSERT INTO Loans(CashEquivalent, ClientID, DateDischarged, DateMade, InterestPa" & _
        "id, JointBorrowers, LoanID, LoanType, MaximumOutstanding, Notes, OutstandingDisc" & _
        "harged, OutstandingMade, TaxYear) VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?)"
        Me.OleDbInsertCommand1.Connection = Me.OleDbConnection1
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("CashEquivalent", System.Data.OleDb.OleDbType.[Currency], 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "CashEquivalent", System.Data.DataRowVersion.Current, Nothing))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("ClientID", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "ClientID", System.Data.DataRowVersion.Current, Nothing))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("DateDischarged", System.Data.OleDb.OleDbType.DBDate, 0, "DateDischarged"))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("DateMade", System.Data.OleDb.OleDbType.DBDate, 0, "DateMade"))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("InterestPaid", System.Data.OleDb.OleDbType.[Currency], 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "InterestPaid", System.Data.DataRowVersion.Current, Nothing))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("JointBorrowers", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "JointBorrowers", System.Data.DataRowVersion.Current, Nothing))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("LoanID", System.Data.OleDb.OleDbType.VarWChar, 50, "LoanID"))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("LoanType", System.Data.OleDb.OleDbType.VarWChar, 50, "LoanType"))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("MaximumOutstanding", System.Data.OleDb.OleDbType.[Currency], 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "MaximumOutstanding", System.Data.DataRowVersion.Current, Nothing))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Notes", System.Data.OleDb.OleDbType.VarWChar, 0, "Notes"))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("OutstandingDischarged", System.Data.OleDb.OleDbType.[Currency], 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "OutstandingDischarged", System.Data.DataRowVersion.Current, Nothing))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("OutstandingMade", System.Data.OleDb.OleDbType.[Currency], 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "OutstandingMade", System.Data.DataRowVersion.Current, Nothing))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("TaxYear", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "TaxYear", System.Data.DataRowVersion.Current, Nothing))
        '
        'OleDbSelectCommand1
        '
        Me.OleDbSelectCommand1.CommandText = "SELECT CashEquivalent, ClientID, DateDischarged, DateMade, InterestPaid, JointBo" & _
        "rrowers, LoanID, LoanType, MaximumOutstanding, Notes, OutstandingDischarged, Out" & _
        "standingMade, TaxYear, Reference FROM Loans WHERE (ClientID = ?)"
        Me.OleDbSelectCommand1.Connection = Me.OleDbConnection1
        Me.OleDbSelectCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("ClientID", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "ClientID", System.Data.DataRowVersion.Current, Nothing))
        '
        'OleDbUpdateCommand1
        '
        Me.OleDbUpdateCommand1.CommandText = "UPDATE Loans SET CashEquivalent = ?, ClientID = ?, DateDischarged = ?, DateMade =" & _
        " ?, InterestPaid = ?, JointBorrowers = ?, LoanID = ?, LoanType = ?, MaximumOutst" & _
        "anding = ?, Notes = ?, OutstandingDischarged = ?, OutstandingMade = ?, TaxYear =" & _
        " ? WHERE (Reference = ?) AND (CashEquivalent = ? OR ? IS NULL AND CashEquivalent" & _
        " IS NULL) AND (DateDischarged = ? OR ? IS NULL AND DateDischarged IS NULL) AND (" & _
        "DateMade = ? OR ? IS NULL AND DateMade IS NULL) AND (InterestPaid = ? OR ? IS NU" & _
        "LL AND InterestPaid IS NULL) AND (LoanID = ? OR ? IS NULL AND LoanID IS NULL) AN" & _
        "D (LoanType = ? OR ? IS NULL AND LoanType IS NULL) AND (MaximumOutstanding = ? O" & _
        "R ? IS NULL AND MaximumOutstanding IS NULL) AND (Notes = ? OR ? IS NULL AND Note" & _
        "s IS NULL) AND (OutstandingDischarged = ? OR ? IS NULL AND OutstandingDischarged" & _
        " IS NULL) AND (OutstandingMade = ? OR ? IS NULL AND OutstandingMade IS NULL)"
        Me.OleDbUpdateCommand1.Connection = Me.OleDbConnection1
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("CashEquivalent", System.Data.OleDb.OleDbType.[Currency], 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "CashEquivalent", System.Data.DataRowVersion.Current, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("ClientID", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "ClientID", System.Data.DataRowVersion.Current, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("DateDischarged", System.Data.OleDb.OleDbType.DBDate, 0, "DateDischarged"))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("DateMade", System.Data.OleDb.OleDbType.DBDate, 0, "DateMade"))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("InterestPaid", System.Data.OleDb.OleDbType.[Currency], 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "InterestPaid", System.Data.DataRowVersion.Current, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("JointBorrowers", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "JointBorrowers", System.Data.DataRowVersion.Current, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("LoanID", System.Data.OleDb.OleDbType.VarWChar, 50, "LoanID"))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("LoanType", System.Data.OleDb.OleDbType.VarWChar, 50, "LoanType"))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("MaximumOutstanding", System.Data.OleDb.OleDbType.[Currency], 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "MaximumOutstanding", System.Data.DataRowVersion.Current, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Notes", System.Data.OleDb.OleDbType.VarWChar, 0, "Notes"))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("OutstandingDischarged", System.Data.OleDb.OleDbType.[Currency], 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "OutstandingDischarged", System.Data.DataRowVersion.Current, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("OutstandingMade", System.Data.OleDb.OleDbType.[Currency], 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "OutstandingMade", System.Data.DataRowVersion.Current, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("TaxYear", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "TaxYear", System.Data.DataRowVersion.Current, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Reference", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "Reference", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_CashEquivalent", System.Data.OleDb.OleDbType.[Currency], 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "CashEquivalent", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_CashEquivalent1", System.Data.OleDb.OleDbType.[Currency], 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "CashEquivalent", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_DateDischarged", System.Data.OleDb.OleDbType.DBDate, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateDischarged", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_DateDischarged1", System.Data.OleDb.OleDbType.DBDate, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateDischarged", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_DateMade", System.Data.OleDb.OleDbType.DBDate, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateMade", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_DateMade1", System.Data.OleDb.OleDbType.DBDate, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateMade", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_InterestPaid", System.Data.OleDb.OleDbType.[Currency], 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "InterestPaid", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_InterestPaid1", System.Data.OleDb.OleDbType.[Currency], 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "InterestPaid", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_LoanID", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "LoanID", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_LoanID1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "LoanID", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_LoanType", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "LoanType", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_LoanType1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "LoanType", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_MaximumOutstanding", System.Data.OleDb.OleDbType.[Currency], 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "MaximumOutstanding", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_MaximumOutstanding1", System.Data.OleDb.OleDbType.[Currency], 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "MaximumOutstanding", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Notes", System.Data.OleDb.OleDbType.VarWChar, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Notes", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Notes1", System.Data.OleDb.OleDbType.VarWChar, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Notes", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_OutstandingDischarged", System.Data.OleDb.OleDbType.[Currency], 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "OutstandingDischarged", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_OutstandingDischarged1", System.Data.OleDb.OleDbType.[Currency], 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "OutstandingDischarged", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_OutstandingMade", System.Data.OleDb.OleDbType.[Currency], 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "OutstandingMade", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_OutstandingMade1", System.Data.OleDb.OleDbType.[Currency], 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "OutstandingMade", System.Data.DataRowVersion.Original, Nothing))
        '
        'btnNew
        '
        Me.btnNew.Location = New System.Drawing.Point(8, 360)
        Me.btnNew.Name = "btnNew"
        Me.btnNew.TabIndex = 9
        Me.btnNew.Text = "New"
        Me.btnNew.Visible = False
        '
        'btnAdd
        '
        Me.btnAdd.Location = New System.Drawing.Point(96, 352)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.TabIndex = 53
        Me.btnAdd.Text = "Add"
        Me.btnAdd.Visible = False
        '
        'btnUpdate
        '
        Me.btnUpdate.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnUpdate.Location = New System.Drawing.Point(336, 328)
        Me.btnUpdate.Name = "btnUpdate"
        Me.btnUpdate.TabIndex = 10
        Me.btnUpdate.Text = "&OK"
        Me.ToolTip1.SetToolTip(Me.btnUpdate, "Save changes (this cant be undone)")
        '
        'btnDelete
        '
        Me.btnDelete.Location = New System.Drawing.Point(96, 328)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.TabIndex = 12
        Me.btnDelete.Text = "&Delete"
        Me.btnDelete.Visible = False
        '
        'txtCode
        '
        Me.txtCode.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsRecords1, "Loans.LoanID"))
        Me.txtCode.Location = New System.Drawing.Point(155, 344)
        Me.txtCode.Name = "txtCode"
        Me.txtCode.Size = New System.Drawing.Size(40, 20)
        Me.txtCode.TabIndex = 1
        Me.txtCode.Text = ""
        Me.txtCode.Visible = False
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(256, 47)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(136, 24)
        Me.Label11.TabIndex = 57
        Me.Label11.Text = "Date loan was discharged in 2002-03 if applicable"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(256, 112)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(134, 40)
        Me.Label13.TabIndex = 58
        Me.Label13.Text = "Amount outstanding at 5/04/2003 or at date loan was discharged if earlier"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnExit
        '
        Me.btnExit.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnExit.Location = New System.Drawing.Point(425, 328)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.TabIndex = 11
        Me.btnExit.Text = "&Cancel"
        Me.ToolTip1.SetToolTip(Me.btnExit, "Cancel and discard changes")
        '
        'txtDateDischarged
        '
        Me.txtDateDischarged.CustomFormat = "yyyy-MM-dd"
        Me.txtDateDischarged.DroppedDown = False
        Me.txtDateDischarged.FormatEx = Brarozo.Cyvovan.Controls.Extended.DateTimePicker.dtpCustomExtensions.dtpISO8601
        Me.txtDateDischarged.LinkedTo = Nothing
        Me.txtDateDischarged.Location = New System.Drawing.Point(400, 48)
        Me.txtDateDischarged.Name = "txtDateDischarged"
        Me.txtDateDischarged.ReadOnly = False
        Me.txtDateDischarged.RunDate = New Date(2007, 1, 30, 0, 0, 0, 0)
        Me.txtDateDischarged.SelectionLength = 0
        Me.txtDateDischarged.SelectionStart = 0
        Me.txtDateDischarged.ShowButtons = True
        Me.txtDateDischarged.Size = New System.Drawing.Size(100, 20)
        Me.txtDateDischarged.TabIndex = 3
        Me.txtDateDischarged.Value = New Date(1753, 1, 1, 0, 0, 0, 0)
        '
        'txtDateMade
        '
        Me.txtDateMade.CustomFormat = "yyyy-MM-dd"
        Me.txtDateMade.DroppedDown = False
        Me.txtDateMade.FormatEx = Brarozo.Cyvovan.Controls.Extended.DateTimePicker.dtpCustomExtensions.dtpISO8601
        Me.txtDateMade.LinkedTo = Nothing
        Me.txtDateMade.Location = New System.Drawing.Point(144, 48)
        Me.txtDateMade.Name = "txtDateMade"
        Me.txtDateMade.ReadOnly = False
        Me.txtDateMade.RunDate = New Date(2007, 1, 30, 0, 0, 0, 0)
        Me.txtDateMade.SelectionLength = 0
        Me.txtDateMade.SelectionStart = 0
        Me.txtDateMade.ShowButtons = True
        Me.txtDateMade.Size = New System.Drawing.Size(100, 20)
        Me.txtDateMade.TabIndex = 2
        Me.txtDateMade.Value = New Date(1953, 1, 1, 0, 0, 0, 0)
        '
        'daLoanTypes
        '
        Me.daLoanTypes.SelectCommand = Me.OleDbSelectLoanTypes
        Me.daLoanTypes.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "LoanTypes", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("Description", "Description"), New System.Data.Common.DataColumnMapping("ID", "ID")})})
        '
        'OleDbSelectLoanTypes
        '
        Me.OleDbSelectLoanTypes.CommandText = "SELECT Description, ID FROM LoanTypes"
        Me.OleDbSelectLoanTypes.Connection = Me.OleDbConnection1
        '
        'daRates
        '
        Me.daRates.SelectCommand = Me.OleDbSelectCommand2
        Me.daRates.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "InterestRate", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("DateFrom", "DateFrom"), New System.Data.Common.DataColumnMapping("DateTo", "DateTo"), New System.Data.Common.DataColumnMapping("InterestRate", "InterestRate")})})
        '
        'OleDbSelectCommand2
        '
        Me.OleDbSelectCommand2.CommandText = "SELECT DateFrom, DateTo, InterestRate FROM InterestRate"
        Me.OleDbSelectCommand2.Connection = Me.OleDbConnection1
        '
        'frmRecords
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(514, 359)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.txtCode)
        Me.Controls.Add(Me.txtEmployee)
        Me.Controls.Add(Me.txtNotes)
        Me.Controls.Add(Me.txtCashEquiv)
        Me.Controls.Add(Me.txtTotInterestpaid)
        Me.Controls.Add(Me.txtReference)
        Me.Controls.Add(Me.txtMaxOutstanding)
        Me.Controls.Add(Me.txtOutStandingDischarged)
        Me.Controls.Add(Me.txtJointBorrowers)
        Me.Controls.Add(Me.txtOutstandingMade)
        Me.Controls.Add(Me.txtPurpose)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnUpdate)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.btnNew)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.grdRecords)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnType)
        Me.Controls.Add(Me.txtDateDischarged)
        Me.Controls.Add(Me.txtDateMade)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(520, 528)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(504, 384)
        Me.Name = "frmRecords"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Loans"
        CType(Me.DsRecords1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdRecords, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
