Partial Class frmAllocateCar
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
    Friend WithEvents btnPrevious As System.Windows.Forms.Button
    Friend WithEvents btnFinish As System.Windows.Forms.Button
    Friend WithEvents btnNext As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents tabAllocate As System.Windows.Forms.TabControl
    Friend WithEvents tabEmployee As System.Windows.Forms.TabPage
    Friend WithEvents txtClientId As System.Windows.Forms.TextBox
    Friend WithEvents txtClient As System.Windows.Forms.TextBox
    Friend WithEvents btnClient As System.Windows.Forms.Button
    Friend WithEvents lblMakeModel As System.Windows.Forms.Label
    Friend WithEvents lblInstructions As System.Windows.Forms.Label
    Friend WithEvents cboRegNo As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cboClients As System.Windows.Forms.ComboBox
    Friend WithEvents tabReason As System.Windows.Forms.TabPage
    Friend WithEvents dtpReplaced As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblDateReplaced As System.Windows.Forms.Label
    Friend WithEvents lblDateWithdraw As System.Windows.Forms.Label
    Friend WithEvents lblReplacing As System.Windows.Forms.Label
    Friend WithEvents dtpDateWithdraw As System.Windows.Forms.DateTimePicker
    Friend WithEvents cboReplacing As System.Windows.Forms.ComboBox
    Friend WithEvents rdoWithdraw As System.Windows.Forms.RadioButton
    Friend WithEvents rdoSecondCar As System.Windows.Forms.RadioButton
    Friend WithEvents rdoEarning As System.Windows.Forms.RadioButton
    Friend WithEvents rdoReplacing As System.Windows.Forms.RadioButton
    Friend WithEvents tabUsage As System.Windows.Forms.TabPage
    Friend WithEvents txtDateAvail As System.Windows.Forms.TextBox
    Friend WithEvents cboPayForFuel As System.Windows.Forms.ComboBox
    Friend WithEvents cboPrivateUse As System.Windows.Forms.ComboBox
    Friend WithEvents lblPayForFuel As System.Windows.Forms.Label
    Friend WithEvents lblPrivateUse As System.Windows.Forms.Label
    Friend WithEvents cboPaymentFreq As System.Windows.Forms.ComboBox
    Friend WithEvents txtSumPrivate As System.Windows.Forms.TextBox
    Friend WithEvents txtContribution As System.Windows.Forms.TextBox
    Friend WithEvents lblPaymentFreq As System.Windows.Forms.Label
    Friend WithEvents lblSumPrivate As System.Windows.Forms.Label
    Friend WithEvents lblContribution As System.Windows.Forms.Label
    Friend WithEvents lblFirstAvailable As System.Windows.Forms.Label
    Friend WithEvents lblMileage As System.Windows.Forms.Label
    Friend WithEvents cboMileage As System.Windows.Forms.ComboBox
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.btnPrevious = New System.Windows.Forms.Button
        Me.btnFinish = New System.Windows.Forms.Button
        Me.btnNext = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.tabAllocate = New System.Windows.Forms.TabControl
        Me.tabEmployee = New System.Windows.Forms.TabPage
        Me.txtClientId = New System.Windows.Forms.TextBox
        Me.txtClient = New System.Windows.Forms.TextBox
        Me.btnClient = New System.Windows.Forms.Button
        Me.lblMakeModel = New System.Windows.Forms.Label
        Me.lblInstructions = New System.Windows.Forms.Label
        Me.cboRegNo = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.cboClients = New System.Windows.Forms.ComboBox
        Me.tabReason = New System.Windows.Forms.TabPage
        Me.dtpReplaced = New System.Windows.Forms.DateTimePicker
        Me.lblDateReplaced = New System.Windows.Forms.Label
        Me.lblDateWithdraw = New System.Windows.Forms.Label
        Me.lblReplacing = New System.Windows.Forms.Label
        Me.dtpDateWithdraw = New System.Windows.Forms.DateTimePicker
        Me.cboReplacing = New System.Windows.Forms.ComboBox
        Me.rdoWithdraw = New System.Windows.Forms.RadioButton
        Me.rdoSecondCar = New System.Windows.Forms.RadioButton
        Me.rdoEarning = New System.Windows.Forms.RadioButton
        Me.rdoReplacing = New System.Windows.Forms.RadioButton
        Me.tabUsage = New System.Windows.Forms.TabPage
        Me.txtDateAvail = New System.Windows.Forms.TextBox
        Me.cboPayForFuel = New System.Windows.Forms.ComboBox
        Me.cboPrivateUse = New System.Windows.Forms.ComboBox
        Me.lblPayForFuel = New System.Windows.Forms.Label
        Me.lblPrivateUse = New System.Windows.Forms.Label
        Me.cboPaymentFreq = New System.Windows.Forms.ComboBox
        Me.txtSumPrivate = New System.Windows.Forms.TextBox
        Me.txtContribution = New System.Windows.Forms.TextBox
        Me.lblPaymentFreq = New System.Windows.Forms.Label
        Me.lblSumPrivate = New System.Windows.Forms.Label
        Me.lblContribution = New System.Windows.Forms.Label
        Me.lblFirstAvailable = New System.Windows.Forms.Label
        Me.lblMileage = New System.Windows.Forms.Label
        Me.cboMileage = New System.Windows.Forms.ComboBox
        Me.tabAllocate.SuspendLayout()
        Me.tabEmployee.SuspendLayout()
        Me.tabReason.SuspendLayout()
        Me.tabUsage.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnPrevious
        '
        Me.btnPrevious.Enabled = False
        Me.btnPrevious.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnPrevious.Location = New System.Drawing.Point(208, 272)
        Me.btnPrevious.Name = "btnPrevious"
        Me.btnPrevious.TabIndex = 2
        Me.btnPrevious.Text = "< Previous"
        '
        'btnFinish
        '
        Me.btnFinish.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnFinish.Location = New System.Drawing.Point(368, 272)
        Me.btnFinish.Name = "btnFinish"
        Me.btnFinish.TabIndex = 4
        Me.btnFinish.Text = "Finish"
        '
        'btnNext
        '
        Me.btnNext.Enabled = False
        Me.btnNext.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnNext.Location = New System.Drawing.Point(288, 272)
        Me.btnNext.Name = "btnNext"
        Me.btnNext.TabIndex = 3
        Me.btnNext.Text = "Next >"
        '
        'btnCancel
        '
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(128, 272)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 1
        Me.btnCancel.Text = "Cancel"
        '
        'tabAllocate
        '
        Me.tabAllocate.Controls.AddRange(New System.Windows.Forms.Control() {Me.tabEmployee, Me.tabReason, Me.tabUsage})
        Me.tabAllocate.Location = New System.Drawing.Point(8, 8)
        Me.tabAllocate.Name = "tabAllocate"
        Me.tabAllocate.SelectedIndex = 0
        Me.tabAllocate.Size = New System.Drawing.Size(432, 256)
        Me.tabAllocate.TabIndex = 8
        '
        'tabEmployee
        '
        Me.tabEmployee.Controls.AddRange(New System.Windows.Forms.Control() {Me.txtClientId, Me.txtClient, Me.btnClient, Me.lblMakeModel, Me.lblInstructions, Me.cboRegNo, Me.Label2, Me.Label1, Me.cboClients})
        Me.tabEmployee.Location = New System.Drawing.Point(4, 22)
        Me.tabEmployee.Name = "tabEmployee"
        Me.tabEmployee.Size = New System.Drawing.Size(424, 230)
        Me.tabEmployee.TabIndex = 0
        Me.tabEmployee.Text = "Employee"
        '
        'txtClientId
        '
        Me.txtClientId.Location = New System.Drawing.Point(224, 79)
        Me.txtClientId.Name = "txtClientId"
        Me.txtClientId.Size = New System.Drawing.Size(32, 20)
        Me.txtClientId.TabIndex = 6
        Me.txtClientId.Text = ""
        '
        'txtClient
        '
        Me.txtClient.Location = New System.Drawing.Point(256, 79)
        Me.txtClient.Name = "txtClient"
        Me.txtClient.Size = New System.Drawing.Size(120, 20)
        Me.txtClient.TabIndex = 9
        Me.txtClient.Text = ""
        '
        'btnClient
        '
        Me.btnClient.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnClient.Location = New System.Drawing.Point(192, 79)
        Me.btnClient.Name = "btnClient"
        Me.btnClient.Size = New System.Drawing.Size(32, 20)
        Me.btnClient.TabIndex = 5
        Me.btnClient.Text = "ID"
        '
        'lblMakeModel
        '
        Me.lblMakeModel.Location = New System.Drawing.Point(184, 143)
        Me.lblMakeModel.Name = "lblMakeModel"
        Me.lblMakeModel.Size = New System.Drawing.Size(184, 32)
        Me.lblMakeModel.TabIndex = 13
        '
        'lblInstructions
        '
        Me.lblInstructions.Location = New System.Drawing.Point(24, 15)
        Me.lblInstructions.Name = "lblInstructions"
        Me.lblInstructions.Size = New System.Drawing.Size(376, 23)
        Me.lblInstructions.TabIndex = 12
        Me.lblInstructions.Text = "Select the employee and vehicle to allocate and click next to continue"
        '
        'cboRegNo
        '
        Me.cboRegNo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboRegNo.ItemHeight = 13
        Me.cboRegNo.Location = New System.Drawing.Point(184, 111)
        Me.cboRegNo.Name = "cboRegNo"
        Me.cboRegNo.Size = New System.Drawing.Size(184, 21)
        Me.cboRegNo.TabIndex = 11
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(40, 111)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(112, 23)
        Me.Label2.TabIndex = 10
        Me.Label2.Text = "Vehicle Registration"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(40, 79)
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "Employee"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cboClients
        '
        Me.cboClients.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboClients.ItemHeight = 13
        Me.cboClients.Location = New System.Drawing.Point(192, 47)
        Me.cboClients.Name = "cboClients"
        Me.cboClients.Size = New System.Drawing.Size(184, 21)
        Me.cboClients.TabIndex = 8
        Me.cboClients.Visible = False
        '
        'tabReason
        '
        Me.tabReason.Controls.AddRange(New System.Windows.Forms.Control() {Me.dtpReplaced, Me.lblDateReplaced, Me.lblDateWithdraw, Me.lblReplacing, Me.dtpDateWithdraw, Me.cboReplacing, Me.rdoWithdraw, Me.rdoSecondCar, Me.rdoEarning, Me.rdoReplacing})
        Me.tabReason.Location = New System.Drawing.Point(4, 22)
        Me.tabReason.Name = "tabReason"
        Me.tabReason.Size = New System.Drawing.Size(424, 230)
        Me.tabReason.TabIndex = 1
        Me.tabReason.Text = "Reason"
        '
        'dtpReplaced
        '
        Me.dtpReplaced.Enabled = False
        Me.dtpReplaced.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpReplaced.Location = New System.Drawing.Point(240, 56)
        Me.dtpReplaced.Name = "dtpReplaced"
        Me.dtpReplaced.Size = New System.Drawing.Size(121, 20)
        Me.dtpReplaced.TabIndex = 18
        Me.dtpReplaced.Value = New Date(2003, 2, 12, 0, 0, 0, 0)
        '
        'lblDateReplaced
        '
        Me.lblDateReplaced.Enabled = False
        Me.lblDateReplaced.Location = New System.Drawing.Point(152, 56)
        Me.lblDateReplaced.Name = "lblDateReplaced"
        Me.lblDateReplaced.Size = New System.Drawing.Size(88, 23)
        Me.lblDateReplaced.TabIndex = 17
        Me.lblDateReplaced.Text = "Date replaced"
        Me.lblDateReplaced.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDateWithdraw
        '
        Me.lblDateWithdraw.Enabled = False
        Me.lblDateWithdraw.Location = New System.Drawing.Point(152, 200)
        Me.lblDateWithdraw.Name = "lblDateWithdraw"
        Me.lblDateWithdraw.Size = New System.Drawing.Size(88, 23)
        Me.lblDateWithdraw.TabIndex = 15
        Me.lblDateWithdraw.Text = "Date withdrawn"
        Me.lblDateWithdraw.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblReplacing
        '
        Me.lblReplacing.Enabled = False
        Me.lblReplacing.Location = New System.Drawing.Point(136, 28)
        Me.lblReplacing.Name = "lblReplacing"
        Me.lblReplacing.Size = New System.Drawing.Size(104, 23)
        Me.lblReplacing.TabIndex = 14
        Me.lblReplacing.Text = "Car being replaced"
        Me.lblReplacing.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dtpDateWithdraw
        '
        Me.dtpDateWithdraw.Enabled = False
        Me.dtpDateWithdraw.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpDateWithdraw.Location = New System.Drawing.Point(240, 200)
        Me.dtpDateWithdraw.Name = "dtpDateWithdraw"
        Me.dtpDateWithdraw.Size = New System.Drawing.Size(121, 20)
        Me.dtpDateWithdraw.TabIndex = 13
        Me.dtpDateWithdraw.Value = New Date(2003, 2, 12, 0, 0, 0, 0)
        '
        'cboReplacing
        '
        Me.cboReplacing.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboReplacing.Enabled = False
        Me.cboReplacing.ItemHeight = 13
        Me.cboReplacing.Location = New System.Drawing.Point(240, 28)
        Me.cboReplacing.Name = "cboReplacing"
        Me.cboReplacing.Size = New System.Drawing.Size(121, 21)
        Me.cboReplacing.TabIndex = 9
        '
        'rdoWithdraw
        '
        Me.rdoWithdraw.Location = New System.Drawing.Point(24, 168)
        Me.rdoWithdraw.Name = "rdoWithdraw"
        Me.rdoWithdraw.Size = New System.Drawing.Size(376, 32)
        Me.rdoWithdraw.TabIndex = 12
        Me.rdoWithdraw.Text = "Withdrawing a car provided to the employee or director and not replacing it"
        '
        'rdoSecondCar
        '
        Me.rdoSecondCar.Location = New System.Drawing.Point(24, 96)
        Me.rdoSecondCar.Name = "rdoSecondCar"
        Me.rdoSecondCar.Size = New System.Drawing.Size(376, 24)
        Me.rdoSecondCar.TabIndex = 10
        Me.rdoSecondCar.Text = "Providing the employee/director with a second or further car"
        '
        'rdoEarning
        '
        Me.rdoEarning.Location = New System.Drawing.Point(24, 128)
        Me.rdoEarning.Name = "rdoEarning"
        Me.rdoEarning.Size = New System.Drawing.Size(376, 32)
        Me.rdoEarning.TabIndex = 11
        Me.rdoEarning.Text = "The employee has started to earn at the rate of £8,500 a year or more or has beco" & _
        "me a director"
        '
        'rdoReplacing
        '
        Me.rdoReplacing.Location = New System.Drawing.Point(24, 4)
        Me.rdoReplacing.Name = "rdoReplacing"
        Me.rdoReplacing.Size = New System.Drawing.Size(376, 24)
        Me.rdoReplacing.TabIndex = 8
        Me.rdoReplacing.Text = "Replacing a car provided to the employee/director with another car"
        '
        'tabUsage
        '
        Me.tabUsage.Controls.AddRange(New System.Windows.Forms.Control() {Me.txtDateAvail, Me.cboPayForFuel, Me.cboPrivateUse, Me.lblPayForFuel, Me.lblPrivateUse, Me.cboPaymentFreq, Me.txtSumPrivate, Me.txtContribution, Me.lblPaymentFreq, Me.lblSumPrivate, Me.lblContribution, Me.lblFirstAvailable, Me.lblMileage, Me.cboMileage})
        Me.tabUsage.Location = New System.Drawing.Point(4, 22)
        Me.tabUsage.Name = "tabUsage"
        Me.tabUsage.Size = New System.Drawing.Size(424, 230)
        Me.tabUsage.TabIndex = 2
        Me.tabUsage.Text = "Usage"
        '
        'txtDateAvail
        '
        Me.txtDateAvail.Location = New System.Drawing.Point(300, 8)
        Me.txtDateAvail.Name = "txtDateAvail"
        Me.txtDateAvail.Size = New System.Drawing.Size(120, 20)
        Me.txtDateAvail.TabIndex = 14
        Me.txtDateAvail.Text = ""
        '
        'cboPayForFuel
        '
        Me.cboPayForFuel.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPayForFuel.Enabled = False
        Me.cboPayForFuel.ItemHeight = 13
        Me.cboPayForFuel.Location = New System.Drawing.Point(300, 96)
        Me.cboPayForFuel.Name = "cboPayForFuel"
        Me.cboPayForFuel.Size = New System.Drawing.Size(121, 21)
        Me.cboPayForFuel.TabIndex = 17
        '
        'cboPrivateUse
        '
        Me.cboPrivateUse.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPrivateUse.ItemHeight = 13
        Me.cboPrivateUse.Location = New System.Drawing.Point(300, 72)
        Me.cboPrivateUse.Name = "cboPrivateUse"
        Me.cboPrivateUse.Size = New System.Drawing.Size(121, 21)
        Me.cboPrivateUse.TabIndex = 16
        '
        'lblPayForFuel
        '
        Me.lblPayForFuel.Enabled = False
        Me.lblPayForFuel.Location = New System.Drawing.Point(4, 96)
        Me.lblPayForFuel.Name = "lblPayForFuel"
        Me.lblPayForFuel.Size = New System.Drawing.Size(304, 23)
        Me.lblPayForFuel.TabIndex = 25
        Me.lblPayForFuel.Text = "Must the employee pay for all fuel used for private motoring"
        Me.lblPayForFuel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblPrivateUse
        '
        Me.lblPrivateUse.Location = New System.Drawing.Point(4, 72)
        Me.lblPrivateUse.Name = "lblPrivateUse"
        Me.lblPrivateUse.Size = New System.Drawing.Size(288, 23)
        Me.lblPrivateUse.TabIndex = 24
        Me.lblPrivateUse.Text = "Is fuel provided for private use"
        Me.lblPrivateUse.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cboPaymentFreq
        '
        Me.cboPaymentFreq.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPaymentFreq.Enabled = False
        Me.cboPaymentFreq.ItemHeight = 13
        Me.cboPaymentFreq.Location = New System.Drawing.Point(300, 144)
        Me.cboPaymentFreq.Name = "cboPaymentFreq"
        Me.cboPaymentFreq.Size = New System.Drawing.Size(121, 21)
        Me.cboPaymentFreq.TabIndex = 19
        '
        'txtSumPrivate
        '
        Me.txtSumPrivate.Enabled = False
        Me.txtSumPrivate.Location = New System.Drawing.Point(300, 120)
        Me.txtSumPrivate.Name = "txtSumPrivate"
        Me.txtSumPrivate.ReadOnly = True
        Me.txtSumPrivate.Size = New System.Drawing.Size(120, 20)
        Me.txtSumPrivate.TabIndex = 18
        Me.txtSumPrivate.Text = ""
        '
        'txtContribution
        '
        Me.txtContribution.Location = New System.Drawing.Point(300, 32)
        Me.txtContribution.Name = "txtContribution"
        Me.txtContribution.Size = New System.Drawing.Size(120, 20)
        Me.txtContribution.TabIndex = 15
        Me.txtContribution.Text = ""
        '
        'lblPaymentFreq
        '
        Me.lblPaymentFreq.Enabled = False
        Me.lblPaymentFreq.Location = New System.Drawing.Point(188, 144)
        Me.lblPaymentFreq.Name = "lblPaymentFreq"
        Me.lblPaymentFreq.Size = New System.Drawing.Size(104, 23)
        Me.lblPaymentFreq.TabIndex = 21
        Me.lblPaymentFreq.Text = "Payment frequency"
        Me.lblPaymentFreq.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSumPrivate
        '
        Me.lblSumPrivate.Enabled = False
        Me.lblSumPrivate.Location = New System.Drawing.Point(4, 120)
        Me.lblSumPrivate.Name = "lblSumPrivate"
        Me.lblSumPrivate.Size = New System.Drawing.Size(308, 23)
        Me.lblSumPrivate.TabIndex = 18
        Me.lblSumPrivate.Text = "Sum the employee will pay (if any) for private use of the car"
        Me.lblSumPrivate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblContribution
        '
        Me.lblContribution.Location = New System.Drawing.Point(4, 32)
        Me.lblContribution.Name = "lblContribution"
        Me.lblContribution.Size = New System.Drawing.Size(288, 23)
        Me.lblContribution.TabIndex = 17
        Me.lblContribution.Text = "Capital contribution (if any) made by the employee"
        Me.lblContribution.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblFirstAvailable
        '
        Me.lblFirstAvailable.Location = New System.Drawing.Point(4, 8)
        Me.lblFirstAvailable.Name = "lblFirstAvailable"
        Me.lblFirstAvailable.Size = New System.Drawing.Size(288, 23)
        Me.lblFirstAvailable.TabIndex = 15
        Me.lblFirstAvailable.Text = "Date car first made available to employee"
        Me.lblFirstAvailable.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblMileage
        '
        Me.lblMileage.Location = New System.Drawing.Point(8, 184)
        Me.lblMileage.Name = "lblMileage"
        Me.lblMileage.Size = New System.Drawing.Size(288, 23)
        Me.lblMileage.TabIndex = 12
        Me.lblMileage.Text = "Expected level of YEARLY business mileage for this car"
        Me.lblMileage.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblMileage.Visible = False
        '
        'cboMileage
        '
        Me.cboMileage.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboMileage.ItemHeight = 13
        Me.cboMileage.Location = New System.Drawing.Point(296, 184)
        Me.cboMileage.Name = "cboMileage"
        Me.cboMileage.Size = New System.Drawing.Size(121, 21)
        Me.cboMileage.TabIndex = 20
        Me.cboMileage.Visible = False
        '
        'frmAllocateCar
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(448, 311)
        Me.ControlBox = False
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.tabAllocate, Me.btnCancel, Me.btnNext, Me.btnFinish, Me.btnPrevious})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "frmAllocateCar"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Allocation of Car For Private Use"
        Me.tabAllocate.ResumeLayout(False)
        Me.tabEmployee.ResumeLayout(False)
        Me.tabReason.ResumeLayout(False)
        Me.tabUsage.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
