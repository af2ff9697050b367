Partial Class frmAllocation
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents tabAllocate As System.Windows.Forms.TabControl
    Friend WithEvents txtClientId As Brarozo.Cyvovan.Controls.Extended.NumberBox
    Friend WithEvents txtClient As System.Windows.Forms.TextBox
    Friend WithEvents btnClient As System.Windows.Forms.Button
    Friend WithEvents lblMakeModel As System.Windows.Forms.Label
    Friend WithEvents lblInstructions As System.Windows.Forms.Label
    Friend WithEvents cboRegNo As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cboClients As System.Windows.Forms.ComboBox
    Friend WithEvents dtpReplaced As Brarozo.Cyvovan.Controls.Extended.DateTimePicker
    Friend WithEvents lblDateReplaced As System.Windows.Forms.Label
    Friend WithEvents lblDateWithdraw As System.Windows.Forms.Label
    Friend WithEvents lblReplacing As System.Windows.Forms.Label
    Friend WithEvents dtpDateWithdraw As Brarozo.Cyvovan.Controls.Extended.DateTimePicker
    Friend WithEvents rdoWithdraw As System.Windows.Forms.RadioButton
    Friend WithEvents rdoSecondCar As System.Windows.Forms.RadioButton
    Friend WithEvents rdoEarning As System.Windows.Forms.RadioButton
    Friend WithEvents rdoReplacing As System.Windows.Forms.RadioButton
    Friend WithEvents txtDateAvail As Brarozo.Cyvovan.Controls.Extended.DateTimePicker
    Friend WithEvents cboPayForFuel As System.Windows.Forms.ComboBox
    Friend WithEvents cboPrivateUse As System.Windows.Forms.ComboBox
    Friend WithEvents lblPayForFuel As System.Windows.Forms.Label
    Friend WithEvents lblPrivateUse As System.Windows.Forms.Label
    Friend WithEvents cboPaymentFreq As System.Windows.Forms.ComboBox
    Friend WithEvents txtSumPrivate As Brarozo.Cyvovan.Controls.Extended.MoneyBox
    Friend WithEvents txtContribution As Brarozo.Cyvovan.Controls.Extended.MoneyBox
    Friend WithEvents lblPaymentFreq As System.Windows.Forms.Label
    Friend WithEvents lblSumPrivate As System.Windows.Forms.Label
    Friend WithEvents lblContribution As System.Windows.Forms.Label
    Friend WithEvents lblFirstAvailable As System.Windows.Forms.Label
    Friend WithEvents lblMileage As System.Windows.Forms.Label
    Friend WithEvents cboMileage As System.Windows.Forms.ComboBox
    Friend WithEvents btnFinish As System.Windows.Forms.Button
    Friend WithEvents btnNext As System.Windows.Forms.Button
    Friend WithEvents btnPrevious As System.Windows.Forms.Button
    Friend WithEvents tpEmployee As System.Windows.Forms.TabPage
    Friend WithEvents tpReason As System.Windows.Forms.TabPage
    Friend WithEvents tpUsage As System.Windows.Forms.TabPage
    Friend WithEvents cboReplacing As System.Windows.Forms.ComboBox
    Friend WithEvents txtFuelWithdrawn As Brarozo.Cyvovan.Controls.Extended.DateTimePicker
    Friend WithEvents lblFuelWithdrawn As System.Windows.Forms.Label
    Friend WithEvents rdoNew As System.Windows.Forms.RadioButton
    Friend WithEvents txtAdditionalDays As Brarozo.Cyvovan.Controls.Extended.NumberBox
    Friend WithEvents lblAdditionalDays As System.Windows.Forms.Label
    Friend WithEvents dtpReinstated As Brarozo.Cyvovan.Controls.Extended.DateTimePicker
    Friend WithEvents lblReinstated As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtAccessories As Brarozo.Cyvovan.Controls.Extended.MoneyBox
    Friend WithEvents lblAccessories As System.Windows.Forms.Label

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmAllocation))
        Me.btnCancel = New System.Windows.Forms.Button
        Me.tabAllocate = New System.Windows.Forms.TabControl
        Me.tpEmployee = New System.Windows.Forms.TabPage
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtClientId = New Brarozo.Cyvovan.Controls.Extended.NumberBox
        Me.txtClient = New System.Windows.Forms.TextBox
        Me.btnClient = New System.Windows.Forms.Button
        Me.lblMakeModel = New System.Windows.Forms.Label
        Me.lblInstructions = New System.Windows.Forms.Label
        Me.cboRegNo = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.cboClients = New System.Windows.Forms.ComboBox
        Me.tpReason = New System.Windows.Forms.TabPage
        Me.rdoNew = New System.Windows.Forms.RadioButton
        Me.dtpReplaced = New Brarozo.Cyvovan.Controls.Extended.DateTimePicker
        Me.lblDateReplaced = New System.Windows.Forms.Label
        Me.lblDateWithdraw = New System.Windows.Forms.Label
        Me.lblReplacing = New System.Windows.Forms.Label
        Me.dtpDateWithdraw = New Brarozo.Cyvovan.Controls.Extended.DateTimePicker
        Me.cboReplacing = New System.Windows.Forms.ComboBox
        Me.rdoWithdraw = New System.Windows.Forms.RadioButton
        Me.rdoSecondCar = New System.Windows.Forms.RadioButton
        Me.rdoEarning = New System.Windows.Forms.RadioButton
        Me.rdoReplacing = New System.Windows.Forms.RadioButton
        Me.tpUsage = New System.Windows.Forms.TabPage
        Me.txtAccessories = New Brarozo.Cyvovan.Controls.Extended.MoneyBox
        Me.lblAccessories = New System.Windows.Forms.Label
        Me.txtAdditionalDays = New Brarozo.Cyvovan.Controls.Extended.NumberBox
        Me.lblAdditionalDays = New System.Windows.Forms.Label
        Me.dtpReinstated = New Brarozo.Cyvovan.Controls.Extended.DateTimePicker
        Me.lblReinstated = New System.Windows.Forms.Label
        Me.txtFuelWithdrawn = New Brarozo.Cyvovan.Controls.Extended.DateTimePicker
        Me.lblFuelWithdrawn = New System.Windows.Forms.Label
        Me.txtDateAvail = New Brarozo.Cyvovan.Controls.Extended.DateTimePicker
        Me.cboPayForFuel = New System.Windows.Forms.ComboBox
        Me.cboPrivateUse = New System.Windows.Forms.ComboBox
        Me.lblPayForFuel = New System.Windows.Forms.Label
        Me.lblPrivateUse = New System.Windows.Forms.Label
        Me.cboPaymentFreq = New System.Windows.Forms.ComboBox
        Me.txtSumPrivate = New Brarozo.Cyvovan.Controls.Extended.MoneyBox
        Me.txtContribution = New Brarozo.Cyvovan.Controls.Extended.MoneyBox
        Me.lblPaymentFreq = New System.Windows.Forms.Label
        Me.lblSumPrivate = New System.Windows.Forms.Label
        Me.lblContribution = New System.Windows.Forms.Label
        Me.lblFirstAvailable = New System.Windows.Forms.Label
        Me.lblMileage = New System.Windows.Forms.Label
        Me.cboMileage = New System.Windows.Forms.ComboBox
        Me.btnFinish = New System.Windows.Forms.Button
        Me.btnNext = New System.Windows.Forms.Button
        Me.btnPrevious = New System.Windows.Forms.Button
        Me.tabAllocate.SuspendLayout()
        Me.tpEmployee.SuspendLayout()
        Me.tpReason.SuspendLayout()
        Me.tpUsage.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(136, 352)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 9
        Me.btnCancel.Text = "&Cancel"
        '
        'tabAllocate
        '
        Me.tabAllocate.Controls.Add(Me.tpEmployee)
        Me.tabAllocate.Controls.Add(Me.tpReason)
        Me.tabAllocate.Controls.Add(Me.tpUsage)
        Me.tabAllocate.Location = New System.Drawing.Point(8, -24)
        Me.tabAllocate.Name = "tabAllocate"
        Me.tabAllocate.SelectedIndex = 0
        Me.tabAllocate.Size = New System.Drawing.Size(472, 368)
        Me.tabAllocate.TabIndex = 0
        '
        'tpEmployee
        '
        Me.tpEmployee.Controls.Add(Me.Label3)
        Me.tpEmployee.Controls.Add(Me.txtClientId)
        Me.tpEmployee.Controls.Add(Me.txtClient)
        Me.tpEmployee.Controls.Add(Me.btnClient)
        Me.tpEmployee.Controls.Add(Me.lblMakeModel)
        Me.tpEmployee.Controls.Add(Me.lblInstructions)
        Me.tpEmployee.Controls.Add(Me.cboRegNo)
        Me.tpEmployee.Controls.Add(Me.Label2)
        Me.tpEmployee.Controls.Add(Me.Label1)
        Me.tpEmployee.Controls.Add(Me.cboClients)
        Me.tpEmployee.Location = New System.Drawing.Point(4, 22)
        Me.tpEmployee.Name = "tpEmployee"
        Me.tpEmployee.Size = New System.Drawing.Size(464, 342)
        Me.tpEmployee.TabIndex = 0
        Me.tpEmployee.Text = "Employee"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(240, 264)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(184, 32)
        Me.Label3.TabIndex = 14
        Me.Label3.Text = "* Registration = vehicle unallocated"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtClientId
        '
        Me.txtClientId.AcceptsReturn = True
        Me.txtClientId.Enabled = False
        Me.txtClientId.ErrorString = "Invalid number - must be numbers (1-9)"
        Me.txtClientId.LeadingZeros = System.Convert.ToUInt16(0)
        Me.txtClientId.Location = New System.Drawing.Point(192, 120)
        Me.txtClientId.Name = "txtClientId"
        Me.txtClientId.NullText = "0"
        Me.txtClientId.Size = New System.Drawing.Size(32, 20)
        Me.txtClientId.TabIndex = 6
        Me.txtClientId.Text = "0"
        '
        'txtClient
        '
        Me.txtClient.Enabled = False
        Me.txtClient.Location = New System.Drawing.Point(232, 120)
        Me.txtClient.Name = "txtClient"
        Me.txtClient.Size = New System.Drawing.Size(144, 20)
        Me.txtClient.TabIndex = 9
        Me.txtClient.Text = ""
        '
        'btnClient
        '
        Me.btnClient.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnClient.Location = New System.Drawing.Point(192, 120)
        Me.btnClient.Name = "btnClient"
        Me.btnClient.Size = New System.Drawing.Size(32, 20)
        Me.btnClient.TabIndex = 5
        Me.btnClient.Text = "&ID"
        Me.btnClient.Visible = False
        '
        'lblMakeModel
        '
        Me.lblMakeModel.Location = New System.Drawing.Point(80, 184)
        Me.lblMakeModel.Name = "lblMakeModel"
        Me.lblMakeModel.Size = New System.Drawing.Size(296, 32)
        Me.lblMakeModel.TabIndex = 13
        '
        'lblInstructions
        '
        Me.lblInstructions.Location = New System.Drawing.Point(24, 56)
        Me.lblInstructions.Name = "lblInstructions"
        Me.lblInstructions.Size = New System.Drawing.Size(376, 23)
        Me.lblInstructions.TabIndex = 12
        Me.lblInstructions.Text = "Select the employee and vehicle to allocate and click next to continue"
        '
        'cboRegNo
        '
        Me.cboRegNo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboRegNo.ItemHeight = 13
        Me.cboRegNo.Location = New System.Drawing.Point(192, 152)
        Me.cboRegNo.Name = "cboRegNo"
        Me.cboRegNo.Size = New System.Drawing.Size(184, 21)
        Me.cboRegNo.TabIndex = 11
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(40, 152)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(112, 23)
        Me.Label2.TabIndex = 10
        Me.Label2.Text = "Vehicle Registration"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(40, 120)
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "Employee"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cboClients
        '
        Me.cboClients.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboClients.ItemHeight = 13
        Me.cboClients.Location = New System.Drawing.Point(192, 88)
        Me.cboClients.Name = "cboClients"
        Me.cboClients.Size = New System.Drawing.Size(184, 21)
        Me.cboClients.TabIndex = 8
        Me.cboClients.Visible = False
        '
        'tpReason
        '
        Me.tpReason.Controls.Add(Me.rdoNew)
        Me.tpReason.Controls.Add(Me.dtpReplaced)
        Me.tpReason.Controls.Add(Me.lblDateReplaced)
        Me.tpReason.Controls.Add(Me.lblDateWithdraw)
        Me.tpReason.Controls.Add(Me.lblReplacing)
        Me.tpReason.Controls.Add(Me.dtpDateWithdraw)
        Me.tpReason.Controls.Add(Me.cboReplacing)
        Me.tpReason.Controls.Add(Me.rdoWithdraw)
        Me.tpReason.Controls.Add(Me.rdoSecondCar)
        Me.tpReason.Controls.Add(Me.rdoEarning)
        Me.tpReason.Controls.Add(Me.rdoReplacing)
        Me.tpReason.Location = New System.Drawing.Point(4, 22)
        Me.tpReason.Name = "tpReason"
        Me.tpReason.Size = New System.Drawing.Size(464, 342)
        Me.tpReason.TabIndex = 1
        Me.tpReason.Text = "Reason"
        Me.tpReason.Visible = False
        '
        'rdoNew
        '
        Me.rdoNew.Location = New System.Drawing.Point(24, 8)
        Me.rdoNew.Name = "rdoNew"
        Me.rdoNew.Size = New System.Drawing.Size(376, 24)
        Me.rdoNew.TabIndex = 19
        Me.rdoNew.Text = "First car"
        '
        'dtpReplaced
        '
        Me.dtpReplaced.CustomFormat = "yyyy-MM-dd HH:mm:ss"
        Me.dtpReplaced.DroppedDown = False
        Me.dtpReplaced.Enabled = False
        Me.dtpReplaced.FormatEx = Brarozo.Cyvovan.Controls.Extended.DateTimePicker.dtpCustomExtensions.RunDate
        Me.dtpReplaced.LinkedTo = Nothing
        Me.dtpReplaced.Location = New System.Drawing.Point(208, 96)
        Me.dtpReplaced.Name = "dtpReplaced"
        Me.dtpReplaced.ReadOnly = False
        Me.dtpReplaced.RunDate = New Date(2005, 2, 12, 16, 38, 0, 0)
        Me.dtpReplaced.SelectionLength = 0
        Me.dtpReplaced.SelectionStart = 0
        Me.dtpReplaced.ShowButtons = True
        Me.dtpReplaced.Size = New System.Drawing.Size(184, 20)
        Me.dtpReplaced.TabIndex = 18
        Me.dtpReplaced.Value = New Date(2003, 2, 12, 0, 0, 0, 0)
        '
        'lblDateReplaced
        '
        Me.lblDateReplaced.Enabled = False
        Me.lblDateReplaced.Location = New System.Drawing.Point(104, 96)
        Me.lblDateReplaced.Name = "lblDateReplaced"
        Me.lblDateReplaced.Size = New System.Drawing.Size(88, 23)
        Me.lblDateReplaced.TabIndex = 17
        Me.lblDateReplaced.Text = "Date replaced"
        Me.lblDateReplaced.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDateWithdraw
        '
        Me.lblDateWithdraw.Enabled = False
        Me.lblDateWithdraw.Location = New System.Drawing.Point(152, 240)
        Me.lblDateWithdraw.Name = "lblDateWithdraw"
        Me.lblDateWithdraw.Size = New System.Drawing.Size(88, 23)
        Me.lblDateWithdraw.TabIndex = 15
        Me.lblDateWithdraw.Text = "Date withdrawn"
        Me.lblDateWithdraw.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblReplacing
        '
        Me.lblReplacing.Enabled = False
        Me.lblReplacing.Location = New System.Drawing.Point(88, 64)
        Me.lblReplacing.Name = "lblReplacing"
        Me.lblReplacing.Size = New System.Drawing.Size(104, 23)
        Me.lblReplacing.TabIndex = 14
        Me.lblReplacing.Text = "Car being replaced"
        Me.lblReplacing.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dtpDateWithdraw
        '
        Me.dtpDateWithdraw.CustomFormat = "yyyy-MM-dd HH:mm:ss"
        Me.dtpDateWithdraw.DroppedDown = False
        Me.dtpDateWithdraw.Enabled = False
        Me.dtpDateWithdraw.FormatEx = Brarozo.Cyvovan.Controls.Extended.DateTimePicker.dtpCustomExtensions.RunDate
        Me.dtpDateWithdraw.LinkedTo = Nothing
        Me.dtpDateWithdraw.Location = New System.Drawing.Point(240, 240)
        Me.dtpDateWithdraw.Name = "dtpDateWithdraw"
        Me.dtpDateWithdraw.ReadOnly = False
        Me.dtpDateWithdraw.RunDate = New Date(2005, 2, 12, 16, 38, 0, 0)
        Me.dtpDateWithdraw.SelectionLength = 0
        Me.dtpDateWithdraw.SelectionStart = 0
        Me.dtpDateWithdraw.ShowButtons = True
        Me.dtpDateWithdraw.Size = New System.Drawing.Size(121, 20)
        Me.dtpDateWithdraw.TabIndex = 13
        Me.dtpDateWithdraw.Value = New Date(2003, 2, 12, 0, 0, 0, 0)
        '
        'cboReplacing
        '
        Me.cboReplacing.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboReplacing.Enabled = False
        Me.cboReplacing.ItemHeight = 13
        Me.cboReplacing.Location = New System.Drawing.Point(208, 64)
        Me.cboReplacing.Name = "cboReplacing"
        Me.cboReplacing.Size = New System.Drawing.Size(184, 21)
        Me.cboReplacing.TabIndex = 9
        '
        'rdoWithdraw
        '
        Me.rdoWithdraw.Location = New System.Drawing.Point(24, 208)
        Me.rdoWithdraw.Name = "rdoWithdraw"
        Me.rdoWithdraw.Size = New System.Drawing.Size(376, 32)
        Me.rdoWithdraw.TabIndex = 12
        Me.rdoWithdraw.Text = "Withdrawing a car provided to the employee or director and not replacing it"
        '
        'rdoSecondCar
        '
        Me.rdoSecondCar.Location = New System.Drawing.Point(24, 136)
        Me.rdoSecondCar.Name = "rdoSecondCar"
        Me.rdoSecondCar.Size = New System.Drawing.Size(376, 24)
        Me.rdoSecondCar.TabIndex = 10
        Me.rdoSecondCar.Text = "Providing the employee/director with a second or further car"
        '
        'rdoEarning
        '
        Me.rdoEarning.Location = New System.Drawing.Point(24, 168)
        Me.rdoEarning.Name = "rdoEarning"
        Me.rdoEarning.Size = New System.Drawing.Size(376, 32)
        Me.rdoEarning.TabIndex = 11
        Me.rdoEarning.Text = "The employee has started to earn at the rate of £8,500 a year or more or has beco" & _
        "me a director"
        '
        'rdoReplacing
        '
        Me.rdoReplacing.Location = New System.Drawing.Point(24, 40)
        Me.rdoReplacing.Name = "rdoReplacing"
        Me.rdoReplacing.Size = New System.Drawing.Size(376, 24)
        Me.rdoReplacing.TabIndex = 8
        Me.rdoReplacing.Text = "Replacing a car provided to the employee/director with another car"
        '
        'tpUsage
        '
        Me.tpUsage.Controls.Add(Me.txtAccessories)
        Me.tpUsage.Controls.Add(Me.lblAccessories)
        Me.tpUsage.Controls.Add(Me.txtAdditionalDays)
        Me.tpUsage.Controls.Add(Me.lblAdditionalDays)
        Me.tpUsage.Controls.Add(Me.dtpReinstated)
        Me.tpUsage.Controls.Add(Me.lblReinstated)
        Me.tpUsage.Controls.Add(Me.txtFuelWithdrawn)
        Me.tpUsage.Controls.Add(Me.lblFuelWithdrawn)
        Me.tpUsage.Controls.Add(Me.txtDateAvail)
        Me.tpUsage.Controls.Add(Me.cboPayForFuel)
        Me.tpUsage.Controls.Add(Me.cboPrivateUse)
        Me.tpUsage.Controls.Add(Me.lblPayForFuel)
        Me.tpUsage.Controls.Add(Me.lblPrivateUse)
        Me.tpUsage.Controls.Add(Me.cboPaymentFreq)
        Me.tpUsage.Controls.Add(Me.txtSumPrivate)
        Me.tpUsage.Controls.Add(Me.txtContribution)
        Me.tpUsage.Controls.Add(Me.lblPaymentFreq)
        Me.tpUsage.Controls.Add(Me.lblSumPrivate)
        Me.tpUsage.Controls.Add(Me.lblContribution)
        Me.tpUsage.Controls.Add(Me.lblFirstAvailable)
        Me.tpUsage.Controls.Add(Me.lblMileage)
        Me.tpUsage.Controls.Add(Me.cboMileage)
        Me.tpUsage.Location = New System.Drawing.Point(4, 22)
        Me.tpUsage.Name = "tpUsage"
        Me.tpUsage.Size = New System.Drawing.Size(464, 342)
        Me.tpUsage.TabIndex = 2
        Me.tpUsage.Text = "Usage"
        Me.tpUsage.Visible = False
        '
        'txtAccessories
        '
        Me.txtAccessories.DecimalPlaces = 2
        Me.txtAccessories.Location = New System.Drawing.Point(328, 40)
        Me.txtAccessories.maxValue = 0.0R
        Me.txtAccessories.Name = "txtAccessories"
        Me.txtAccessories.TabIndex = 3
        Me.txtAccessories.Text = "0.00"
        Me.txtAccessories.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtAccessories.TruncatePlaces = 0
        '
        'lblAccessories
        '
        Me.lblAccessories.Location = New System.Drawing.Point(8, 40)
        Me.lblAccessories.Name = "lblAccessories"
        Me.lblAccessories.Size = New System.Drawing.Size(308, 20)
        Me.lblAccessories.TabIndex = 2
        Me.lblAccessories.Text = "Additional accessories"
        Me.lblAccessories.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtAdditionalDays
        '
        Me.txtAdditionalDays.AcceptsReturn = True
        Me.txtAdditionalDays.Enabled = False
        Me.txtAdditionalDays.ErrorString = "Invalid number - must be numbers (1-9)"
        Me.txtAdditionalDays.LeadingZeros = System.Convert.ToUInt16(0)
        Me.txtAdditionalDays.Location = New System.Drawing.Point(328, 272)
        Me.txtAdditionalDays.Name = "txtAdditionalDays"
        Me.txtAdditionalDays.NullText = ""
        Me.txtAdditionalDays.TabIndex = 17
        Me.txtAdditionalDays.Text = "0"
        Me.txtAdditionalDays.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtAdditionalDays.Visible = False
        '
        'lblAdditionalDays
        '
        Me.lblAdditionalDays.Enabled = False
        Me.lblAdditionalDays.Location = New System.Drawing.Point(8, 272)
        Me.lblAdditionalDays.Name = "lblAdditionalDays"
        Me.lblAdditionalDays.Size = New System.Drawing.Size(308, 20)
        Me.lblAdditionalDays.TabIndex = 16
        Me.lblAdditionalDays.Text = "Addditional days after fuel was withdrawn"
        Me.lblAdditionalDays.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblAdditionalDays.Visible = False
        '
        'dtpReinstated
        '
        Me.dtpReinstated.CustomFormat = "yyyy-MM-dd HH:mm:ss"
        Me.dtpReinstated.DroppedDown = False
        Me.dtpReinstated.Enabled = False
        Me.dtpReinstated.FormatEx = Brarozo.Cyvovan.Controls.Extended.DateTimePicker.dtpCustomExtensions.RunDate
        Me.dtpReinstated.LinkedTo = Nothing
        Me.dtpReinstated.Location = New System.Drawing.Point(328, 240)
        Me.dtpReinstated.Name = "dtpReinstated"
        Me.dtpReinstated.ReadOnly = False
        Me.dtpReinstated.RunDate = New Date(2005, 2, 12, 16, 38, 0, 0)
        Me.dtpReinstated.SelectionLength = 0
        Me.dtpReinstated.SelectionStart = 0
        Me.dtpReinstated.ShowButtons = True
        Me.dtpReinstated.Size = New System.Drawing.Size(120, 20)
        Me.dtpReinstated.TabIndex = 15
        Me.dtpReinstated.Value = New Date(1753, 1, 1, 15, 8, 40, 119)
        '
        'lblReinstated
        '
        Me.lblReinstated.Enabled = False
        Me.lblReinstated.Location = New System.Drawing.Point(8, 240)
        Me.lblReinstated.Name = "lblReinstated"
        Me.lblReinstated.Size = New System.Drawing.Size(308, 20)
        Me.lblReinstated.TabIndex = 14
        Me.lblReinstated.Text = "Date provision of fuel was reinstated"
        Me.lblReinstated.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtFuelWithdrawn
        '
        Me.txtFuelWithdrawn.CustomFormat = "yyyy-MM-dd HH:mm:ss"
        Me.txtFuelWithdrawn.DroppedDown = False
        Me.txtFuelWithdrawn.Enabled = False
        Me.txtFuelWithdrawn.FormatEx = Brarozo.Cyvovan.Controls.Extended.DateTimePicker.dtpCustomExtensions.RunDate
        Me.txtFuelWithdrawn.LinkedTo = Nothing
        Me.txtFuelWithdrawn.Location = New System.Drawing.Point(328, 208)
        Me.txtFuelWithdrawn.Name = "txtFuelWithdrawn"
        Me.txtFuelWithdrawn.ReadOnly = False
        Me.txtFuelWithdrawn.RunDate = New Date(2005, 2, 12, 16, 38, 0, 0)
        Me.txtFuelWithdrawn.SelectionLength = 0
        Me.txtFuelWithdrawn.SelectionStart = 0
        Me.txtFuelWithdrawn.ShowButtons = True
        Me.txtFuelWithdrawn.Size = New System.Drawing.Size(120, 20)
        Me.txtFuelWithdrawn.TabIndex = 13
        Me.txtFuelWithdrawn.Value = New Date(1753, 1, 1, 15, 8, 40, 119)
        '
        'lblFuelWithdrawn
        '
        Me.lblFuelWithdrawn.Enabled = False
        Me.lblFuelWithdrawn.Location = New System.Drawing.Point(8, 208)
        Me.lblFuelWithdrawn.Name = "lblFuelWithdrawn"
        Me.lblFuelWithdrawn.Size = New System.Drawing.Size(308, 20)
        Me.lblFuelWithdrawn.TabIndex = 12
        Me.lblFuelWithdrawn.Text = "Date provision of fuel was withdrawn"
        Me.lblFuelWithdrawn.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtDateAvail
        '
        Me.txtDateAvail.CustomFormat = "yyyy-MM-dd HH:mm:ss"
        Me.txtDateAvail.DroppedDown = False
        Me.txtDateAvail.FormatEx = Brarozo.Cyvovan.Controls.Extended.DateTimePicker.dtpCustomExtensions.RunDate
        Me.txtDateAvail.LinkedTo = Nothing
        Me.txtDateAvail.Location = New System.Drawing.Point(328, 8)
        Me.txtDateAvail.Name = "txtDateAvail"
        Me.txtDateAvail.ReadOnly = False
        Me.txtDateAvail.RunDate = New Date(2005, 2, 12, 16, 38, 0, 0)
        Me.txtDateAvail.SelectionLength = 0
        Me.txtDateAvail.SelectionStart = 0
        Me.txtDateAvail.ShowButtons = True
        Me.txtDateAvail.Size = New System.Drawing.Size(120, 20)
        Me.txtDateAvail.TabIndex = 1
        Me.txtDateAvail.Value = New Date(1753, 1, 1, 15, 8, 40, 119)
        '
        'cboPayForFuel
        '
        Me.cboPayForFuel.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPayForFuel.Enabled = False
        Me.cboPayForFuel.ItemHeight = 13
        Me.cboPayForFuel.Location = New System.Drawing.Point(328, 280)
        Me.cboPayForFuel.Name = "cboPayForFuel"
        Me.cboPayForFuel.Size = New System.Drawing.Size(120, 21)
        Me.cboPayForFuel.TabIndex = 19
        '
        'cboPrivateUse
        '
        Me.cboPrivateUse.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPrivateUse.ItemHeight = 13
        Me.cboPrivateUse.Location = New System.Drawing.Point(328, 176)
        Me.cboPrivateUse.Name = "cboPrivateUse"
        Me.cboPrivateUse.Size = New System.Drawing.Size(120, 21)
        Me.cboPrivateUse.TabIndex = 11
        '
        'lblPayForFuel
        '
        Me.lblPayForFuel.Enabled = False
        Me.lblPayForFuel.Location = New System.Drawing.Point(8, 280)
        Me.lblPayForFuel.Name = "lblPayForFuel"
        Me.lblPayForFuel.Size = New System.Drawing.Size(308, 21)
        Me.lblPayForFuel.TabIndex = 18
        Me.lblPayForFuel.Text = "Must the employee pay for all fuel used for private motoring"
        Me.lblPayForFuel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblPrivateUse
        '
        Me.lblPrivateUse.Location = New System.Drawing.Point(8, 176)
        Me.lblPrivateUse.Name = "lblPrivateUse"
        Me.lblPrivateUse.Size = New System.Drawing.Size(308, 21)
        Me.lblPrivateUse.TabIndex = 10
        Me.lblPrivateUse.Text = "Is fuel provided for private use"
        Me.lblPrivateUse.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cboPaymentFreq
        '
        Me.cboPaymentFreq.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPaymentFreq.ItemHeight = 13
        Me.cboPaymentFreq.Location = New System.Drawing.Point(328, 136)
        Me.cboPaymentFreq.Name = "cboPaymentFreq"
        Me.cboPaymentFreq.Size = New System.Drawing.Size(120, 21)
        Me.cboPaymentFreq.TabIndex = 9
        '
        'txtSumPrivate
        '
        Me.txtSumPrivate.DecimalPlaces = 2
        Me.txtSumPrivate.Location = New System.Drawing.Point(328, 104)
        Me.txtSumPrivate.maxValue = 0.0R
        Me.txtSumPrivate.Name = "txtSumPrivate"
        Me.txtSumPrivate.TabIndex = 7
        Me.txtSumPrivate.Text = "0.00"
        Me.txtSumPrivate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtSumPrivate.TruncatePlaces = 0
        '
        'txtContribution
        '
        Me.txtContribution.DecimalPlaces = 2
        Me.txtContribution.Location = New System.Drawing.Point(328, 72)
        Me.txtContribution.maxValue = 0.0R
        Me.txtContribution.Name = "txtContribution"
        Me.txtContribution.TabIndex = 5
        Me.txtContribution.Text = "0.00"
        Me.txtContribution.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtContribution.TruncatePlaces = 0
        '
        'lblPaymentFreq
        '
        Me.lblPaymentFreq.Location = New System.Drawing.Point(8, 136)
        Me.lblPaymentFreq.Name = "lblPaymentFreq"
        Me.lblPaymentFreq.Size = New System.Drawing.Size(104, 20)
        Me.lblPaymentFreq.TabIndex = 8
        Me.lblPaymentFreq.Text = "Payment frequency"
        Me.lblPaymentFreq.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSumPrivate
        '
        Me.lblSumPrivate.Location = New System.Drawing.Point(8, 104)
        Me.lblSumPrivate.Name = "lblSumPrivate"
        Me.lblSumPrivate.Size = New System.Drawing.Size(308, 20)
        Me.lblSumPrivate.TabIndex = 6
        Me.lblSumPrivate.Text = "Sum the employee will pay (if any) for private use of the car"
        Me.lblSumPrivate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblContribution
        '
        Me.lblContribution.Location = New System.Drawing.Point(8, 72)
        Me.lblContribution.Name = "lblContribution"
        Me.lblContribution.Size = New System.Drawing.Size(308, 20)
        Me.lblContribution.TabIndex = 4
        Me.lblContribution.Text = "Capital contribution (if any) made by the employee"
        Me.lblContribution.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblFirstAvailable
        '
        Me.lblFirstAvailable.Location = New System.Drawing.Point(8, 8)
        Me.lblFirstAvailable.Name = "lblFirstAvailable"
        Me.lblFirstAvailable.Size = New System.Drawing.Size(308, 20)
        Me.lblFirstAvailable.TabIndex = 0
        Me.lblFirstAvailable.Text = "Date car first made available to employee"
        Me.lblFirstAvailable.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblMileage
        '
        Me.lblMileage.Location = New System.Drawing.Point(8, 304)
        Me.lblMileage.Name = "lblMileage"
        Me.lblMileage.Size = New System.Drawing.Size(40, 23)
        Me.lblMileage.TabIndex = 20
        Me.lblMileage.Text = "Expected level of YEARLY business mileage for this car"
        Me.lblMileage.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblMileage.Visible = False
        '
        'cboMileage
        '
        Me.cboMileage.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboMileage.ItemHeight = 13
        Me.cboMileage.Location = New System.Drawing.Point(56, 304)
        Me.cboMileage.Name = "cboMileage"
        Me.cboMileage.Size = New System.Drawing.Size(52, 21)
        Me.cboMileage.TabIndex = 21
        Me.cboMileage.Visible = False
        '
        'btnFinish
        '
        Me.btnFinish.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnFinish.Location = New System.Drawing.Point(376, 352)
        Me.btnFinish.Name = "btnFinish"
        Me.btnFinish.TabIndex = 12
        Me.btnFinish.Text = "&Finish"
        '
        'btnNext
        '
        Me.btnNext.Enabled = False
        Me.btnNext.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnNext.Location = New System.Drawing.Point(296, 352)
        Me.btnNext.Name = "btnNext"
        Me.btnNext.TabIndex = 11
        Me.btnNext.Text = "&Next >"
        '
        'btnPrevious
        '
        Me.btnPrevious.Enabled = False
        Me.btnPrevious.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnPrevious.Location = New System.Drawing.Point(216, 352)
        Me.btnPrevious.Name = "btnPrevious"
        Me.btnPrevious.TabIndex = 10
        Me.btnPrevious.Text = "< &Previous"
        '
        'frmAllocation
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(496, 390)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.tabAllocate)
        Me.Controls.Add(Me.btnFinish)
        Me.Controls.Add(Me.btnNext)
        Me.Controls.Add(Me.btnPrevious)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAllocation"
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Car Allocation"
        Me.tabAllocate.ResumeLayout(False)
        Me.tpEmployee.ResumeLayout(False)
        Me.tpReason.ResumeLayout(False)
        Me.tpUsage.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
