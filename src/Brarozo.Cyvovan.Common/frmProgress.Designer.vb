Partial Class frmProgress
    Inherits System.Windows.Forms.Form

    Friend WithEvents progEmployees As System.Windows.Forms.ProgressBar
    Friend WithEvents labelEmployee As System.Windows.Forms.Label
    Public WithEvents btnCancel As System.Windows.Forms.Button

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
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmProgress))
        Me.progEmployees = New System.Windows.Forms.ProgressBar
        Me.labelEmployee = New System.Windows.Forms.Label
        Me.btnCancel = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'progEmployees
        '
        Me.progEmployees.Location = New System.Drawing.Point(8, 48)
        Me.progEmployees.Name = "progEmployees"
        Me.progEmployees.Size = New System.Drawing.Size(296, 23)
        Me.progEmployees.TabIndex = 0
        '
        'labelEmployee
        '
        Me.labelEmployee.Location = New System.Drawing.Point(8, 8)
        Me.labelEmployee.Name = "labelEmployee"
        Me.labelEmployee.Size = New System.Drawing.Size(296, 28)
        Me.labelEmployee.TabIndex = 1
        Me.labelEmployee.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnCancel
        '
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(228, 84)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = "&Cancel"
        '
        'frmProgress
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(314, 115)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.labelEmployee)
        Me.Controls.Add(Me.progEmployees)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmProgress"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Calculations for P11D(b)"
        Me.ResumeLayout(False)

    End Sub

End Class
