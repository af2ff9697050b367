Partial Class frmCars
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents lblRegNo As System.Windows.Forms.Label
    Friend WithEvents txtRegNo As System.Windows.Forms.TextBox
    Friend WithEvents lblMake As System.Windows.Forms.Label
    Friend WithEvents txtMake As System.Windows.Forms.TextBox
    Friend WithEvents lblModel As System.Windows.Forms.Label
    Friend WithEvents txtModel As System.Windows.Forms.TextBox
    Friend WithEvents lblFirstRegistered As System.Windows.Forms.Label
    Friend WithEvents dtpFirstRegistered As Brarozo.Cyvovan.Controls.Extended.DateTimePicker
    Friend WithEvents lblPriceNew As System.Windows.Forms.Label
    Friend WithEvents txtPriceNew As Brarozo.Cyvovan.Controls.Extended.MoneyBox
    Friend WithEvents lblPriceAccessories As System.Windows.Forms.Label
    Friend WithEvents txtPriceAccessories As Brarozo.Cyvovan.Controls.Extended.MoneyBox
    Friend WithEvents lblEngineSize As System.Windows.Forms.Label
    Friend WithEvents txtEngineSize As Brarozo.Cyvovan.Controls.Extended.NumberBox
    Friend WithEvents lblFuelType As System.Windows.Forms.Label
    Friend WithEvents cboFuelType As System.Windows.Forms.ComboBox
    Friend WithEvents lblCO2 As System.Windows.Forms.Label
    Friend WithEvents txtCO2 As Brarozo.Cyvovan.Controls.Extended.NumberBox
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmCars))
        Me.lblRegNo = New System.Windows.Forms.Label
        Me.txtRegNo = New System.Windows.Forms.TextBox
        Me.lblMake = New System.Windows.Forms.Label
        Me.txtMake = New System.Windows.Forms.TextBox
        Me.lblModel = New System.Windows.Forms.Label
        Me.txtModel = New System.Windows.Forms.TextBox
        Me.lblFirstRegistered = New System.Windows.Forms.Label
        Me.dtpFirstRegistered = New Brarozo.Cyvovan.Controls.Extended.DateTimePicker
        Me.lblPriceNew = New System.Windows.Forms.Label
        Me.txtPriceNew = New Brarozo.Cyvovan.Controls.Extended.MoneyBox
        Me.lblPriceAccessories = New System.Windows.Forms.Label
        Me.txtPriceAccessories = New Brarozo.Cyvovan.Controls.Extended.MoneyBox
        Me.lblEngineSize = New System.Windows.Forms.Label
        Me.txtEngineSize = New Brarozo.Cyvovan.Controls.Extended.NumberBox
        Me.lblFuelType = New System.Windows.Forms.Label
        Me.cboFuelType = New System.Windows.Forms.ComboBox
        Me.lblCO2 = New System.Windows.Forms.Label
        Me.txtCO2 = New Brarozo.Cyvovan.Controls.Extended.NumberBox
        Me.btnSave = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'labels
        '
        Me.lblRegNo.Location = New System.Drawing.Point(8, 8)
        Me.lblRegNo.Size = New System.Drawing.Size(160, 20)
        Me.lblRegNo.Text = "Registration number"
        Me.lblMake.Location = New System.Drawing.Point(8, 32)
        Me.lblMake.Size = New System.Drawing.Size(160, 20)
        Me.lblMake.Text = "Make"
        Me.lblModel.Location = New System.Drawing.Point(8, 56)
        Me.lblModel.Size = New System.Drawing.Size(160, 20)
        Me.lblModel.Text = "Model"
        Me.lblFirstRegistered.Location = New System.Drawing.Point(8, 80)
        Me.lblFirstRegistered.Size = New System.Drawing.Size(160, 20)
        Me.lblFirstRegistered.Text = "Date first registered"
        Me.lblPriceNew.Location = New System.Drawing.Point(8, 104)
        Me.lblPriceNew.Size = New System.Drawing.Size(160, 20)
        Me.lblPriceNew.Text = "List price when new"
        Me.lblPriceAccessories.Location = New System.Drawing.Point(8, 128)
        Me.lblPriceAccessories.Size = New System.Drawing.Size(160, 20)
        Me.lblPriceAccessories.Text = "Price of accessories"
        Me.lblEngineSize.Location = New System.Drawing.Point(8, 152)
        Me.lblEngineSize.Size = New System.Drawing.Size(160, 20)
        Me.lblEngineSize.Text = "Engine size (cc)"
        Me.lblFuelType.Location = New System.Drawing.Point(8, 176)
        Me.lblFuelType.Size = New System.Drawing.Size(160, 20)
        Me.lblFuelType.Text = "Fuel type"
        Me.lblCO2.Location = New System.Drawing.Point(8, 200)
        Me.lblCO2.Size = New System.Drawing.Size(160, 20)
        Me.lblCO2.Text = "CO2 emissions (g/km)"
        '
        'txtRegNo, txtMake, txtModel
        '
        Me.txtRegNo.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtRegNo.Location = New System.Drawing.Point(176, 8)
        Me.txtRegNo.MaxLength = 50
        Me.txtRegNo.Name = "txtRegNo"
        Me.txtRegNo.Size = New System.Drawing.Size(120, 20)
        Me.txtRegNo.TabIndex = 0
        Me.txtMake.Location = New System.Drawing.Point(176, 32)
        Me.txtMake.MaxLength = 50
        Me.txtMake.Name = "txtMake"
        Me.txtMake.Size = New System.Drawing.Size(160, 20)
        Me.txtMake.TabIndex = 1
        Me.txtModel.Location = New System.Drawing.Point(176, 56)
        Me.txtModel.MaxLength = 50
        Me.txtModel.Name = "txtModel"
        Me.txtModel.Size = New System.Drawing.Size(160, 20)
        Me.txtModel.TabIndex = 2
        '
        'dtpFirstRegistered
        '
        Me.dtpFirstRegistered.FormatEx = Brarozo.Cyvovan.Controls.Extended.DateTimePicker.dtpCustomExtensions.RunDate
        Me.dtpFirstRegistered.Location = New System.Drawing.Point(176, 80)
        Me.dtpFirstRegistered.Name = "dtpFirstRegistered"
        Me.dtpFirstRegistered.ShowButtons = True
        Me.dtpFirstRegistered.Size = New System.Drawing.Size(120, 20)
        Me.dtpFirstRegistered.TabIndex = 3
        Me.dtpFirstRegistered.Text = ""
        '
        'txtPriceNew, txtPriceAccessories
        '
        Me.txtPriceNew.DecimalPlaces = 2
        Me.txtPriceNew.Location = New System.Drawing.Point(176, 104)
        Me.txtPriceNew.Name = "txtPriceNew"
        Me.txtPriceNew.TabIndex = 4
        Me.txtPriceNew.Text = "0.00"
        Me.txtPriceNew.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtPriceAccessories.DecimalPlaces = 2
        Me.txtPriceAccessories.Location = New System.Drawing.Point(176, 128)
        Me.txtPriceAccessories.Name = "txtPriceAccessories"
        Me.txtPriceAccessories.TabIndex = 5
        Me.txtPriceAccessories.Text = "0.00"
        Me.txtPriceAccessories.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtEngineSize, cboFuelType, txtCO2
        '
        Me.txtEngineSize.Location = New System.Drawing.Point(176, 152)
        Me.txtEngineSize.Name = "txtEngineSize"
        Me.txtEngineSize.TabIndex = 6
        Me.txtEngineSize.Text = "0"
        Me.txtEngineSize.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.cboFuelType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFuelType.Items.AddRange(New Object() {"A", "B", "C", "D", "E", "G", "H", "L", "P"})
        Me.cboFuelType.Location = New System.Drawing.Point(176, 176)
        Me.cboFuelType.Name = "cboFuelType"
        Me.cboFuelType.Size = New System.Drawing.Size(60, 21)
        Me.cboFuelType.TabIndex = 7
        Me.txtCO2.Location = New System.Drawing.Point(176, 200)
        Me.txtCO2.Name = "txtCO2"
        Me.txtCO2.TabIndex = 8
        Me.txtCO2.Text = "0"
        Me.txtCO2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'btnSave, btnCancel
        '
        Me.btnSave.Location = New System.Drawing.Point(176, 232)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.TabIndex = 9
        Me.btnSave.Text = "&Save"
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(264, 232)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 10
        Me.btnCancel.Text = "&Cancel"
        '
        'frmCars
        '
        Me.AcceptButton = Me.btnSave
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(352, 266)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblRegNo, Me.txtRegNo, Me.lblMake, Me.txtMake, Me.lblModel, Me.txtModel, Me.lblFirstRegistered, Me.dtpFirstRegistered, Me.lblPriceNew, Me.txtPriceNew, Me.lblPriceAccessories, Me.txtPriceAccessories, Me.lblEngineSize, Me.txtEngineSize, Me.lblFuelType, Me.cboFuelType, Me.lblCO2, Me.txtCO2, Me.btnSave, Me.btnCancel})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCars"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Car"
        Me.ResumeLayout(False)

    End Sub

End Class
