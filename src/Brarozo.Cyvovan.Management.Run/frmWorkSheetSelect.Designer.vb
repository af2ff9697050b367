<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmWorkSheetSelect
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
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents chkboxWorksheet6 As System.Windows.Forms.CheckBox
    Friend WithEvents chkboxWorksheet5 As System.Windows.Forms.CheckBox
    Friend WithEvents chkboxWorksheet4 As System.Windows.Forms.CheckBox
    Friend WithEvents chkboxWorksheet1 As System.Windows.Forms.CheckBox
    Friend WithEvents chkboxWorksheet2 As System.Windows.Forms.CheckBox
    Friend WithEvents chkboxWorksheet3 As System.Windows.Forms.CheckBox
    Friend WithEvents btnAccept As System.Windows.Forms.Button

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmWorkSheetSelect))
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnAccept = New System.Windows.Forms.Button()
        Me.chkboxWorksheet1 = New System.Windows.Forms.CheckBox()
        Me.chkboxWorksheet2 = New System.Windows.Forms.CheckBox()
        Me.chkboxWorksheet3 = New System.Windows.Forms.CheckBox()
        Me.chkboxWorksheet4 = New System.Windows.Forms.CheckBox()
        Me.chkboxWorksheet5 = New System.Windows.Forms.CheckBox()
        Me.chkboxWorksheet6 = New System.Windows.Forms.CheckBox()
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(328, 232)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 4
        Me.btnCancel.Text = "&Cancel"
        '
        'btnAccept
        '
        Me.btnAccept.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnAccept.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnAccept.Location = New System.Drawing.Point(232, 232)
        Me.btnAccept.Name = "btnAccept"
        Me.btnAccept.TabIndex = 3
        Me.btnAccept.Text = "&Print"
        '
        'chkboxWorksheet1
        '
        Me.chkboxWorksheet1.Location = New System.Drawing.Point(24, 16)
        Me.chkboxWorksheet1.Name = "chkboxWorksheet1"
        Me.chkboxWorksheet1.Size = New System.Drawing.Size(392, 24)
        Me.chkboxWorksheet1.TabIndex = 5
        Me.chkboxWorksheet1.Text = "Work sheet 1 - Living accommodation"
        '
        'chkboxWorksheet2
        '
        Me.chkboxWorksheet2.Location = New System.Drawing.Point(24, 48)
        Me.chkboxWorksheet2.Name = "chkboxWorksheet2"
        Me.chkboxWorksheet2.Size = New System.Drawing.Size(392, 24)
        Me.chkboxWorksheet2.TabIndex = 6
        Me.chkboxWorksheet2.Text = "Work sheet 2 - Car and car fuel benefit"
        '
        'chkboxWorksheet3
        '
        Me.chkboxWorksheet3.Location = New System.Drawing.Point(24, 80)
        Me.chkboxWorksheet3.Name = "chkboxWorksheet3"
        Me.chkboxWorksheet3.Size = New System.Drawing.Size(392, 24)
        Me.chkboxWorksheet3.TabIndex = 7
        Me.chkboxWorksheet3.Text = "Work sheet 3 - Vans available for private use - Blank"
        '
        'chkboxWorksheet4
        '
        Me.chkboxWorksheet4.Location = New System.Drawing.Point(24, 112)
        Me.chkboxWorksheet4.Name = "chkboxWorksheet4"
        Me.chkboxWorksheet4.Size = New System.Drawing.Size(392, 24)
        Me.chkboxWorksheet4.TabIndex = 8
        Me.chkboxWorksheet4.Text = "Work sheet 4 - Interest free and low interest loans"
        '
        'chkboxWorksheet5
        '
        Me.chkboxWorksheet5.Location = New System.Drawing.Point(24, 144)
        Me.chkboxWorksheet5.Name = "chkboxWorksheet5"
        Me.chkboxWorksheet5.Size = New System.Drawing.Size(392, 24)
        Me.chkboxWorksheet5.TabIndex = 9
        Me.chkboxWorksheet5.Text = "Work sheet 5 - Relocation expenses payments and benefits"
        '
        'chkboxWorksheet6
        '
        Me.chkboxWorksheet6.Location = New System.Drawing.Point(24, 176)
        Me.chkboxWorksheet6.Name = "chkboxWorksheet6"
        Me.chkboxWorksheet6.Size = New System.Drawing.Size(392, 24)
        Me.chkboxWorksheet6.TabIndex = 10
        Me.chkboxWorksheet6.Text = "Work sheet 6 - Mileage allowance payments and passenger payments"
        '
        'frmWorkSheetSelect
        '
        Me.AcceptButton = Me.btnAccept
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(434, 274)
        Me.Controls.Add(Me.chkboxWorksheet6)
        Me.Controls.Add(Me.chkboxWorksheet5)
        Me.Controls.Add(Me.chkboxWorksheet4)
        Me.Controls.Add(Me.chkboxWorksheet3)
        Me.Controls.Add(Me.chkboxWorksheet2)
        Me.Controls.Add(Me.chkboxWorksheet1)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnAccept)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmWorkSheetSelect"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Work Sheet Selection"
        Me.ResumeLayout(False)

    End Sub

End Class
