Imports Brarozo.Cyvovan.Common
Imports Brarozo.Cyvovan.ClientMaintenance
Imports System.Data.OleDb

Partial Public Class Records
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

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

    Friend WithEvents lblMinus As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents OleDbDeleteCommand1 As System.Data.OleDb.OleDbCommand
    Friend WithEvents txtEmployee As System.Windows.Forms.TextBox
    Friend WithEvents txtTypeDescription As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents btnUpdate As System.Windows.Forms.Button
    Friend WithEvents OleDbUpdateCommand1 As System.Data.OleDb.OleDbCommand
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtNotes As System.Windows.Forms.TextBox
    Friend WithEvents txtCost As Brarozo.Cyvovan.Controls.Extended.MoneyBox
    Friend WithEvents OleDbInsertCommand1 As System.Data.OleDb.OleDbCommand
    Friend WithEvents txtAmountGood As Brarozo.Cyvovan.Controls.Extended.MoneyBox
    Friend WithEvents OleDbSelectCommand1 As System.Data.OleDb.OleDbCommand
    Friend WithEvents txtTotal As Brarozo.Cyvovan.Controls.Extended.MoneyBox
    Friend WithEvents grpBenefitType As System.Windows.Forms.GroupBox
    Friend WithEvents DataGridTableStyle1 As System.Windows.Forms.DataGridTableStyle
    Friend WithEvents btnType As System.Windows.Forms.Button
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents btnNew As System.Windows.Forms.Button
    Friend WithEvents DataGridTextBoxColumn5 As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents DataGridTextBoxColumn6 As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents DataGridTextBoxColumn2 As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents DataGridTextBoxColumn1 As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents lblFuelCharge As System.Windows.Forms.Label
    Friend WithEvents comboSubBenefit As System.Windows.Forms.ComboBox
    Friend WithEvents labelOfType As System.Windows.Forms.Label
    Friend WithEvents daBenefitDescription As System.Data.OleDb.OleDbDataAdapter
    Friend WithEvents OleDbConnectionBenefits As System.Data.OleDb.OleDbConnection
    Friend WithEvents daSubBenefits As System.Data.OleDb.OleDbDataAdapter
    Friend WithEvents txtFuelCharge As Brarozo.Cyvovan.Controls.Extended.MoneyBox
    Friend WithEvents OleDbSelectSubBenefits As System.Data.OleDb.OleDbCommand
    Friend WithEvents chkClass1A As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtReference As System.Windows.Forms.TextBox
    Friend WithEvents chkS198Claim As System.Windows.Forms.CheckBox
    Friend WithEvents grdRecords As System.Windows.Forms.DataGrid
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents lblEquals As System.Windows.Forms.Label
    Friend WithEvents OleDbSelectBenefitDescription As System.Data.OleDb.OleDbCommand
    Friend WithEvents daGeneralBenefits As System.Data.OleDb.OleDbDataAdapter
    Friend WithEvents lblTotal As System.Windows.Forms.Label
    Friend WithEvents lblMadeGood As System.Windows.Forms.Label
    Friend WithEvents lblCost As System.Windows.Forms.Label
    Friend WithEvents txtTypeID As Brarozo.Cyvovan.Controls.Extended.NumberBox
    Friend WithEvents DsBenefitRecords As Brarozo.Cyvovan.General.dsBenefitRecords
    Friend WithEvents chkTrading As System.Windows.Forms.CheckBox
    Friend WithEvents DataGridTextBoxColumn4 As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents lblTypeDescription As System.Windows.Forms.Label

