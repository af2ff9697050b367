Partial Public Class Reports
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
    Friend WithEvents CRViewer As CrystalDecisions.Windows.Forms.CrystalReportViewer
    Friend WithEvents btnMultiplePrint As System.Windows.Forms.Button
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Reports))
        Me.CRViewer = New CrystalDecisions.Windows.Forms.CrystalReportViewer
        Me.btnMultiplePrint = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'CRViewer
        '
        Me.CRViewer.ActiveViewIndex = -1
        Me.CRViewer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CRViewer.Name = "CRViewer"
        Me.CRViewer.ReportSource = Nothing
        Me.CRViewer.Size = New System.Drawing.Size(848, 574)
        Me.CRViewer.TabIndex = 0
        '
        'btnMultiplePrint
        '
        Me.btnMultiplePrint.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnMultiplePrint.Location = New System.Drawing.Point(312, 2)
        Me.btnMultiplePrint.Name = "btnMultiplePrint"
        Me.btnMultiplePrint.Size = New System.Drawing.Size(120, 23)
        Me.btnMultiplePrint.TabIndex = 1
        Me.btnMultiplePrint.Text = "&Multiple Copy Print..."
        '
        'Reports
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(848, 574)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnMultiplePrint, Me.CRViewer})
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Reports"
        Me.Text = "Reports"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.ResumeLayout(False)

    End Sub

End Class
