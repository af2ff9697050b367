Partial Class CLicence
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
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtAuthorisationCode As System.Windows.Forms.TextBox
    Friend WithEvents nudScreens As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudLimit As System.Windows.Forms.NumericUpDown
    Friend WithEvents dtpExpiryDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtType As System.Windows.Forms.TextBox
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents txtCustomerCode As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents chkBank As System.Windows.Forms.CheckBox
    Friend WithEvents chkP11D As System.Windows.Forms.CheckBox
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.chkP11D = New System.Windows.Forms.CheckBox
        Me.chkBank = New System.Windows.Forms.CheckBox
        Me.txtCustomerCode = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtAuthorisationCode = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.nudScreens = New System.Windows.Forms.NumericUpDown
        Me.nudLimit = New System.Windows.Forms.NumericUpDown
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.dtpExpiryDate = New System.Windows.Forms.DateTimePicker
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtType = New System.Windows.Forms.TextBox
        Me.btnOk = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.GroupBox1.SuspendLayout()
        CType(Me.nudScreens, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudLimit, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.AddRange(New System.Windows.Forms.Control() {Me.chkP11D, Me.chkBank, Me.txtCustomerCode, Me.Label6, Me.txtAuthorisationCode, Me.Label5, Me.nudScreens, Me.nudLimit, Me.Label4, Me.Label3, Me.Label2, Me.dtpExpiryDate, Me.Label1, Me.txtType})
        Me.GroupBox1.Location = New System.Drawing.Point(7, 9)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(291, 159)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Licence Details"
        '
        'chkP11D
        '
        Me.chkP11D.Location = New System.Drawing.Point(155, 103)
        Me.chkP11D.Name = "chkP11D"
        Me.chkP11D.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkP11D.Size = New System.Drawing.Size(51, 15)
        Me.chkP11D.TabIndex = 14
        Me.chkP11D.Text = "P11D"
        Me.chkP11D.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chkBank
        '
        Me.chkBank.Location = New System.Drawing.Point(28, 104)
        Me.chkBank.Name = "chkBank"
        Me.chkBank.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkBank.Size = New System.Drawing.Size(51, 15)
        Me.chkBank.TabIndex = 13
        Me.chkBank.Text = "Bank"
        Me.chkBank.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCustomerCode
        '
        Me.txtCustomerCode.Location = New System.Drawing.Point(110, 17)
        Me.txtCustomerCode.Name = "txtCustomerCode"
        Me.txtCustomerCode.ReadOnly = True
        Me.txtCustomerCode.Size = New System.Drawing.Size(166, 20)
        Me.txtCustomerCode.TabIndex = 11
        Me.txtCustomerCode.Text = ""
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(29, 20)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(88, 15)
        Me.Label6.TabIndex = 12
        Me.Label6.Text = "Customer Code:"
        '
        'txtAuthorisationCode
        '
        Me.txtAuthorisationCode.Location = New System.Drawing.Point(109, 125)
        Me.txtAuthorisationCode.Name = "txtAuthorisationCode"
        Me.txtAuthorisationCode.Size = New System.Drawing.Size(173, 20)
        Me.txtAuthorisationCode.TabIndex = 10
        Me.txtAuthorisationCode.Text = ""
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(11, 126)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(104, 16)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "Authorisation Code:"
        '
        'nudScreens
        '
        Me.nudScreens.Location = New System.Drawing.Point(65, 75)
        Me.nudScreens.Name = "nudScreens"
        Me.nudScreens.Size = New System.Drawing.Size(45, 20)
        Me.nudScreens.TabIndex = 8
        '
        'nudLimit
        '
        Me.nudLimit.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nudLimit.Location = New System.Drawing.Point(192, 74)
        Me.nudLimit.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.nudLimit.Name = "nudLimit"
        Me.nudLimit.Size = New System.Drawing.Size(47, 20)
        Me.nudLimit.TabIndex = 7
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(156, 77)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(32, 13)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Limit:"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(14, 77)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(49, 11)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Screens:"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(123, 46)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(69, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Expiry Date:"
        '
        'dtpExpiryDate
        '
        Me.dtpExpiryDate.DropDownAlign = System.Windows.Forms.LeftRightAlignment.Right
        Me.dtpExpiryDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpExpiryDate.Location = New System.Drawing.Point(192, 43)
        Me.dtpExpiryDate.Name = "dtpExpiryDate"
        Me.dtpExpiryDate.Size = New System.Drawing.Size(86, 20)
        Me.dtpExpiryDate.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(28, 47)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(32, 15)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Type:"
        '
        'txtType
        '
        Me.txtType.Location = New System.Drawing.Point(64, 43)
        Me.txtType.Name = "txtType"
        Me.txtType.Size = New System.Drawing.Size(44, 20)
        Me.txtType.TabIndex = 0
        Me.txtType.Text = ""
        '
        'btnOk
        '
        Me.btnOk.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnOk.Location = New System.Drawing.Point(145, 177)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(71, 25)
        Me.btnOk.TabIndex = 1
        Me.btnOk.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnCancel.Location = New System.Drawing.Point(226, 177)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(71, 25)
        Me.btnCancel.TabIndex = 3
        Me.btnCancel.Text = "Cancel"
        '
        'CLicence
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(308, 213)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnCancel, Me.btnOk, Me.GroupBox1})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "CLicence"
        Me.ShowInTaskbar = False
        Me.Text = "Licence Details"
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.nudScreens, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudLimit, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
