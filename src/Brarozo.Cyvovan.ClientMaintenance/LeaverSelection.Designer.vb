Partial Class LeaverSelection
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents RadioAll As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents RadioCurrent As System.Windows.Forms.RadioButton
    Friend WithEvents RadioLeaverThisPeriod As System.Windows.Forms.RadioButton
    Friend WithEvents RadioLeaverThisYear As System.Windows.Forms.RadioButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnCancel As System.Windows.Forms.Button

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.RadioAll = New System.Windows.Forms.RadioButton
        Me.RadioLeaverThisYear = New System.Windows.Forms.RadioButton
        Me.RadioLeaverThisPeriod = New System.Windows.Forms.RadioButton
        Me.RadioCurrent = New System.Windows.Forms.RadioButton
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(16, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(256, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Which employees do you want to import?"
        '
        'btnOK
        '
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOK.Location = New System.Drawing.Point(104, 208)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.TabIndex = 1
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(192, 208)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = "Cancel"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.RadioAll)
        Me.GroupBox1.Controls.Add(Me.RadioLeaverThisYear)
        Me.GroupBox1.Controls.Add(Me.RadioLeaverThisPeriod)
        Me.GroupBox1.Controls.Add(Me.RadioCurrent)
        Me.GroupBox1.Location = New System.Drawing.Point(16, 40)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(256, 152)
        Me.GroupBox1.TabIndex = 3
        Me.GroupBox1.TabStop = False
        '
        'RadioAll
        '
        Me.RadioAll.Location = New System.Drawing.Point(16, 112)
        Me.RadioAll.Name = "RadioAll"
        Me.RadioAll.Size = New System.Drawing.Size(232, 24)
        Me.RadioAll.TabIndex = 4
        Me.RadioAll.Tag = "4"
        Me.RadioAll.Text = "All employees"
        '
        'RadioLeaverThisYear
        '
        Me.RadioLeaverThisYear.Location = New System.Drawing.Point(16, 80)
        Me.RadioLeaverThisYear.Name = "RadioLeaverThisYear"
        Me.RadioLeaverThisYear.Size = New System.Drawing.Size(232, 24)
        Me.RadioLeaverThisYear.TabIndex = 3
        Me.RadioLeaverThisYear.Tag = "3"
        Me.RadioLeaverThisYear.Text = "Current employees + leavers this year"
        '
        'RadioLeaverThisPeriod
        '
        Me.RadioLeaverThisPeriod.Location = New System.Drawing.Point(16, 48)
        Me.RadioLeaverThisPeriod.Name = "RadioLeaverThisPeriod"
        Me.RadioLeaverThisPeriod.Size = New System.Drawing.Size(232, 24)
        Me.RadioLeaverThisPeriod.TabIndex = 2
        Me.RadioLeaverThisPeriod.Tag = "2"
        Me.RadioLeaverThisPeriod.Text = "Current employees + leavers this period"
        '
        'RadioCurrent
        '
        Me.RadioCurrent.Checked = True
        Me.RadioCurrent.Location = New System.Drawing.Point(16, 16)
        Me.RadioCurrent.Name = "RadioCurrent"
        Me.RadioCurrent.Size = New System.Drawing.Size(232, 24)
        Me.RadioCurrent.TabIndex = 1
        Me.RadioCurrent.TabStop = True
        Me.RadioCurrent.Tag = "1"
        Me.RadioCurrent.Text = "Current employees"
        '
        'LeaverSelection
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(290, 244)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "LeaverSelection"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Import Leavers"
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