#End Region

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Records))
        Me.daGeneralBenefits = New System.Data.OleDb.OleDbDataAdapter
        Me.OleDbDeleteCommand1 = New System.Data.OleDb.OleDbCommand
        Me.OleDbConnectionBenefits = New System.Data.OleDb.OleDbConnection
        Me.OleDbInsertCommand1 = New System.Data.OleDb.OleDbCommand
        Me.OleDbSelectCommand1 = New System.Data.OleDb.OleDbCommand
        Me.OleDbUpdateCommand1 = New System.Data.OleDb.OleDbCommand
        Me.DsBenefitRecords = New Brarozo.Cyvovan.General.dsBenefitRecords
        Me.grdRecords = New System.Windows.Forms.DataGrid
        Me.DataGridTableStyle1 = New System.Windows.Forms.DataGridTableStyle
        Me.DataGridTextBoxColumn1 = New System.Windows.Forms.DataGridTextBoxColumn
        Me.DataGridTextBoxColumn2 = New System.Windows.Forms.DataGridTextBoxColumn
        Me.DataGridTextBoxColumn4 = New System.Windows.Forms.DataGridTextBoxColumn
        Me.DataGridTextBoxColumn5 = New System.Windows.Forms.DataGridTextBoxColumn
        Me.DataGridTextBoxColumn6 = New System.Windows.Forms.DataGridTextBoxColumn
        Me.btnType = New System.Windows.Forms.Button
        Me.txtTypeID = New Brarozo.Cyvovan.Controls.Extended.NumberBox
        Me.txtTypeDescription = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblTypeDescription = New System.Windows.Forms.Label
        Me.btnAdd = New System.Windows.Forms.Button
        Me.btnUpdate = New System.Windows.Forms.Button
        Me.txtReference = New System.Windows.Forms.TextBox
        Me.btnNew = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtEmployee = New System.Windows.Forms.TextBox
        Me.grpBenefitType = New System.Windows.Forms.GroupBox
        Me.chkTrading = New System.Windows.Forms.CheckBox
        Me.comboSubBenefit = New System.Windows.Forms.ComboBox
        Me.labelOfType = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtNotes = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtCost = New Brarozo.Cyvovan.Controls.Extended.MoneyBox
        Me.txtAmountGood = New Brarozo.Cyvovan.Controls.Extended.MoneyBox
        Me.txtTotal = New Brarozo.Cyvovan.Controls.Extended.MoneyBox
        Me.lblTotal = New System.Windows.Forms.Label
        Me.lblMadeGood = New System.Windows.Forms.Label
        Me.lblCost = New System.Windows.Forms.Label
        Me.lblMinus = New System.Windows.Forms.Label
        Me.lblEquals = New System.Windows.Forms.Label
        Me.btnExit = New System.Windows.Forms.Button
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnDelete = New System.Windows.Forms.Button
        Me.daSubBenefits = New System.Data.OleDb.OleDbDataAdapter
        Me.OleDbSelectSubBenefits = New System.Data.OleDb.OleDbCommand
        Me.daBenefitDescription = New System.Data.OleDb.OleDbDataAdapter
        Me.OleDbSelectBenefitDescription = New System.Data.OleDb.OleDbCommand
        Me.chkS198Claim = New System.Windows.Forms.CheckBox
        Me.chkClass1A = New System.Windows.Forms.CheckBox
        Me.txtFuelCharge = New Brarozo.Cyvovan.Controls.Extended.MoneyBox
        Me.lblFuelCharge = New System.Windows.Forms.Label
        CType(Me.DsBenefitRecords, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdRecords, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpBenefitType.SuspendLayout()
        Me.SuspendLayout()
        '
        'daGeneralBenefits
        '
        Me.daGeneralBenefits.DeleteCommand = Me.OleDbDeleteCommand1
        Me.daGeneralBenefits.InsertCommand = Me.OleDbInsertCommand1
        Me.daGeneralBenefits.SelectCommand = Me.OleDbSelectCommand1
        Me.daGeneralBenefits.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "General", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("AmountGood", "AmountGood"), New System.Data.Common.DataColumnMapping("BenefitDescription", "BenefitDescription"), New System.Data.Common.DataColumnMapping("BenefitID", "BenefitID"), New System.Data.Common.DataColumnMapping("ClientID", "ClientID"), New System.Data.Common.DataColumnMapping("Cost", "Cost"), New System.Data.Common.DataColumnMapping("DescriptionText", "DescriptionText"), New System.Data.Common.DataColumnMapping("Reference", "Reference"), New System.Data.Common.DataColumnMapping("Total", "Total"), New System.Data.Common.DataColumnMapping("YesNo", "YesNo"), New System.Data.Common.DataColumnMapping("SubBenefitId", "SubBenefitId"), New System.Data.Common.DataColumnMapping("TaxYear", "TaxYear"), New System.Data.Common.DataColumnMapping("Trading", "Trading"), New System.Data.Common.DataColumnMapping("S198Claim", "S198Claim"), New System.Data.Common.DataColumnMapping("FuelCharge", "FuelCharge")})})
        Me.daGeneralBenefits.UpdateCommand = Me.OleDbUpdateCommand1
        '
        'OleDbDeleteCommand1
        '
        Me.OleDbDeleteCommand1.CommandText = "DELETE FROM [General] WHERE (Reference = ?) AND (AmountGood = ? OR ? IS NULL AND" & _
        " AmountGood IS NULL) AND (BenefitDescription = ? OR ? IS NULL AND BenefitDescrip" & _
        "tion IS NULL) AND (Cost = ? OR ? IS NULL AND Cost IS NULL) AND (DescriptionText " & _
        "= ? OR ? IS NULL AND DescriptionText IS NULL) AND (S198Claim = ?) AND (Total = ? " & _
        "OR ? IS NULL AND Total IS NULL) AND (Trading = ?) AND ([YesNo] = ?) AND (FuelChar" & _
        "ge = ? OR ? IS NULL AND FuelCharge IS NULL)"
        Me.OleDbDeleteCommand1.Connection = Me.OleDbConnectionBenefits
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Reference", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "Reference", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_AmountGood", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "AmountGood", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_AmountGood1", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "AmountGood", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_BenefitDescription", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BenefitDescription", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_BenefitDescription1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BenefitDescription", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Cost", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "Cost", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Cost1", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "Cost", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_DescriptionText", System.Data.OleDb.OleDbType.VarWChar, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DescriptionText", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_DescriptionText1", System.Data.OleDb.OleDbType.VarWChar, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DescriptionText", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_S198Claim", System.Data.OleDb.OleDbType.[Boolean], 2, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "S198Claim", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Total", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "Total", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Total1", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "Total", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Trading", System.Data.OleDb.OleDbType.[Boolean], 2, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Trading", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_YesNo", System.Data.OleDb.OleDbType.[Boolean], 2, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "YesNo", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_FuelCharge", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "FuelCharge", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_FuelCharge1", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "FuelCharge", System.Data.DataRowVersion.Original, Nothing))
        '
        'OleDbConnectionBenefits
        '
        '
        'OleDbInsertCommand1
        '
        Me.OleDbInsertCommand1.CommandText = "INSERT INTO [General] (AmountGood, BenefitDescription, BenefitID, ClientID, Cost," & _
        " DescriptionText, Total, [YesNo], SubBenefitId, TaxYear, Trading, S198Claim, Fuel" & _
        "Charge) VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?)"
        Me.OleDbInsertCommand1.Connection = Me.OleDbConnectionBenefits
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("AmountGood", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "AmountGood", System.Data.DataRowVersion.Current, Nothing))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("BenefitDescription", System.Data.OleDb.OleDbType.VarWChar, 50, "BenefitDescription"))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("BenefitID", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "BenefitID", System.Data.DataRowVersion.Current, Nothing))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("ClientID", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "ClientID", System.Data.DataRowVersion.Current, Nothing))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Cost", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "Cost", System.Data.DataRowVersion.Current, Nothing))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("DescriptionText", System.Data.OleDb.OleDbType.VarWChar, 0, "DescriptionText"))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Total", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "Total", System.Data.DataRowVersion.Current, Nothing))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("YesNo", System.Data.OleDb.OleDbType.[Boolean], 2, "YesNo"))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("SubBenefitId", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "SubBenefitId", System.Data.DataRowVersion.Current, Nothing))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("TaxYear", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "TaxYear", System.Data.DataRowVersion.Current, Nothing))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Trading", System.Data.OleDb.OleDbType.[Boolean], 2, "Trading"))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("S198Claim", System.Data.OleDb.OleDbType.[Boolean], 2, "S198Claim"))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("FuelCharge", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "FuelCharge", System.Data.DataRowVersion.Current, Nothing))
        '
        'OleDbSelectCommand1
        '
        Me.OleDbSelectCommand1.CommandText = "SELECT AmountGood, BenefitDescription, BenefitID, ClientID, Cost, DescriptionText" & _
        ", Reference, Total, [YesNo], SubBenefitId, TaxYear, Trading, S198Claim, FuelCharg" & _
        "e FROM [General] WHERE (Reference = ?)"
        Me.OleDbSelectCommand1.Connection = Me.OleDbConnectionBenefits
        Me.OleDbSelectCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Reference", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "Reference", System.Data.DataRowVersion.Current, Nothing))
        '
        'OleDbUpdateCommand1
        '
        Me.OleDbUpdateCommand1.CommandText = "UPDATE [General] SET AmountGood = ?, BenefitDescription = ?, BenefitID = ?, Clien" & _
        "tID = ?, Cost = ?, DescriptionText = ?, Total = ?, [YesNo] = ?, SubBenefitId = ?," & _
        " TaxYear = ?, Trading = ?, S198Claim = ?, FuelCharge = ? WHERE (Reference = ?) AN" & _
        "D (AmountGood = ? OR ? IS NULL AND AmountGood IS NULL) AND (BenefitDescription =" & _
        " ? OR ? IS NULL AND BenefitDescription IS NULL) AND (Cost = ? OR ? IS NULL AND C" & _
        "ost IS NULL) AND (DescriptionText = ? OR ? IS NULL AND DescriptionText IS NULL) " & _
        "AND (S198Claim = ?) AND (Total = ? OR ? IS NULL AND Total IS NULL) AND (Trading " & _
        "= ?) AND ([YesNo] = ?) AND (FuelCharge = ? OR ? IS NULL AND FuelCharge IS NULL)"
        Me.OleDbUpdateCommand1.Connection = Me.OleDbConnectionBenefits
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("AmountGood", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "AmountGood", System.Data.DataRowVersion.Current, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("BenefitDescription", System.Data.OleDb.OleDbType.VarWChar, 50, "BenefitDescription"))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("BenefitID", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "BenefitID", System.Data.DataRowVersion.Current, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("ClientID", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "ClientID", System.Data.DataRowVersion.Current, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Cost", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "Cost", System.Data.DataRowVersion.Current, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("DescriptionText", System.Data.OleDb.OleDbType.VarWChar, 0, "DescriptionText"))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Total", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "Total", System.Data.DataRowVersion.Current, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("YesNo", System.Data.OleDb.OleDbType.[Boolean], 2, "YesNo"))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("SubBenefitId", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "SubBenefitId", System.Data.DataRowVersion.Current, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("TaxYear", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "TaxYear", System.Data.DataRowVersion.Current, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Trading", System.Data.OleDb.OleDbType.[Boolean], 2, "Trading"))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("S198Claim", System.Data.OleDb.OleDbType.[Boolean], 2, "S198Claim"))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("FuelCharge", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "FuelCharge", System.Data.DataRowVersion.Current, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Reference", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "Reference", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_AmountGood", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "AmountGood", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_AmountGood1", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "AmountGood", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_BenefitDescription", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BenefitDescription", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_BenefitDescription1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BenefitDescription", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Cost", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "Cost", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Cost1", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "Cost", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_DescriptionText", System.Data.OleDb.OleDbType.VarWChar, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DescriptionText", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_DescriptionText1", System.Data.OleDb.OleDbType.VarWChar, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DescriptionText", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_S198Claim", System.Data.OleDb.OleDbType.[Boolean], 2, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "S198Claim", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Total", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "Total", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Total1", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "Total", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Trading", System.Data.OleDb.OleDbType.[Boolean], 2, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Trading", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_YesNo", System.Data.OleDb.OleDbType.[Boolean], 2, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "YesNo", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_FuelCharge", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "FuelCharge", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_FuelCharge1", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "FuelCharge", System.Data.DataRowVersion.Original, Nothing))
        '
        'DsBenefitRecords
        '
        Me.DsBenefitRecords.DataSetName = "dsBenefitRecords"
        Me.DsBenefitRecords.Locale = New System.Globalization.CultureInfo("en-GB")
        '
        'grdRecords
        '
        Me.grdRecords.AllowNavigation = False
        Me.grdRecords.AllowSorting = False
        Me.grdRecords.CaptionVisible = False
        Me.grdRecords.DataMember = ""
        Me.grdRecords.DataSource = Me.DsBenefitRecords.General
        Me.grdRecords.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.grdRecords.Location = New System.Drawing.Point(8, 224)
        Me.grdRecords.Name = "grdRecords"
        Me.grdRecords.ReadOnly = True
        Me.grdRecords.RowHeaderWidth = 20
        Me.grdRecords.Size = New System.Drawing.Size(104, 96)
        Me.grdRecords.TabIndex = 6
        Me.grdRecords.TableStyles.AddRange(New System.Windows.Forms.DataGridTableStyle() {Me.DataGridTableStyle1})
        Me.grdRecords.Visible = False
        '
        'DataGridTableStyle1
        '
        Me.DataGridTableStyle1.DataGrid = Me.grdRecords
        Me.DataGridTableStyle1.GridColumnStyles.AddRange(New System.Windows.Forms.DataGridColumnStyle() {Me.DataGridTextBoxColumn1, Me.DataGridTextBoxColumn2, Me.DataGridTextBoxColumn4, Me.DataGridTextBoxColumn5, Me.DataGridTextBoxColumn6})
        Me.DataGridTableStyle1.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridTableStyle1.MappingName = "General"
        Me.DataGridTableStyle1.RowHeadersVisible = False
        Me.DataGridTableStyle1.RowHeaderWidth = 20
        '
        'DataGridTextBoxColumn1
        '
        Me.DataGridTextBoxColumn1.Format = ""
        Me.DataGridTextBoxColumn1.FormatInfo = Nothing
        Me.DataGridTextBoxColumn1.HeaderText = "Benefit ID"
        Me.DataGridTextBoxColumn1.MappingName = "BenefitID"
        Me.DataGridTextBoxColumn1.Width = 70
        '
        'DataGridTextBoxColumn2
        '
        Me.DataGridTextBoxColumn2.Format = ""
        Me.DataGridTextBoxColumn2.FormatInfo = Nothing
        Me.DataGridTextBoxColumn2.HeaderText = "Description"
        Me.DataGridTextBoxColumn2.MappingName = "BenefitDescription"
        Me.DataGridTextBoxColumn2.Width = 230
        '
        'DataGridTextBoxColumn4
        '
        Me.DataGridTextBoxColumn4.Format = ""
        Me.DataGridTextBoxColumn4.FormatInfo = Nothing
        Me.DataGridTextBoxColumn4.HeaderText = "Cost"
        Me.DataGridTextBoxColumn4.MappingName = "Cost"
        Me.DataGridTextBoxColumn4.Width = 70
        '
        'DataGridTextBoxColumn5
        '
        Me.DataGridTextBoxColumn5.Format = ""
        Me.DataGridTextBoxColumn5.FormatInfo = Nothing
        Me.DataGridTextBoxColumn5.HeaderText = "Amount Good"
        Me.DataGridTextBoxColumn5.MappingName = "AmountGood"
        Me.DataGridTextBoxColumn5.Width = 75
        '
        'DataGridTextBoxColumn6
        '
        Me.DataGridTextBoxColumn6.Format = ""
        Me.DataGridTextBoxColumn6.FormatInfo = Nothing
        Me.DataGridTextBoxColumn6.HeaderText = "Total"
        Me.DataGridTextBoxColumn6.MappingName = "Total"
        Me.DataGridTextBoxColumn6.Width = 75
        '
        'btnType
        '
        Me.btnType.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnType.Location = New System.Drawing.Point(8, 30)
        Me.btnType.Name = "btnType"
        Me.btnType.Size = New System.Drawing.Size(80, 24)
        Me.btnType.TabIndex = 0
        Me.btnType.Text = "Benefit Type"
        Me.ToolTip1.SetToolTip(Me.btnType, "Select the Type of Benefit")
        '
        'txtTypeID
        '
        Me.txtTypeID.AcceptsReturn = True
        Me.txtTypeID.ErrorString = "Invalid number - must be numbers (1-9)"
        Me.txtTypeID.LeadingZeros = 0
        Me.txtTypeID.Location = New System.Drawing.Point(96, 32)
        Me.txtTypeID.MaxLength = 4
        Me.txtTypeID.Name = "txtTypeID"
        Me.txtTypeID.NullText = "0"
        Me.txtTypeID.Size = New System.Drawing.Size(80, 20)
        Me.txtTypeID.TabIndex = 1
        Me.txtTypeID.Text = "0"
        '
        'txtTypeDescription
        '
        Me.txtTypeDescription.Location = New System.Drawing.Point(184, 32)
        Me.txtTypeDescription.Name = "txtTypeDescription"
        Me.txtTypeDescription.ReadOnly = True
        Me.txtTypeDescription.Size = New System.Drawing.Size(184, 20)
        Me.txtTypeDescription.TabIndex = 3
        Me.txtTypeDescription.Text = ""
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(96, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(80, 16)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "Type"
        '
        'lblTypeDescription
        '
        Me.lblTypeDescription.Location = New System.Drawing.Point(184, 16)
        Me.lblTypeDescription.Name = "lblTypeDescription"
        Me.lblTypeDescription.Size = New System.Drawing.Size(80, 16)
        Me.lblTypeDescription.TabIndex = 6
        Me.lblTypeDescription.Text = "Description"
        '
        'btnAdd
        '
        Me.btnAdd.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnAdd.Location = New System.Drawing.Point(112, 272)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.TabIndex = 10
        Me.btnAdd.TabStop = False
        Me.btnAdd.Text = "&Add"
        Me.ToolTip1.SetToolTip(Me.btnAdd, "Copy the values above into the table below")
        Me.btnAdd.Visible = False
        '
        'btnUpdate
        '
        Me.btnUpdate.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnUpdate.Location = New System.Drawing.Point(378, 248)
        Me.btnUpdate.Name = "btnUpdate"
        Me.btnUpdate.TabIndex = 11
        Me.btnUpdate.Text = "&OK"
        Me.ToolTip1.SetToolTip(Me.btnUpdate, "Save changes (this cant be undone)")
        '
        'txtReference
        '
        Me.txtReference.Location = New System.Drawing.Point(426, 12)
        Me.txtReference.Name = "txtReference"
        Me.txtReference.ReadOnly = True
        Me.txtReference.Size = New System.Drawing.Size(104, 20)
        Me.txtReference.TabIndex = 9
        Me.txtReference.TabStop = False
        Me.txtReference.Text = ""
        '
        'btnNew
        '
        Me.btnNew.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnNew.Location = New System.Drawing.Point(112, 248)
        Me.btnNew.Name = "btnNew"
        Me.btnNew.TabIndex = 9
        Me.btnNew.Text = "&New"
        Me.ToolTip1.SetToolTip(Me.btnNew, "Create a new benefit record")
        Me.btnNew.Visible = False
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(354, 13)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(60, 16)
        Me.Label3.TabIndex = 11
        Me.Label3.Text = "Reference"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtEmployee
        '
        Me.txtEmployee.Location = New System.Drawing.Point(102, 12)
        Me.txtEmployee.Name = "txtEmployee"
        Me.txtEmployee.ReadOnly = True
        Me.txtEmployee.Size = New System.Drawing.Size(234, 20)
        Me.txtEmployee.TabIndex = 12
        Me.txtEmployee.TabStop = False
        Me.txtEmployee.Text = ""
        '
        'grpBenefitType
        '
        Me.grpBenefitType.Controls.Add(Me.chkTrading)
        Me.grpBenefitType.Controls.Add(Me.comboSubBenefit)
        Me.grpBenefitType.Controls.Add(Me.labelOfType)
        Me.grpBenefitType.Controls.Add(Me.txtTypeID)
        Me.grpBenefitType.Controls.Add(Me.txtTypeDescription)
        Me.grpBenefitType.Controls.Add(Me.btnType)
        Me.grpBenefitType.Controls.Add(Me.lblTypeDescription)
        Me.grpBenefitType.Controls.Add(Me.Label1)
        Me.grpBenefitType.Location = New System.Drawing.Point(8, 40)
        Me.grpBenefitType.Name = "grpBenefitType"
        Me.grpBenefitType.Size = New System.Drawing.Size(536, 64)
        Me.grpBenefitType.TabIndex = 0
        Me.grpBenefitType.TabStop = False
        Me.grpBenefitType.Text = "Benefit Type"
        '
        'chkTrading
        '
        Me.chkTrading.Location = New System.Drawing.Point(184, 32)
        Me.chkTrading.Name = "chkTrading"
        Me.chkTrading.Size = New System.Drawing.Size(144, 16)
        Me.chkTrading.TabIndex = 2
        Me.chkTrading.Text = "Trading organisation"
        Me.chkTrading.Visible = False
        '
        'comboSubBenefit
        '
        Me.comboSubBenefit.DataSource = Me.DsBenefitRecords.SubBenefit
        Me.comboSubBenefit.DisplayMember = "Description"
        Me.comboSubBenefit.Location = New System.Drawing.Point(384, 32)
        Me.comboSubBenefit.Name = "comboSubBenefit"
        Me.comboSubBenefit.Size = New System.Drawing.Size(136, 21)
        Me.comboSubBenefit.TabIndex = 4
        Me.comboSubBenefit.ValueMember = "SubBenefitId"
        Me.comboSubBenefit.Visible = False
        '
        'labelOfType
        '
        Me.labelOfType.Location = New System.Drawing.Point(384, 16)
        Me.labelOfType.Name = "labelOfType"
        Me.labelOfType.Size = New System.Drawing.Size(80, 16)
        Me.labelOfType.TabIndex = 7
        Me.labelOfType.Text = "Of type"
        Me.labelOfType.Visible = False
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(18, 13)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(72, 16)
        Me.Label7.TabIndex = 5
        Me.Label7.Text = "Employee"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtNotes
        '
        Me.txtNotes.Location = New System.Drawing.Point(8, 176)
        Me.txtNotes.Multiline = True
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtNotes.Size = New System.Drawing.Size(536, 56)
        Me.txtNotes.TabIndex = 9
        Me.txtNotes.Text = ""
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(8, 160)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(80, 16)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "Notes"
        '
        'txtCost
        '
        Me.txtCost.DecimalPlaces = 2
        Me.txtCost.Location = New System.Drawing.Point(176, 128)
        Me.txtCost.maxValue = 0
        Me.txtCost.Name = "txtCost"
        Me.txtCost.TabIndex = 6
        Me.txtCost.Text = "0.00"
        Me.txtCost.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtCost.TruncatePlaces = 0
        '
        'txtAmountGood
        '
        Me.txtAmountGood.DecimalPlaces = 2
        Me.txtAmountGood.Location = New System.Drawing.Point(312, 128)
        Me.txtAmountGood.maxValue = 0
        Me.txtAmountGood.Name = "txtAmountGood"
        Me.txtAmountGood.TabIndex = 7
        Me.txtAmountGood.Text = "0.00"
        Me.txtAmountGood.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtAmountGood.TruncatePlaces = 0
        '
        'txtTotal
        '
        Me.txtTotal.DecimalPlaces = 2
        Me.txtTotal.Location = New System.Drawing.Point(448, 128)
        Me.txtTotal.maxValue = 0
        Me.txtTotal.Name = "txtTotal"
        Me.txtTotal.ReadOnly = True
        Me.txtTotal.Size = New System.Drawing.Size(96, 20)
        Me.txtTotal.TabIndex = 8
        Me.txtTotal.TabStop = False
        Me.txtTotal.Text = "0.00"
        Me.txtTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtTotal.TruncatePlaces = 0
        '
        'lblTotal
        '
        Me.lblTotal.Location = New System.Drawing.Point(448, 112)
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.Size = New System.Drawing.Size(96, 16)
        Me.lblTotal.TabIndex = 22
        Me.lblTotal.Text = "Total"
        Me.lblTotal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMadeGood
        '
        Me.lblMadeGood.Location = New System.Drawing.Point(312, 112)
        Me.lblMadeGood.Name = "lblMadeGood"
        Me.lblMadeGood.Size = New System.Drawing.Size(96, 16)
        Me.lblMadeGood.TabIndex = 23
        Me.lblMadeGood.Text = "Made Good"
        Me.lblMadeGood.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblCost
        '
        Me.lblCost.Location = New System.Drawing.Point(176, 112)
        Me.lblCost.Name = "lblCost"
        Me.lblCost.Size = New System.Drawing.Size(96, 16)
        Me.lblCost.TabIndex = 24
        Me.lblCost.Text = "Cost"
        Me.lblCost.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMinus
        '
        Me.lblMinus.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMinus.Location = New System.Drawing.Point(288, 128)
        Me.lblMinus.Name = "lblMinus"
        Me.lblMinus.Size = New System.Drawing.Size(16, 24)
        Me.lblMinus.TabIndex = 25
        Me.lblMinus.Text = "-"
        Me.lblMinus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblEquals
        '
        Me.lblEquals.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEquals.Location = New System.Drawing.Point(424, 128)
        Me.lblEquals.Name = "lblEquals"
        Me.lblEquals.Size = New System.Drawing.Size(16, 24)
        Me.lblEquals.TabIndex = 26
        Me.lblEquals.Text = "="
        Me.lblEquals.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnExit
        '
        Me.btnExit.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnExit.Location = New System.Drawing.Point(468, 248)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.TabIndex = 12
        Me.btnExit.Text = "&Cancel"
        Me.ToolTip1.SetToolTip(Me.btnExit, "Cancel and discard any changes")
        '
        'btnDelete
        '
        Me.btnDelete.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnDelete.Location = New System.Drawing.Point(112, 224)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.TabIndex = 8
        Me.btnDelete.Text = "&Delete"
        Me.ToolTip1.SetToolTip(Me.btnDelete, "Delete a benefit record")
        Me.btnDelete.Visible = False
        '
        'daSubBenefits
        '
        Me.daSubBenefits.SelectCommand = Me.OleDbSelectSubBenefits
        Me.daSubBenefits.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "SubBenefit", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("BenefitId", "BenefitId"), New System.Data.Common.DataColumnMapping("Description", "Description"), New System.Data.Common.DataColumnMapping("SubBenefitId", "SubBenefitId")})})
        '
        'OleDbSelectSubBenefits
        '
        Me.OleDbSelectSubBenefits.CommandText = "SELECT BenefitId, Description, SubBenefitId FROM SubBenefit WHERE (BenefitId = ?)"
        Me.OleDbSelectSubBenefits.Connection = Me.OleDbConnectionBenefits
        Me.OleDbSelectSubBenefits.Parameters.Add(New System.Data.OleDb.OleDbParameter("BenefitId", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "BenefitId", System.Data.DataRowVersion.Current, Nothing))
        '
        'daBenefitDescription
        '
        Me.daBenefitDescription.SelectCommand = Me.OleDbSelectBenefitDescription
        Me.daBenefitDescription.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "BenefitDescription", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("Description", "Description"), New System.Data.Common.DataColumnMapping("ID", "ID")})})
        '
        'OleDbSelectBenefitDescription
        '
        Me.OleDbSelectBenefitDescription.CommandText = "SELECT Description, ID FROM BenefitDescription"
        Me.OleDbSelectBenefitDescription.Connection = Me.OleDbConnectionBenefits
        '
        'chkS198Claim
        '
        Me.chkS198Claim.Location = New System.Drawing.Point(16, 248)
        Me.chkS198Claim.Name = "chkS198Claim"
        Me.chkS198Claim.Size = New System.Drawing.Size(152, 16)
        Me.chkS198Claim.TabIndex = 10
        Me.chkS198Claim.Text = "s198 Claim"
        '
        'chkClass1A
        '
        Me.chkClass1A.Location = New System.Drawing.Point(16, 128)
        Me.chkClass1A.Name = "chkClass1A"
        Me.chkClass1A.Size = New System.Drawing.Size(152, 16)
        Me.chkClass1A.TabIndex = 5
        Me.chkClass1A.Text = "Class 1A"
        '
        'txtFuelCharge
        '
        Me.txtFuelCharge.DecimalPlaces = 2
        Me.txtFuelCharge.Location = New System.Drawing.Point(312, 132)
        Me.txtFuelCharge.maxValue = 0
        Me.txtFuelCharge.Name = "txtFuelCharge"
        Me.txtFuelCharge.TabIndex = 8
        Me.txtFuelCharge.Text = "0.00"
        Me.txtFuelCharge.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtFuelCharge.TruncatePlaces = 0
        Me.txtFuelCharge.Visible = False
        '
        'lblFuelCharge
        '
        Me.lblFuelCharge.Location = New System.Drawing.Point(324, 108)
        Me.lblFuelCharge.Name = "lblFuelCharge"
        Me.lblFuelCharge.Size = New System.Drawing.Size(96, 16)
        Me.lblFuelCharge.TabIndex = 28
        Me.lblFuelCharge.Text = "Fuel Charge"
        Me.lblFuelCharge.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblFuelCharge.Visible = False
        '
        'Records
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(552, 287)
        Me.Controls.Add(Me.chkClass1A)
        Me.Controls.Add(Me.chkS198Claim)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.lblEquals)
        Me.Controls.Add(Me.lblMinus)
        Me.Controls.Add(Me.lblCost)
        Me.Controls.Add(Me.lblMadeGood)
        Me.Controls.Add(Me.lblTotal)
        Me.Controls.Add(Me.txtTotal)
        Me.Controls.Add(Me.txtAmountGood)
        Me.Controls.Add(Me.txtCost)
        Me.Controls.Add(Me.txtNotes)
        Me.Controls.Add(Me.grpBenefitType)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.btnNew)
        Me.Controls.Add(Me.txtReference)
        Me.Controls.Add(Me.btnUpdate)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.grdRecords)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtEmployee)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.lblFuelCharge)
        Me.Controls.Add(Me.txtFuelCharge)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Records"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "General benefits"
        CType(Me.DsBenefitRecords, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdRecords, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpBenefitType.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
