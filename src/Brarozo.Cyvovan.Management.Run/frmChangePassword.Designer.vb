<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmChangePassword
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents lblExistingPass As System.Windows.Forms.Label
    Friend WithEvents lblNewPass As System.Windows.Forms.Label
    Friend WithEvents lblConfirmNewPass As System.Windows.Forms.Label
    Friend WithEvents txtExistingPass As Brarozo.Cyvovan.Controls.Extended.PasswordBox
    Friend WithEvents txtNewPass As Brarozo.Cyvovan.Controls.Extended.PasswordBox
    Friend WithEvents txtConfirmNewPass As Brarozo.Cyvovan.Controls.Extended.PasswordBox

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmChangePassword))
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtConfirmNewPass = New Brarozo.Cyvovan.Controls.Extended.PasswordBox()
        Me.txtNewPass = New Brarozo.Cyvovan.Controls.Extended.PasswordBox()
        Me.txtExistingPass = New Brarozo.Cyvovan.Controls.Extended.PasswordBox()
        Me.lblConfirmNewPass = New System.Windows.Forms.Label()
        Me.lblNewPass = New System.Windows.Forms.Label()
        Me.lblExistingPass = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnOK.Location = New System.Drawing.Point(176, 160)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.TabIndex = 3
        Me.btnOK.Text = "&OK"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnCancel.Location = New System.Drawing.Point(261, 160)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 4
        Me.btnCancel.Text = "&Cancel"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtConfirmNewPass)
        Me.GroupBox1.Controls.Add(Me.txtNewPass)
        Me.GroupBox1.Controls.Add(Me.txtExistingPass)
        Me.GroupBox1.Controls.Add(Me.lblConfirmNewPass)
        Me.GroupBox1.Controls.Add(Me.lblNewPass)
        Me.GroupBox1.Controls.Add(Me.lblExistingPass)
        Me.GroupBox1.Location = New System.Drawing.Point(16, 16)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(320, 128)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        '
        'txtConfirmNewPass
        '
        Me.txtConfirmNewPass.Location = New System.Drawing.Point(152, 88)
        Me.txtConfirmNewPass.MaxLength = 10
        Me.txtConfirmNewPass.Name = "txtConfirmNewPass"
        Me.txtConfirmNewPass.Size = New System.Drawing.Size(152, 20)
        Me.txtConfirmNewPass.TabIndex = 2
        Me.txtConfirmNewPass.Text = ""
        '
        'txtNewPass
        '
        Me.txtNewPass.Location = New System.Drawing.Point(152, 56)
        Me.txtNewPass.MaxLength = 10
        Me.txtNewPass.Name = "txtNewPass"
        Me.txtNewPass.Size = New System.Drawing.Size(152, 20)
        Me.txtNewPass.TabIndex = 1
        Me.txtNewPass.Text = ""
        '
        'txtExistingPass
        '
        Me.txtExistingPass.Location = New System.Drawing.Point(152, 24)
        Me.txtExistingPass.MaxLength = 10
        Me.txtExistingPass.Name = "txtExistingPass"
        Me.txtExistingPass.Size = New System.Drawing.Size(152, 20)
        Me.txtExistingPass.TabIndex = 0
        Me.txtExistingPass.Text = ""
        '
        'lblConfirmNewPass
        '
        Me.lblConfirmNewPass.Location = New System.Drawing.Point(16, 92)
        Me.lblConfirmNewPass.Name = "lblConfirmNewPass"
        Me.lblConfirmNewPass.Size = New System.Drawing.Size(128, 16)
        Me.lblConfirmNewPass.TabIndex = 2
        Me.lblConfirmNewPass.Text = "Confirm New Password"
        '
        'lblNewPass
        '
        Me.lblNewPass.Location = New System.Drawing.Point(16, 60)
        Me.lblNewPass.Name = "lblNewPass"
        Me.lblNewPass.Size = New System.Drawing.Size(128, 16)
        Me.lblNewPass.TabIndex = 1
        Me.lblNewPass.Text = "Enter New Password"
        '
        'lblExistingPass
        '
        Me.lblExistingPass.Location = New System.Drawing.Point(16, 28)
        Me.lblExistingPass.Name = "lblExistingPass"
        Me.lblExistingPass.Size = New System.Drawing.Size(128, 16)
        Me.lblExistingPass.TabIndex = 0
        Me.lblExistingPass.Text = "Enter Existing Password"
        '
        'frmChangePassword
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(354, 199)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmChangePassword"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Alter Password"
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
