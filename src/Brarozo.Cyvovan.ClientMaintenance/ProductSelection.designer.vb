<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ProductSelection
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents RadioEarnie As System.Windows.Forms.RadioButton
    Friend WithEvents RadioPAYE As System.Windows.Forms.RadioButton
    Friend WithEvents RadioHR As System.Windows.Forms.RadioButton
    Friend WithEvents RadioIPB As System.Windows.Forms.RadioButton
    Friend WithEvents RadioIPP As System.Windows.Forms.RadioButton
    Friend WithEvents RadioBureau As System.Windows.Forms.RadioButton
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.RadioBureau = New System.Windows.Forms.RadioButton
        Me.RadioIPP = New System.Windows.Forms.RadioButton
        Me.RadioIPB = New System.Windows.Forms.RadioButton
        Me.RadioEarnie = New System.Windows.Forms.RadioButton
        Me.RadioPAYE = New System.Windows.Forms.RadioButton
        Me.RadioHR = New System.Windows.Forms.RadioButton
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.RadioBureau)
        Me.GroupBox1.Controls.Add(Me.RadioIPP)
        Me.GroupBox1.Controls.Add(Me.RadioIPB)
        Me.GroupBox1.Controls.Add(Me.RadioEarnie)
        Me.GroupBox1.Controls.Add(Me.RadioPAYE)
        Me.GroupBox1.Controls.Add(Me.RadioHR)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(222, 204)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'RadioBureau
        '
        Me.RadioBureau.Location = New System.Drawing.Point(24, 168)
        Me.RadioBureau.Name = "RadioBureau"
        Me.RadioBureau.Size = New System.Drawing.Size(156, 24)
        Me.RadioBureau.TabIndex = 5
        Me.RadioBureau.Tag = "6"
        Me.RadioBureau.Text = "BRAROZO Bureau Payroll"
        '
        'RadioIPP
        '
        Me.RadioIPP.Location = New System.Drawing.Point(24, 138)
        Me.RadioIPP.Name = "RadioIPP"
        Me.RadioIPP.Size = New System.Drawing.Size(156, 24)
        Me.RadioIPP.TabIndex = 4
        Me.RadioIPP.Tag = "4"
        Me.RadioIPP.Text = "BRAROZO Payroll Professional"
        '
        'RadioIPB
        '
        Me.RadioIPB.Location = New System.Drawing.Point(24, 108)
        Me.RadioIPB.Name = "RadioIPB"
        Me.RadioIPB.Size = New System.Drawing.Size(156, 24)
        Me.RadioIPB.TabIndex = 3
        Me.RadioIPB.Tag = "5"
        Me.RadioIPB.Text = "BRAROZO Payroll Business"
        '
        'RadioEarnie
        '
        Me.RadioEarnie.Location = New System.Drawing.Point(24, 78)
        Me.RadioEarnie.Name = "RadioEarnie"
        Me.RadioEarnie.Size = New System.Drawing.Size(156, 24)
        Me.RadioEarnie.TabIndex = 2
        Me.RadioEarnie.Tag = "3"
        Me.RadioEarnie.Text = "EARNIE"
        '
        'RadioPAYE
        '
        Me.RadioPAYE.Location = New System.Drawing.Point(24, 48)
        Me.RadioPAYE.Name = "RadioPAYE"
        Me.RadioPAYE.Size = New System.Drawing.Size(156, 24)
        Me.RadioPAYE.TabIndex = 1
        Me.RadioPAYE.Tag = "1"
        Me.RadioPAYE.Text = "PAYE-Master"
        '
        'RadioHR
        '
        Me.RadioHR.Location = New System.Drawing.Point(24, 18)
        Me.RadioHR.Name = "RadioHR"
        Me.RadioHR.Size = New System.Drawing.Size(156, 24)
        Me.RadioHR.TabIndex = 0
        Me.RadioHR.Tag = "2"
        Me.RadioHR.Text = "HR Manager"
        '
        'btnOK
        '
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOK.Enabled = False
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(71, 230)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.TabIndex = 4
        Me.btnOK.Text = "&OK"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(158, 230)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 5
        Me.btnCancel.Text = "&Cancel"
        '
        'ProductSelection
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(250, 266)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ProductSelection"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Product Selection"
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
