Partial Class frmRelocation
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtGrossExpense As Brarozo.Cyvovan.Controls.Extended.MoneyBox
    Friend WithEvents txtCostAccom As Brarozo.Cyvovan.Controls.Extended.MoneyBox
    Friend WithEvents txtCostEmployee As Brarozo.Cyvovan.Controls.Extended.MoneyBox
    Friend WithEvents txtCostEmployer As Brarozo.Cyvovan.Controls.Extended.MoneyBox

    Friend WithEvents txtQualBenefits As Brarozo.Cyvovan.Controls.Extended.MoneyBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents btnNew As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents daRelocation As System.Data.OleDb.OleDbDataAdapter
    Friend WithEvents OleDbConnection1 As System.Data.OleDb.OleDbConnection
    Friend WithEvents DsRelocation1 As Brarozo.Cyvovan.Relocation.dsRelocation
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents dgridReceipts As System.Windows.Forms.DataGrid
    Friend WithEvents dgridstyleRelocation As System.Windows.Forms.DataGridTableStyle
    Friend WithEvents DataGridTextBoxRefence As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents DataGridTextBoxGross As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents DataGridTextBoxcostEmployee As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents DataGridTextBoxCostEmployer As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents stsBar As System.Windows.Forms.StatusBar
    Friend WithEvents OleDbSelectCommand1 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbInsertCommand1 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbUpdateCommand1 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbDeleteCommand1 As System.Data.OleDb.OleDbCommand
    Friend WithEvents txtEmployee As System.Windows.Forms.TextBox
    Friend WithEvents epPaymentByEmployee As System.Windows.Forms.ErrorProvider
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmRelocation))
        Me.btnClose = New System.Windows.Forms.Button
        Me.btnSave = New System.Windows.Forms.Button
        Me.txtCostAccom = New Brarozo.Cyvovan.Controls.Extended.MoneyBox
        Me.DsRelocation1 = New Brarozo.Cyvovan.Relocation.dsRelocation
        Me.txtCostEmployee = New Brarozo.Cyvovan.Controls.Extended.MoneyBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtCostEmployer = New Brarozo.Cyvovan.Controls.Extended.MoneyBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtGrossExpense = New Brarozo.Cyvovan.Controls.Extended.MoneyBox
        Me.txtQualBenefits = New Brarozo.Cyvovan.Controls.Extended.MoneyBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.dgridReceipts = New System.Windows.Forms.DataGrid
        Me.dgridstyleRelocation = New System.Windows.Forms.DataGridTableStyle
        Me.DataGridTextBoxRefence = New System.Windows.Forms.DataGridTextBoxColumn
        Me.DataGridTextBoxGross = New System.Windows.Forms.DataGridTextBoxColumn
        Me.DataGridTextBoxCostEmployer = New System.Windows.Forms.DataGridTextBoxColumn
        Me.DataGridTextBoxcostEmployee = New System.Windows.Forms.DataGridTextBoxColumn
        Me.btnNew = New System.Windows.Forms.Button
        Me.btnDelete = New System.Windows.Forms.Button
        Me.daRelocation = New System.Data.OleDb.OleDbDataAdapter
        Me.OleDbDeleteCommand1 = New System.Data.OleDb.OleDbCommand
        Me.OleDbConnection1 = New System.Data.OleDb.OleDbConnection
        Me.OleDbInsertCommand1 = New System.Data.OleDb.OleDbCommand
        Me.OleDbSelectCommand1 = New System.Data.OleDb.OleDbCommand
        Me.OleDbUpdateCommand1 = New System.Data.OleDb.OleDbCommand
        Me.txtEmployee = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.stsBar = New System.Windows.Forms.StatusBar
        Me.epPaymentByEmployee = New System.Windows.Forms.ErrorProvider
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.DsRelocation1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgridReceipts, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnClose
        '
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnClose.Location = New System.Drawing.Point(266, 222)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.TabIndex = 16
        Me.btnClose.Text = "&Cancel"
        Me.ToolTip1.SetToolTip(Me.btnClose, "Close and discard any changes")
        '
        'btnSave
        '
        Me.btnSave.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnSave.Location = New System.Drawing.Point(176, 222)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.TabIndex = 15
        Me.btnSave.Text = "&OK"
        Me.ToolTip1.SetToolTip(Me.btnSave, "Save changes (this cant be undone)")
        '
        'txtCostAccom
        '
        Me.txtCostAccom.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsRelocation1, "Relocation.CostAccommodation"))
        Me.txtCostAccom.DecimalPlaces = 2
        Me.txtCostAccom.Location = New System.Drawing.Point(240, 144)
        Me.txtCostAccom.MaxLength = 0
        Me.txtCostAccom.maxValue = 9999999.99
        Me.txtCostAccom.Name = "txtCostAccom"
        Me.txtCostAccom.TabIndex = 3
        Me.txtCostAccom.Text = "0.00"
        Me.txtCostAccom.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtCostAccom.TruncatePlaces = 0
        '
        'DsRelocation1
        '
        Me.DsRelocation1.DataSetName = "dsRelocation"
        Me.DsRelocation1.Locale = New System.Globalization.CultureInfo("en-GB")
        '
        'txtCostEmployee
        '
        Me.txtCostEmployee.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsRelocation1, "Relocation.CostEmployee"))
        Me.txtCostEmployee.DecimalPlaces = 2
        Me.txtCostEmployee.Location = New System.Drawing.Point(240, 112)
        Me.txtCostEmployee.MaxLength = 0
        Me.txtCostEmployee.maxValue = 9999999.99
        Me.txtCostEmployee.Name = "txtCostEmployee"
        Me.txtCostEmployee.TabIndex = 2
        Me.txtCostEmployee.Text = "0.00"
        Me.txtCostEmployee.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtCostEmployee.TruncatePlaces = 0
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(24, 144)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(204, 20)
        Me.Label4.TabIndex = 14
        Me.Label4.Text = "Cost of qualifying accommodation"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(24, 112)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(200, 32)
        Me.Label3.TabIndex = 11
        Me.Label3.Text = "Less any payment towards that cost by the employee"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(24, 78)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(200, 20)
        Me.Label2.TabIndex = 9
        Me.Label2.Text = "Cost to employer of qualifying benefits"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtCostEmployer
        '
        Me.txtCostEmployer.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsRelocation1, "Relocation.CostEmployer"))
        Me.txtCostEmployer.DecimalPlaces = 2
        Me.txtCostEmployer.Location = New System.Drawing.Point(240, 80)
        Me.txtCostEmployer.MaxLength = 0
        Me.txtCostEmployer.maxValue = 9999999.99
        Me.txtCostEmployer.Name = "txtCostEmployer"
        Me.txtCostEmployer.TabIndex = 1
        Me.txtCostEmployer.Text = "0.00"
        Me.txtCostEmployer.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtCostEmployer.TruncatePlaces = 0
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(24, 48)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(144, 20)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "Gross qualifying expenses"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtGrossExpense
        '
        Me.txtGrossExpense.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsRelocation1, "Relocation.GrossExpense"))
        Me.txtGrossExpense.DecimalPlaces = 2
        Me.txtGrossExpense.Location = New System.Drawing.Point(240, 48)
        Me.txtGrossExpense.MaxLength = 0
        Me.txtGrossExpense.maxValue = 9999999.99
        Me.txtGrossExpense.Name = "txtGrossExpense"
        Me.txtGrossExpense.TabIndex = 0
        Me.txtGrossExpense.Text = "0.00"
        Me.txtGrossExpense.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtGrossExpense.TruncatePlaces = 0
        '
        'txtQualBenefits
        '
        Me.txtQualBenefits.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsRelocation1, "Relocation.QualifyingExpenses"))
        Me.txtQualBenefits.DecimalPlaces = 2
        Me.txtQualBenefits.Location = New System.Drawing.Point(240, 176)
        Me.txtQualBenefits.MaxLength = 0
        Me.txtQualBenefits.maxValue = 9999999.99
        Me.txtQualBenefits.Name = "txtQualBenefits"
        Me.txtQualBenefits.TabIndex = 4
        Me.txtQualBenefits.Text = "0.00"
        Me.txtQualBenefits.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtQualBenefits.TruncatePlaces = 0
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(24, 176)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(200, 24)
        Me.Label5.TabIndex = 19
        Me.Label5.Text = "Qualifying expenses or benefits incurred before 2002-2003"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dgridReceipts
        '
        Me.dgridReceipts.CaptionVisible = False
        Me.dgridReceipts.DataMember = "Relocation"
        Me.dgridReceipts.DataSource = Me.DsRelocation1
        Me.dgridReceipts.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.dgridReceipts.Location = New System.Drawing.Point(8, 232)
        Me.dgridReceipts.Name = "dgridReceipts"
        Me.dgridReceipts.ReadOnly = True
        Me.dgridReceipts.Size = New System.Drawing.Size(56, 40)
        Me.dgridReceipts.TabIndex = 20
        Me.dgridReceipts.TableStyles.AddRange(New System.Windows.Forms.DataGridTableStyle() {Me.dgridstyleRelocation})
        Me.dgridReceipts.Visible = False
        '
        'dgridstyleRelocation
        '
        Me.dgridstyleRelocation.DataGrid = Me.dgridReceipts
        Me.dgridstyleRelocation.GridColumnStyles.AddRange(New System.Windows.Forms.DataGridColumnStyle() {Me.DataGridTextBoxRefence, Me.DataGridTextBoxGross, Me.DataGridTextBoxCostEmployer, Me.DataGridTextBoxcostEmployee})
        Me.dgridstyleRelocation.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.dgridstyleRelocation.MappingName = "Relocation"
        Me.dgridstyleRelocation.RowHeadersVisible = False
        '
        'DataGridTextBoxRefence
        '
        Me.DataGridTextBoxRefence.Format = ""
        Me.DataGridTextBoxRefence.FormatInfo = Nothing
        Me.DataGridTextBoxRefence.HeaderText = "Reference"
        Me.DataGridTextBoxRefence.MappingName = "Reference"
        Me.DataGridTextBoxRefence.Width = 70
        '
        'DataGridTextBoxGross
        '
        Me.DataGridTextBoxGross.Format = ""
        Me.DataGridTextBoxGross.FormatInfo = Nothing
        Me.DataGridTextBoxGross.HeaderText = "Gross"
        Me.DataGridTextBoxGross.MappingName = "GrossExpense"
        Me.DataGridTextBoxGross.Width = 60
        '
        'DataGridTextBoxCostEmployer
        '
        Me.DataGridTextBoxCostEmployer.Format = ""
        Me.DataGridTextBoxCostEmployer.FormatInfo = Nothing
        Me.DataGridTextBoxCostEmployer.HeaderText = "Cost to employer"
        Me.DataGridTextBoxCostEmployer.MappingName = "CostEmployer"
        Me.DataGridTextBoxCostEmployer.Width = 90
        '
        'DataGridTextBoxcostEmployee
        '
        Me.DataGridTextBoxcostEmployee.Format = ""
        Me.DataGridTextBoxcostEmployee.FormatInfo = Nothing
        Me.DataGridTextBoxcostEmployee.HeaderText = "Cost to employee"
        Me.DataGridTextBoxcostEmployee.MappingName = "CostEmployee"
        Me.DataGridTextBoxcostEmployee.Width = 95
        '
        'btnNew
        '
        Me.btnNew.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnNew.Location = New System.Drawing.Point(40, 232)
        Me.btnNew.Name = "btnNew"
        Me.btnNew.TabIndex = 21
        Me.btnNew.Text = "New"
        Me.btnNew.Visible = False
        '
        'btnDelete
        '
        Me.btnDelete.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnDelete.Location = New System.Drawing.Point(24, 232)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.TabIndex = 23
        Me.btnDelete.Text = "&Delete"
        Me.btnDelete.Visible = False
        '
        'daRelocation
        '
        Me.daRelocation.DeleteCommand = Me.OleDbDeleteCommand1
        Me.daRelocation.InsertCommand = Me.OleDbInsertCommand1
        Me.daRelocation.SelectCommand = Me.OleDbSelectCommand1
        Me.daRelocation.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "Relocation", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("ClientId", "ClientId"), New System.Data.Common.DataColumnMapping("CostEmployee", "CostEmployee"), New System.Data.Common.DataColumnMapping("CostEmployer", "CostEmployer"), New System.Data.Common.DataColumnMapping("GrossExpense", "GrossExpense"), New System.Data.Common.DataColumnMapping("QualifyingExpenses", "QualifyingExpenses"), New System.Data.Common.DataColumnMapping("Reference", "Reference"), New System.Data.Common.DataColumnMapping("CostAccommodation", "CostAccommodation"), New System.Data.Common.DataColumnMapping("TaxYear", "TaxYear")})})
        Me.daRelocation.UpdateCommand = Me.OleDbUpdateCommand1
        '
        'OleDbDeleteCommand1
        '
        Me.OleDbDeleteCommand1.CommandText = "DELETE FROM Relocation WHERE (Reference = ?) AND (CostAccommodation = ? OR ? IS " & _
            "NULL AND CostAccommodation IS NULL) AND (CostEmployee = ? OR ? IS NULL AND CostE" & _
            "mployee IS NULL) AND (CostEmployer = ? OR ? IS NULL AND CostEmployer IS NULL) AN" & _
            "D (GrossExpense = ? OR ? IS NULL AND GrossExpense IS NULL) AND (QualifyingExpens" & _
            "es = ? OR ? IS NULL AND QualifyingExpenses IS NULL)"
        Me.OleDbDeleteCommand1.Connection = Me.OleDbConnection1
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Reference", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "Reference", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_CostAccommodation", System.Data.OleDb.OleDbType.[Currency], 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "CostAccommodation", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_CostAccommodation1", System.Data.OleDb.OleDbType.[Currency], 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "CostAccommodation", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_CostEmployee", System.Data.OleDb.OleDbType.[Currency], 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "CostEmployee", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_CostEmployee1", System.Data.OleDb.OleDbType.[Currency], 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "CostEmployee", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_CostEmployer", System.Data.OleDb.OleDbType.[Currency], 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "CostEmployer", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_CostEmployer1", System.Data.OleDb.OleDbType.[Currency], 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "CostEmployer", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_GrossExpense", System.Data.OleDb.OleDbType.[Currency], 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "GrossExpense", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_GrossExpense1", System.Data.OleDb.OleDbType.[Currency], 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "GrossExpense", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_QualifyingExpenses", System.Data.OleDb.OleDbType.[Currency], 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "QualifyingExpenses", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_QualifyingExpenses1", System.Data.OleDb.OleDbType.[Currency], 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "QualifyingExpenses", System.Data.DataRowVersion.Original, Nothing))
        '
        'OleDbInsertCommand1
        '
        Me.OleDbInsertCommand1.CommandText = "INSERT INTO Relocation(ClientId, CostEmployee, CostEmployer, GrossExpense, Qualif" & _
            "yingExpenses, CostAccommodation, TaxYear) VALUES (?, ?, ?, ?, ?, ?, ?)"
        Me.OleDbInsertCommand1.Connection = Me.OleDbConnection1
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("ClientId", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "ClientId", System.Data.DataRowVersion.Current, Nothing))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("CostEmployee", System.Data.OleDb.OleDbType.[Currency], 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "CostEmployee", System.Data.DataRowVersion.Current, Nothing))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("CostEmployer", System.Data.OleDb.OleDbType.[Currency], 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "CostEmployer", System.Data.DataRowVersion.Current, Nothing))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("GrossExpense", System.Data.OleDb.OleDbType.[Currency], 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "GrossExpense", System.Data.DataRowVersion.Current, Nothing))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("QualifyingExpenses", System.Data.OleDb.OleDbType.[Currency], 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "QualifyingExpenses", System.Data.DataRowVersion.Current, Nothing))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("CostAccommodation", System.Data.OleDb.OleDbType.[Currency], 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "CostAccommodation", System.Data.DataRowVersion.Current, Nothing))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("TaxYear", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "TaxYear", System.Data.DataRowVersion.Current, Nothing))
        '
        'OleDbSelectCommand1
        '
        Me.OleDbSelectCommand1.CommandText = "SELECT ClientId, CostEmployee, CostEmployer, GrossExpense, QualifyingExpenses, Re" & _
            "ference, CostAccommodation, TaxYear FROM Relocation WHERE (Reference = ?)"
        Me.OleDbSelectCommand1.Connection = Me.OleDbConnection1
        Me.OleDbSelectCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Reference", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "Reference", System.Data.DataRowVersion.Current, Nothing))
        '
        'OleDbUpdateCommand1
        '
        Me.OleDbUpdateCommand1.CommandText = "UPDATE Relocation SET ClientId = ?, CostEmployee = ?, CostEmployer = ?, GrossExpe" & _
            "nse = ?, QualifyingExpenses = ?, CostAccommodation = ?, TaxYear = ? WHERE (Refere" & _
            "nce = ?) AND (CostAccommodation = ? OR ? IS NULL AND CostAccommodation IS NULL)" & _
            " AND (CostEmployee = ? OR ? IS NULL AND CostEmployee IS NULL) AND (CostEmployer " & _
            "= ? OR ? IS NULL AND CostEmployer IS NULL) AND (GrossExpense = ? OR ? IS NULL AN" & _
            "D GrossExpense IS NULL) AND (QualifyingExpenses = ? OR ? IS NULL AND QualifyingE" & _
            "xpenses IS NULL)"
        Me.OleDbUpdateCommand1.Connection = Me.OleDbConnection1
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("ClientId", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "ClientId", System.Data.DataRowVersion.Current, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("CostEmployee", System.Data.OleDb.OleDbType.[Currency], 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "CostEmployee", System.Data.DataRowVersion.Current, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("CostEmployer", System.Data.OleDb.OleDbType.[Currency], 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "CostEmployer", System.Data.DataRowVersion.Current, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("GrossExpense", System.Data.OleDb.OleDbType.[Currency], 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "GrossExpense", System.Data.DataRowVersion.Current, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("QualifyingExpenses", System.Data.OleDb.OleDbType.[Currency], 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "QualifyingExpenses", System.Data.DataRowVersion.Current, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("CostAccommodation", System.Data.OleDb.OleDbType.[Currency], 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "CostAccommodation", System.Data.DataRowVersion.Current, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("TaxYear", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "TaxYear", System.Data.DataRowVersion.Current, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Reference", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "Reference", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_CostAccommodation", System.Data.OleDb.OleDbType.[Currency], 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "CostAccommodation", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_CostAccommodation1", System.Data.OleDb.OleDbType.[Currency], 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "CostAccommodation", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_CostEmployee", System.Data.OleDb.OleDbType.[Currency], 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "CostEmployee", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_CostEmployee1", System.Data.OleDb.OleDbType.[Currency], 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "CostEmployee", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_CostEmployer", System.Data.OleDb.OleDbType.[Currency], 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "CostEmployer", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_CostEmployer1", System.Data.OleDb.OleDbType.[Currency], 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "CostEmployer", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_GrossExpense", System.Data.OleDb.OleDbType.[Currency], 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "GrossExpense", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_GrossExpense1", System.Data.OleDb.OleDbType.[Currency], 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "GrossExpense", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_QualifyingExpenses", System.Data.OleDb.OleDbType.[Currency], 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "QualifyingExpenses", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_QualifyingExpenses1", System.Data.OleDb.OleDbType.[Currency], 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "QualifyingExpenses", System.Data.DataRowVersion.Original, Nothing))
        '
        'txtEmployee
        '
        Me.txtEmployee.Location = New System.Drawing.Point(104, 12)
        Me.txtEmployee.Name = "txtEmployee"
        Me.txtEmployee.ReadOnly = True
        Me.txtEmployee.Size = New System.Drawing.Size(238, 20)
        Me.txtEmployee.TabIndex = 24
        Me.txtEmployee.TabStop = False
        Me.txtEmployee.Text = ""
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(24, 12)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(56, 20)
        Me.Label6.TabIndex = 25
        Me.Label6.Text = "Employee"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'stsBar
        '
        Me.stsBar.Location = New System.Drawing.Point(0, 255)
        Me.stsBar.Name = "stsBar"
        Me.stsBar.Size = New System.Drawing.Size(360, 24)
        Me.stsBar.TabIndex = 26
        '
        'epPaymentByEmployee
        '
        Me.epPaymentByEmployee.BlinkStyle = System.Windows.Forms.ErrorBlinkStyle.AlwaysBlink
        Me.epPaymentByEmployee.ContainerControl = Me
        Me.epPaymentByEmployee.DataMember = ""
        '
        'frmRelocation
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(360, 279)
        Me.Controls.Add(Me.stsBar)
        Me.Controls.Add(Me.txtEmployee)
        Me.Controls.Add(Me.txtQualBenefits)
        Me.Controls.Add(Me.txtGrossExpense)
        Me.Controls.Add(Me.txtCostAccom)
        Me.Controls.Add(Me.txtCostEmployee)
        Me.Controls.Add(Me.txtCostEmployer)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnNew)
        Me.Controls.Add(Me.dgridReceipts)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmRelocation"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Relocation expenses"
        CType(Me.DsRelocation1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgridReceipts, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
