Partial Class frmLicence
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
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtCompanyName As System.Windows.Forms.TextBox
    Friend WithEvents txtCustomerKeyCode As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents dtpDate As Brarozo.Cyvovan.Controls.Extended.DateTimePicker
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ckPackagelimit2 As System.Windows.Forms.CheckBox
    Friend WithEvents ckPackageLimit3 As System.Windows.Forms.CheckBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtAuthCode As System.Windows.Forms.TextBox
    Friend WithEvents nudPackageLimit1 As System.Windows.Forms.NumericUpDown
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOk = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.txtAuthCode = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.ckPackageLimit3 = New System.Windows.Forms.CheckBox
        Me.ckPackagelimit2 = New System.Windows.Forms.CheckBox
        Me.nudPackageLimit1 = New System.Windows.Forms.NumericUpDown
        Me.Label4 = New System.Windows.Forms.Label
        Me.dtpDate = New Brarozo.Cyvovan.Controls.Extended.DateTimePicker
        Me.txtCustomerKeyCode = New System.Windows.Forms.TextBox
        Me.txtCompanyName = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.GroupBox1.SuspendLayout()
        CType(Me.nudPackageLimit1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.CausesValidation = False
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(306, 162)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 7
        Me.btnCancel.Text = "&Cancel"
        '
        'btnOk
        '
        Me.btnOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOk.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOk.Location = New System.Drawing.Point(226, 162)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.TabIndex = 6
        Me.btnOk.Text = "&OK"
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.txtAuthCode)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.ckPackageLimit3)
        Me.GroupBox1.Controls.Add(Me.ckPackagelimit2)
        Me.GroupBox1.Controls.Add(Me.nudPackageLimit1)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.dtpDate)
        Me.GroupBox1.Controls.Add(Me.txtCustomerKeyCode)
        Me.GroupBox1.Controls.Add(Me.txtCompanyName)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(6, 10)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(375, 149)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Licence Details"
        '
        'txtAuthCode
        '
        Me.txtAuthCode.BackColor = System.Drawing.SystemColors.Window
        Me.txtAuthCode.ForeColor = System.Drawing.Color.Black
        Me.txtAuthCode.Location = New System.Drawing.Point(120, 119)
        Me.txtAuthCode.Name = "txtAuthCode"
        Me.txtAuthCode.Size = New System.Drawing.Size(239, 20)
        Me.txtAuthCode.TabIndex = 5
        Me.txtAuthCode.Text = ""
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(18, 122)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(104, 14)
        Me.Label5.TabIndex = 12
        Me.Label5.Text = "Authorisation Code:"
        '
        'ckPackageLimit3
        '
        Me.ckPackageLimit3.Location = New System.Drawing.Point(192, 98)
        Me.ckPackageLimit3.Name = "ckPackageLimit3"
        Me.ckPackageLimit3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ckPackageLimit3.Size = New System.Drawing.Size(105, 18)
        Me.ckPackageLimit3.TabIndex = 4
        Me.ckPackageLimit3.Text = "Package Limit 3"
        Me.ckPackageLimit3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ckPackageLimit3.Visible = False
        '
        'ckPackagelimit2
        '
        Me.ckPackagelimit2.Location = New System.Drawing.Point(30, 97)
        Me.ckPackagelimit2.Name = "ckPackagelimit2"
        Me.ckPackagelimit2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ckPackagelimit2.Size = New System.Drawing.Size(105, 19)
        Me.ckPackagelimit2.TabIndex = 3
        Me.ckPackagelimit2.Text = "Package Limit 2"
        Me.ckPackagelimit2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ckPackagelimit2.Visible = False
        '
        'nudPackageLimit1
        '
        Me.nudPackageLimit1.Location = New System.Drawing.Point(294, 68)
        Me.nudPackageLimit1.Maximum = New Decimal(New Integer() {99999, 0, 0, 0})
        Me.nudPackageLimit1.Name = "nudPackageLimit1"
        Me.nudPackageLimit1.Size = New System.Drawing.Size(63, 20)
        Me.nudPackageLimit1.TabIndex = 2
        Me.nudPackageLimit1.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(210, 71)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(78, 16)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "Package Limit:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'dtpDate
        '
        Me.dtpDate.CustomFormat = "yyyy-MM-dd"
        Me.dtpDate.DroppedDown = False
        Me.dtpDate.FormatEx = Brarozo.Cyvovan.Controls.Extended.DateTimePicker.dtpCustomExtensions.dtpShort
        Me.dtpDate.LinkedTo = Nothing
        Me.dtpDate.Location = New System.Drawing.Point(120, 68)
        Me.dtpDate.MinDate = New Date(2002, 1, 1, 0, 0, 0, 0)
        Me.dtpDate.Name = "dtpDate"
        Me.dtpDate.ReadOnly = False
        Me.dtpDate.RunDate = New Date(2004, 2, 12, 12, 18, 10, 361)
        Me.dtpDate.SelectionLength = 0
        Me.dtpDate.SelectionStart = 0
        Me.dtpDate.ShowButtons = True
        Me.dtpDate.Size = New System.Drawing.Size(86, 20)
        Me.dtpDate.TabIndex = 1
        Me.dtpDate.TabStop = False
        Me.dtpDate.Value = New Date(2002, 1, 1, 0, 0, 0, 0)
        '
        'txtCustomerKeyCode
        '
        Me.txtCustomerKeyCode.BackColor = System.Drawing.SystemColors.Info
        Me.txtCustomerKeyCode.Enabled = False
        Me.txtCustomerKeyCode.Location = New System.Drawing.Point(120, 42)
        Me.txtCustomerKeyCode.Name = "txtCustomerKeyCode"
        Me.txtCustomerKeyCode.Size = New System.Drawing.Size(239, 20)
        Me.txtCustomerKeyCode.TabIndex = 2
        Me.txtCustomerKeyCode.TabStop = False
        Me.txtCustomerKeyCode.Text = ""
        '
        'txtCompanyName
        '
        Me.txtCompanyName.Location = New System.Drawing.Point(120, 16)
        Me.txtCompanyName.Name = "txtCompanyName"
        Me.txtCompanyName.Size = New System.Drawing.Size(239, 20)
        Me.txtCompanyName.TabIndex = 0
        Me.txtCompanyName.Text = ""
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(54, 71)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(68, 16)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Expiry Date:"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(12, 45)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(110, 14)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Customer Key Code:"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(30, 19)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(91, 14)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Company Name:"
        '
        'frmLicence
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(385, 190)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnOk)
        Me.Controls.Add(Me.btnCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmLicence"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Licence"
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.nudPackageLimit1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
