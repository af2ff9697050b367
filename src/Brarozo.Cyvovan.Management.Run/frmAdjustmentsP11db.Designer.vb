<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAdjustmentsP11db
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

    Friend WithEvents groupEmployersDeclaration As System.Windows.Forms.GroupBox
    Friend WithEvents radioNoPayments As System.Windows.Forms.RadioButton
    Friend WithEvents radioAllPayments As System.Windows.Forms.RadioButton
    Friend WithEvents radioAlreadySent As System.Windows.Forms.RadioButton
    Friend WithEvents txtIROffice As Brarozo.Cyvovan.Controls.Extended.AlphaNumericCharBox
    Friend WithEvents dateSent As Brarozo.Cyvovan.Controls.Extended.DateTimePicker
    Friend WithEvents groupClass1AAdjust As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents txtAdjustmentRemovedDesc As Brarozo.Cyvovan.Controls.Extended.AlphaNumericCharBox
    Friend WithEvents txtAdjustmentAddedAmount As Brarozo.Cyvovan.Controls.Extended.MoneyBox
    Friend WithEvents txtAdjustmentAddedDesc As Brarozo.Cyvovan.Controls.Extended.AlphaNumericCharBox
    Friend WithEvents txtAdjustmentRemovedAmount As Brarozo.Cyvovan.Controls.Extended.MoneyBox
    Friend WithEvents daAdjustments As System.Data.OleDb.OleDbDataAdapter
    Friend WithEvents OleDbConnectionAdjustments As System.Data.OleDb.OleDbConnection
    Friend WithEvents DsAdjustments1 As Brarozo.Cyvovan.Management.Run.dsAdjustments
    Friend WithEvents labelSentOnDate As System.Windows.Forms.Label
    Friend WithEvents lableSentToIR As System.Windows.Forms.Label
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents gbIRAddress As System.Windows.Forms.GroupBox
    Friend WithEvents txtIRAddress As System.Windows.Forms.TextBox
    Friend WithEvents OleDbSelectCommand1 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbInsertCommand1 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbUpdateCommand1 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbDeleteCommand1 As System.Data.OleDb.OleDbCommand

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmAdjustmentsP11db))
        Me.groupEmployersDeclaration = New System.Windows.Forms.GroupBox
        Me.labelSentOnDate = New System.Windows.Forms.Label
        Me.radioAlreadySent = New System.Windows.Forms.RadioButton
        Me.radioAllPayments = New System.Windows.Forms.RadioButton
        Me.radioNoPayments = New System.Windows.Forms.RadioButton
        Me.dateSent = New Brarozo.Cyvovan.Controls.Extended.DateTimePicker
        Me.txtIROffice = New Brarozo.Cyvovan.Controls.Extended.AlphaNumericCharBox
        Me.lableSentToIR = New System.Windows.Forms.Label
        Me.DsAdjustments1 = New Brarozo.Cyvovan.Management.Run.dsAdjustments
        Me.groupClass1AAdjust = New System.Windows.Forms.GroupBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtAdjustmentRemovedDesc = New Brarozo.Cyvovan.Controls.Extended.AlphaNumericCharBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtAdjustmentAddedAmount = New Brarozo.Cyvovan.Controls.Extended.MoneyBox
        Me.txtAdjustmentAddedDesc = New Brarozo.Cyvovan.Controls.Extended.AlphaNumericCharBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtAdjustmentRemovedAmount = New Brarozo.Cyvovan.Controls.Extended.MoneyBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.btnOk = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.daAdjustments = New System.Data.OleDb.OleDbDataAdapter
        Me.OleDbDeleteCommand1 = New System.Data.OleDb.OleDbCommand
        Me.OleDbConnectionAdjustments = New System.Data.OleDb.OleDbConnection
        Me.OleDbInsertCommand1 = New System.Data.OleDb.OleDbCommand
        Me.OleDbSelectCommand1 = New System.Data.OleDb.OleDbCommand
        Me.OleDbUpdateCommand1 = New System.Data.OleDb.OleDbCommand
        Me.btnDelete = New System.Windows.Forms.Button
        Me.gbIRAddress = New System.Windows.Forms.GroupBox
        Me.txtIRAddress = New System.Windows.Forms.TextBox
        Me.groupEmployersDeclaration.SuspendLayout()
        CType(Me.DsAdjustments1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.groupClass1AAdjust.SuspendLayout()
        Me.gbIRAddress.SuspendLayout()
        Me.SuspendLayout()
        '
        'groupEmployersDeclaration
        '
        Me.groupEmployersDeclaration.Controls.Add(Me.labelSentOnDate)
        Me.groupEmployersDeclaration.Controls.Add(Me.radioAlreadySent)
        Me.groupEmployersDeclaration.Controls.Add(Me.radioAllPayments)
        Me.groupEmployersDeclaration.Controls.Add(Me.radioNoPayments)
        Me.groupEmployersDeclaration.Controls.Add(Me.dateSent)
        Me.groupEmployersDeclaration.Controls.Add(Me.txtIROffice)
        Me.groupEmployersDeclaration.Controls.Add(Me.lableSentToIR)
        Me.groupEmployersDeclaration.Location = New System.Drawing.Point(8, 120)
        Me.groupEmployersDeclaration.Name = "groupEmployersDeclaration"
        Me.groupEmployersDeclaration.Size = New System.Drawing.Size(360, 144)
        Me.groupEmployersDeclaration.TabIndex = 1
        Me.groupEmployersDeclaration.TabStop = False
        Me.groupEmployersDeclaration.Text = "Employer's Declaration"
        '
        'labelSentOnDate
        '
        Me.labelSentOnDate.Enabled = False
        Me.labelSentOnDate.Location = New System.Drawing.Point(240, 96)
        Me.labelSentOnDate.Name = "labelSentOnDate"
        Me.labelSentOnDate.Size = New System.Drawing.Size(56, 16)
        Me.labelSentOnDate.TabIndex = 4
        Me.labelSentOnDate.Text = "On"
        '
        'radioAlreadySent
        '
        Me.radioAlreadySent.Location = New System.Drawing.Point(8, 72)
        Me.radioAlreadySent.Name = "radioAlreadySent"
        Me.radioAlreadySent.Size = New System.Drawing.Size(304, 24)
        Me.radioAlreadySent.TabIndex = 2
        Me.radioAlreadySent.Text = "Forms already sent"
        '
        'radioAllPayments
        '
        Me.radioAllPayments.Location = New System.Drawing.Point(8, 48)
        Me.radioAllPayments.Name = "radioAllPayments"
        Me.radioAllPayments.Size = New System.Drawing.Size(304, 24)
        Me.radioAllPayments.TabIndex = 1
        Me.radioAllPayments.Text = "All P11D forms attached with P11D(b)"
        '
        'radioNoPayments
        '
        Me.radioNoPayments.Location = New System.Drawing.Point(8, 24)
        Me.radioNoPayments.Name = "radioNoPayments"
        Me.radioNoPayments.Size = New System.Drawing.Size(304, 24)
        Me.radioNoPayments.TabIndex = 0
        Me.radioNoPayments.Text = "No payments or benefits to be provided"
        '
        'dateSent
        '
        Me.dateSent.CustomFormat = "yyyy-MM-dd"
        Me.dateSent.DroppedDown = False
        Me.dateSent.Enabled = False
        Me.dateSent.FormatEx = Brarozo.Cyvovan.Controls.Extended.DateTimePicker.dtpCustomExtensions.CustomFormat
        Me.dateSent.LinkedTo = Nothing
        Me.dateSent.Location = New System.Drawing.Point(240, 112)
        Me.dateSent.Name = "dateSent"
        Me.dateSent.ReadOnly = False
        Me.dateSent.RunDate = New Date(2004, 2, 18, 9, 45, 59, 846)
        Me.dateSent.SelectionLength = 0
        Me.dateSent.SelectionStart = 0
        Me.dateSent.ShowButtons = True
        Me.dateSent.Size = New System.Drawing.Size(112, 20)
        Me.dateSent.TabIndex = 3
        Me.dateSent.Value = New Date(1753, 1, 1, 15, 8, 40, 119)
        '
        'txtIROffice
        '
        Me.txtIROffice.Enabled = False
        Me.txtIROffice.Location = New System.Drawing.Point(32, 112)
        Me.txtIROffice.MaxLength = 30
        Me.txtIROffice.Name = "txtIROffice"
        Me.txtIROffice.Size = New System.Drawing.Size(192, 20)
        Me.txtIROffice.TabIndex = 2
        Me.txtIROffice.Text = ""
        '
        'lableSentToIR
        '
        Me.lableSentToIR.Enabled = False
        Me.lableSentToIR.Location = New System.Drawing.Point(32, 96)
        Me.lableSentToIR.Name = "lableSentToIR"
        Me.lableSentToIR.Size = New System.Drawing.Size(200, 16)
        Me.lableSentToIR.TabIndex = 2
        Me.lableSentToIR.Text = "Sent to HM Revenue && Customs office"
        '
        'DsAdjustments1
        '
        Me.DsAdjustments1.DataSetName = "dsAdjustments"
        Me.DsAdjustments1.Locale = New System.Globalization.CultureInfo("en-GB")
        '
        'groupClass1AAdjust
        '
        Me.groupClass1AAdjust.Controls.Add(Me.Label6)
        Me.groupClass1AAdjust.Controls.Add(Me.txtAdjustmentRemovedDesc)
        Me.groupClass1AAdjust.Controls.Add(Me.Label5)
        Me.groupClass1AAdjust.Controls.Add(Me.txtAdjustmentAddedAmount)
        Me.groupClass1AAdjust.Controls.Add(Me.txtAdjustmentAddedDesc)
        Me.groupClass1AAdjust.Controls.Add(Me.Label4)
        Me.groupClass1AAdjust.Controls.Add(Me.txtAdjustmentRemovedAmount)
        Me.groupClass1AAdjust.Controls.Add(Me.Label1)
        Me.groupClass1AAdjust.Location = New System.Drawing.Point(8, 280)
        Me.groupClass1AAdjust.Name = "groupClass1AAdjust"
        Me.groupClass1AAdjust.Size = New System.Drawing.Size(360, 144)
        Me.groupClass1AAdjust.TabIndex = 2
        Me.groupClass1AAdjust.TabStop = False
        Me.groupClass1AAdjust.Text = "Adjustments to Class 1A NICs"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(248, 80)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(88, 16)
        Me.Label6.TabIndex = 15
        Me.Label6.Text = "Amount"
        '
        'txtAdjustmentRemovedDesc
        '
        Me.txtAdjustmentRemovedDesc.Location = New System.Drawing.Point(32, 96)
        Me.txtAdjustmentRemovedDesc.Name = "txtAdjustmentRemovedDesc"
        Me.txtAdjustmentRemovedDesc.Size = New System.Drawing.Size(200, 20)
        Me.txtAdjustmentRemovedDesc.TabIndex = 11
        Me.txtAdjustmentRemovedDesc.Text = ""
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(248, 24)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(96, 16)
        Me.Label5.TabIndex = 13
        Me.Label5.Text = "Amount"
        '
        'txtAdjustmentAddedAmount
        '
        Me.txtAdjustmentAddedAmount.DecimalPlaces = 2
        Me.txtAdjustmentAddedAmount.Location = New System.Drawing.Point(248, 40)
        Me.txtAdjustmentAddedAmount.maxValue = 0
        Me.txtAdjustmentAddedAmount.Name = "txtAdjustmentAddedAmount"
        Me.txtAdjustmentAddedAmount.Size = New System.Drawing.Size(88, 20)
        Me.txtAdjustmentAddedAmount.TabIndex = 10
        Me.txtAdjustmentAddedAmount.Text = "0.00"
        Me.txtAdjustmentAddedAmount.TruncatePlaces = 0
        '
        'txtAdjustmentAddedDesc
        '
        Me.txtAdjustmentAddedDesc.Location = New System.Drawing.Point(32, 40)
        Me.txtAdjustmentAddedDesc.Name = "txtAdjustmentAddedDesc"
        Me.txtAdjustmentAddedDesc.Size = New System.Drawing.Size(200, 20)
        Me.txtAdjustmentAddedDesc.TabIndex = 9
        Me.txtAdjustmentAddedDesc.Text = ""
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(8, 80)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(128, 16)
        Me.Label4.TabIndex = 11
        Me.Label4.Text = "Amount to be removed"
        '
        'txtAdjustmentRemovedAmount
        '
        Me.txtAdjustmentRemovedAmount.DecimalPlaces = 2
        Me.txtAdjustmentRemovedAmount.Location = New System.Drawing.Point(248, 96)
        Me.txtAdjustmentRemovedAmount.maxValue = 0
        Me.txtAdjustmentRemovedAmount.Name = "txtAdjustmentRemovedAmount"
        Me.txtAdjustmentRemovedAmount.Size = New System.Drawing.Size(88, 20)
        Me.txtAdjustmentRemovedAmount.TabIndex = 13
        Me.txtAdjustmentRemovedAmount.Text = "0.00"
        Me.txtAdjustmentRemovedAmount.TruncatePlaces = 0
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(128, 16)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "Amount to be included"
        '
        'btnOk
        '
        Me.btnOk.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOk.Location = New System.Drawing.Point(192, 440)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.TabIndex = 4
        Me.btnOk.Text = "&OK"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(288, 440)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 5
        Me.btnCancel.Text = "&Cancel"
        '
        'daAdjustments
        '
        Me.daAdjustments.DeleteCommand = Me.OleDbDeleteCommand1
        Me.daAdjustments.InsertCommand = Me.OleDbInsertCommand1
        Me.daAdjustments.SelectCommand = Me.OleDbSelectCommand1
        Me.daAdjustments.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "NICAdjustments", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("AllPayments", "AllPayments"), New System.Data.Common.DataColumnMapping("AlreadySent", "AlreadySent"), New System.Data.Common.DataColumnMapping("NICAdjustmentAddedAmount", "NICAdjustmentAddedAmount"), New System.Data.Common.DataColumnMapping("ClientID", "ClientID"), New System.Data.Common.DataColumnMapping("NICAdjustmentAddedDesc", "NICAdjustmentAddedDesc"), New System.Data.Common.DataColumnMapping("NICAdjustmentRemovedAmount", "NICAdjustmentRemovedAmount"), New System.Data.Common.DataColumnMapping("NICAdjustmentRemovedDesc", "NICAdjustmentRemovedDesc"), New System.Data.Common.DataColumnMapping("NoPayments", "NoPayments"), New System.Data.Common.DataColumnMapping("SentOn", "SentOn"), New System.Data.Common.DataColumnMapping("SentToIROffice", "SentToIROffice"), New System.Data.Common.DataColumnMapping("IRAddress", "IRAddress")})})
        Me.daAdjustments.UpdateCommand = Me.OleDbUpdateCommand1
        '
        'OleDbDeleteCommand1
        '
        Me.OleDbDeleteCommand1.CommandText = "DELETE FROM NICAdjustments WHERE (ClientID = ?) AND (AllPayments = ?) AND (Alrea" & _
            "dySent = ?) AND (IRAddress = ? OR ? IS NULL AND IRAddress IS NULL) AND (NICAdjus" & _
            "tmentAddedAmount = ? OR ? IS NULL AND NICAdjustmentAddedAmount IS NULL) AND (NIC" & _
            "AdjustmentAddedDesc = ? OR ? IS NULL AND NICAdjustmentAddedDesc IS NULL) AND (NI" & _
            "CAdjustmentRemovedAmount = ? OR ? IS NULL AND NICAdjustmentRemovedAmount IS NULL" & _
            ") AND (NICAdjustmentRemovedDesc = ? OR ? IS NULL AND NICAdjustmentRemovedDesc IS" & _
            " NULL) AND (NoPayments = ?) AND (SentOn = ? OR ? IS NULL AND SentOn IS NULL) AND" & _
            " (SentToIROffice = ? OR ? IS NULL AND SentToIROffice IS NULL)"
        Me.OleDbDeleteCommand1.Connection = Me.OleDbConnectionAdjustments
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_ClientID", System.Data.OleDb.OleDbType.Integer, 0, System.Data.ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "ClientID", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_AllPayments", System.Data.OleDb.OleDbType.Boolean, 2, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AllPayments", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_AlreadySent", System.Data.OleDb.OleDbType.Boolean, 2, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AlreadySent", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_IRAddress", System.Data.OleDb.OleDbType.VarWChar, 255, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IRAddress", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_IRAddress1", System.Data.OleDb.OleDbType.VarWChar, 255, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IRAddress", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_NICAdjustmentAddedAmount", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "NICAdjustmentAddedAmount", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_NICAdjustmentAddedAmount1", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "NICAdjustmentAddedAmount", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_NICAdjustmentAddedDesc", System.Data.OleDb.OleDbType.VarWChar, 255, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "NICAdjustmentAddedDesc", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_NICAdjustmentAddedDesc1", System.Data.OleDb.OleDbType.VarWChar, 255, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "NICAdjustmentAddedDesc", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_NICAdjustmentRemovedAmount", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "NICAdjustmentRemovedAmount", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_NICAdjustmentRemovedAmount1", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "NICAdjustmentRemovedAmount", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_NICAdjustmentRemovedDesc", System.Data.OleDb.OleDbType.VarWChar, 255, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "NICAdjustmentRemovedDesc", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_NICAdjustmentRemovedDesc1", System.Data.OleDb.OleDbType.VarWChar, 255, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "NICAdjustmentRemovedDesc", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_NoPayments", System.Data.OleDb.OleDbType.Boolean, 2, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "NoPayments", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_SentOn", System.Data.OleDb.OleDbType.DBDate, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SentOn", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_SentOn1", System.Data.OleDb.OleDbType.DBDate, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SentOn", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_SentToIROffice", System.Data.OleDb.OleDbType.VarWChar, 255, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SentToIROffice", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_SentToIROffice1", System.Data.OleDb.OleDbType.VarWChar, 255, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SentToIROffice", System.Data.DataRowVersion.Original, Nothing))
        '
        'OleDbConnectionAdjustments
        '
        Me.OleDbConnectionAdjustments.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Password="""";User ID=Admin;Data Source=C:\Docume" & _
            "nts and Settings\devuser\My Documents\Visual Studio Projects\P11D\bin\data\P11d.mdb;M" & _
            "ode=Share Deny None;Extended Properties="""";Jet OLEDB:System database="""";Jet OLE" & _
            "DB:Registry Path="""";Jet OLEDB:Database Password="""";Jet OLEDB:Engine Type=5;Jet O" & _
            "LEDB:Database Locking Mode=1;Jet OLEDB:Global Partial Bulk Ops=2;Jet OLEDB:Global" & _
            " Bulk Transactions=1;Jet OLEDB:New Database Password="""";Jet OLEDB:Create System " & _
            "Database=False;Jet OLEDB:Encrypt Database=False;Jet OLEDB:Don't Copy Locale on Co" & _
            "mpact=False;Jet OLEDB:Compact Without Replica Repair=False;Jet OLEDB:SFP=False"
        '
        'OleDbInsertCommand1
        '
        Me.OleDbInsertCommand1.CommandText = "INSERT INTO NICAdjustments(AllPayments, AlreadySent, NICAdjustmentAddedAmount, Cl" & _
            "ientID, NICAdjustmentAddedDesc, NICAdjustmentRemovedAmount, NICAdjustmentRemoved" & _
            "Desc, NoPayments, SentOn, SentToIROffice, IRAddress) VALUES (?, ?, ?, ?, ?, ?, ?," & _
            " ?, ?, ?, ?)"
        Me.OleDbInsertCommand1.Connection = Me.OleDbConnectionAdjustments
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("AllPayments", System.Data.OleDb.OleDbType.Boolean, 2, "AllPayments"))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("AlreadySent", System.Data.OleDb.OleDbType.Boolean, 2, "AlreadySent"))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("NICAdjustmentAddedAmount", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "NICAdjustmentAddedAmount", System.Data.DataRowVersion.Current, Nothing))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("ClientID", System.Data.OleDb.OleDbType.Integer, 0, System.Data.ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "ClientID", System.Data.DataRowVersion.Current, Nothing))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("NICAdjustmentAddedDesc", System.Data.OleDb.OleDbType.VarWChar, 255, "NICAdjustmentAddedDesc"))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("NICAdjustmentRemovedAmount", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "NICAdjustmentRemovedAmount", System.Data.DataRowVersion.Current, Nothing))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("NICAdjustmentRemovedDesc", System.Data.OleDb.OleDbType.VarWChar, 255, "NICAdjustmentRemovedDesc"))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("NoPayments", System.Data.OleDb.OleDbType.Boolean, 2, "NoPayments"))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("SentOn", System.Data.OleDb.OleDbType.DBDate, 0, "SentOn"))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("SentToIROffice", System.Data.OleDb.OleDbType.VarWChar, 255, "SentToIROffice"))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("IRAddress", System.Data.OleDb.OleDbType.VarWChar, 255, "IRAddress"))
        '
        'OleDbSelectCommand1
        '
        Me.OleDbSelectCommand1.CommandText = "SELECT AllPayments, AlreadySent, NICAdjustmentAddedAmount, ClientID, NICAdjustmen" & _
            "tAddedDesc, NICAdjustmentRemovedAmount, NICAdjustmentRemovedDesc, NoPayments, Se" & _
            "ntOn, SentToIROffice, IRAddress FROM NICAdjustments WHERE (ClientID = ?)"
        Me.OleDbSelectCommand1.Connection = Me.OleDbConnectionAdjustments
        Me.OleDbSelectCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("ClientID", System.Data.OleDb.OleDbType.Integer, 0, System.Data.ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "ClientID", System.Data.DataRowVersion.Current, Nothing))
        '
        'OleDbUpdateCommand1
        '
        Me.OleDbUpdateCommand1.CommandText = "UPDATE NICAdjustments SET AllPayments = ?, AlreadySent = ?, NICAdjustmentAddedAmo" & _
            "unt = ?, ClientID = ?, NICAdjustmentAddedDesc = ?, NICAdjustmentRemovedAmount = " & _
            "?, NICAdjustmentRemovedDesc = ?, NoPayments = ?, SentOn = ?, SentToIROffice = ?," & _
            " IRAddress = ? WHERE (ClientID = ?) AND (AllPayments = ?) AND (AlreadySent = ?) " & _
            "AND (IRAddress = ? OR ? IS NULL AND IRAddress IS NULL) AND (NICAdjustmentAddedAm" & _
            "ount = ? OR ? IS NULL AND NICAdjustmentAddedAmount IS NULL) AND (NICAdjustmentAd" & _
            "dedDesc = ? OR ? IS NULL AND NICAdjustmentAddedDesc IS NULL) AND (NICAdjustmentRe" & _
            "movedAmount = ? OR ? IS NULL AND NICAdjustmentRemovedAmount IS NULL) AND (NICAdju" & _
            "stmentRemovedDesc = ? OR ? IS NULL AND NICAdjustmentRemovedDesc IS NULL) AND (NoP" & _
            "ayments = ?) AND (SentOn = ? OR ? IS NULL AND SentOn IS NULL) AND (SentToIROffice" & _
            " = ? OR ? IS NULL AND SentToIROffice IS NULL)"
        Me.OleDbUpdateCommand1.Connection = Me.OleDbConnectionAdjustments
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("AllPayments", System.Data.OleDb.OleDbType.Boolean, 2, "AllPayments"))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("AlreadySent", System.Data.OleDb.OleDbType.Boolean, 2, "AlreadySent"))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("NICAdjustmentAddedAmount", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "NICAdjustmentAddedAmount", System.Data.DataRowVersion.Current, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("ClientID", System.Data.OleDb.OleDbType.Integer, 0, System.Data.ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "ClientID", System.Data.DataRowVersion.Current, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("NICAdjustmentAddedDesc", System.Data.OleDb.OleDbType.VarWChar, 255, "NICAdjustmentAddedDesc"))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("NICAdjustmentRemovedAmount", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "NICAdjustmentRemovedAmount", System.Data.DataRowVersion.Current, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("NICAdjustmentRemovedDesc", System.Data.OleDb.OleDbType.VarWChar, 255, "NICAdjustmentRemovedDesc"))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("NoPayments", System.Data.OleDb.OleDbType.Boolean, 2, "NoPayments"))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("SentOn", System.Data.OleDb.OleDbType.DBDate, 0, "SentOn"))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("SentToIROffice", System.Data.OleDb.OleDbType.VarWChar, 255, "SentToIROffice"))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("IRAddress", System.Data.OleDb.OleDbType.VarWChar, 255, "IRAddress"))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_ClientID", System.Data.OleDb.OleDbType.Integer, 0, System.Data.ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "ClientID", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_AllPayments", System.Data.OleDb.OleDbType.Boolean, 2, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AllPayments", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_AlreadySent", System.Data.OleDb.OleDbType.Boolean, 2, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AlreadySent", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_IRAddress", System.Data.OleDb.OleDbType.VarWChar, 255, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IRAddress", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_IRAddress1", System.Data.OleDb.OleDbType.VarWChar, 255, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IRAddress", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_NICAdjustmentAddedAmount", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "NICAdjustmentAddedAmount", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_NICAdjustmentAddedAmount1", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "NICAdjustmentAddedAmount", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_NICAdjustmentAddedDesc", System.Data.OleDb.OleDbType.VarWChar, 255, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "NICAdjustmentAddedDesc", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_NICAdjustmentAddedDesc1", System.Data.OleDb.OleDbType.VarWChar, 255, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "NICAdjustmentAddedDesc", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_NICAdjustmentRemovedAmount", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "NICAdjustmentRemovedAmount", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_NICAdjustmentRemovedAmount1", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(0, Byte), "NICAdjustmentRemovedAmount", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_NICAdjustmentRemovedDesc", System.Data.OleDb.OleDbType.VarWChar, 255, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "NICAdjustmentRemovedDesc", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_NICAdjustmentRemovedDesc1", System.Data.OleDb.OleDbType.VarWChar, 255, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "NICAdjustmentRemovedDesc", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_NoPayments", System.Data.OleDb.OleDbType.Boolean, 2, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "NoPayments", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_SentOn", System.Data.OleDb.OleDbType.DBDate, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SentOn", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_SentOn1", System.Data.OleDb.OleDbType.DBDate, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SentOn", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_SentToIROffice", System.Data.OleDb.OleDbType.VarWChar, 255, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SentToIROffice", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_SentToIROffice1", System.Data.OleDb.OleDbType.VarWChar, 255, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SentToIROffice", System.Data.DataRowVersion.Original, Nothing))
        '
        'btnDelete
        '
        Me.btnDelete.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnDelete.Location = New System.Drawing.Point(96, 440)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.TabIndex = 3
        Me.btnDelete.Text = "&Delete"
        '
        'gbIRAddress
        '
        Me.gbIRAddress.Controls.Add(Me.txtIRAddress)
        Me.gbIRAddress.Location = New System.Drawing.Point(8, 8)
        Me.gbIRAddress.Name = "gbIRAddress"
        Me.gbIRAddress.Size = New System.Drawing.Size(360, 100)
        Me.gbIRAddress.TabIndex = 0
        Me.gbIRAddress.TabStop = False
        Me.gbIRAddress.Text = "HM Revenue && Customs Return Address"
        '
        'txtIRAddress
        '
        Me.txtIRAddress.Location = New System.Drawing.Point(8, 24)
        Me.txtIRAddress.Multiline = True
        Me.txtIRAddress.Name = "txtIRAddress"
        Me.txtIRAddress.Size = New System.Drawing.Size(336, 64)
        Me.txtIRAddress.TabIndex = 0
        Me.txtIRAddress.Text = ""
        '
        'frmAdjustmentsP11db
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(376, 479)
        Me.Controls.Add(Me.gbIRAddress)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOk)
        Me.Controls.Add(Me.groupEmployersDeclaration)
        Me.Controls.Add(Me.groupClass1AAdjust)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAdjustmentsP11db"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Adjustments  to P11D(b)"
        Me.groupEmployersDeclaration.ResumeLayout(False)
        CType(Me.DsAdjustments1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.groupClass1AAdjust.ResumeLayout(False)
        Me.gbIRAddress.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
