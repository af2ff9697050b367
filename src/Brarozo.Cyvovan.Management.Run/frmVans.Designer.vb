Partial Class frmVans
    Inherits System.Windows.Forms.Form

    Friend WithEvents tabcontrolBenefits As System.Windows.Forms.TabControl
    Friend WithEvents tabVans As System.Windows.Forms.TabPage
    Friend WithEvents dgridVans As System.Windows.Forms.DataGrid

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
        Me.tabcontrolBenefits = New System.Windows.Forms.TabControl
        Me.tabVans = New System.Windows.Forms.TabPage
        Me.dgridVans = New System.Windows.Forms.DataGrid
        Me.tabcontrolBenefits.SuspendLayout()
        Me.tabVans.SuspendLayout()
        CType(Me.dgridVans, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tabcontrolBenefits
        '
        Me.tabcontrolBenefits.Controls.AddRange(New System.Windows.Forms.Control() {Me.tabVans})
        Me.tabcontrolBenefits.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabcontrolBenefits.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.tabcontrolBenefits.ItemSize = New System.Drawing.Size(50, 18)
        Me.tabcontrolBenefits.Name = "tabcontrolBenefits"
        Me.tabcontrolBenefits.Padding = New System.Drawing.Point(0, 0)
        Me.tabcontrolBenefits.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tabcontrolBenefits.SelectedIndex = 0
        Me.tabcontrolBenefits.Size = New System.Drawing.Size(472, 269)
        Me.tabcontrolBenefits.TabIndex = 25
        '
        'tabVans
        '
        Me.tabVans.Controls.AddRange(New System.Windows.Forms.Control() {Me.dgridVans})
        Me.tabVans.DockPadding.All = 2
        Me.tabVans.Location = New System.Drawing.Point(4, 22)
        Me.tabVans.Name = "tabVans"
        Me.tabVans.Size = New System.Drawing.Size(464, 243)
        Me.tabVans.TabIndex = 1
        Me.tabVans.Text = "Vans"
        Me.tabVans.Visible = False
        '
        'dgridVans
        '
        Me.dgridVans.AllowNavigation = False
        Me.dgridVans.AllowSorting = False
        Me.dgridVans.AlternatingBackColor = System.Drawing.Color.LightGray
        Me.dgridVans.BackColor = System.Drawing.Color.Gainsboro
        Me.dgridVans.BackgroundColor = System.Drawing.Color.Silver
        Me.dgridVans.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgridVans.CaptionBackColor = System.Drawing.Color.LightSteelBlue
        Me.dgridVans.CaptionForeColor = System.Drawing.Color.MidnightBlue
        Me.dgridVans.CaptionVisible = False
        Me.dgridVans.DataMember = "clientsVans"
        Me.dgridVans.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgridVans.FlatMode = True
        Me.dgridVans.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.dgridVans.ForeColor = System.Drawing.Color.Black
        Me.dgridVans.GridLineColor = System.Drawing.Color.DimGray
        Me.dgridVans.GridLineStyle = System.Windows.Forms.DataGridLineStyle.None
        Me.dgridVans.HeaderBackColor = System.Drawing.Color.MidnightBlue
        Me.dgridVans.HeaderFont = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.dgridVans.HeaderForeColor = System.Drawing.Color.White
        Me.dgridVans.LinkColor = System.Drawing.Color.MidnightBlue
        Me.dgridVans.Location = New System.Drawing.Point(2, 2)
        Me.dgridVans.Name = "dgridVans"
        Me.dgridVans.ParentRowsBackColor = System.Drawing.Color.DarkGray
        Me.dgridVans.ParentRowsForeColor = System.Drawing.Color.Black
        Me.dgridVans.ReadOnly = True
        Me.dgridVans.RowHeadersVisible = False
        Me.dgridVans.SelectionBackColor = System.Drawing.Color.CadetBlue
        Me.dgridVans.SelectionForeColor = System.Drawing.Color.White
        Me.dgridVans.Size = New System.Drawing.Size(460, 239)
        Me.dgridVans.TabIndex = 0
        '
        'frmVans
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(472, 269)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.tabcontrolBenefits})
        Me.Name = "frmVans"
        Me.Text = "frmVans"
        Me.tabcontrolBenefits.ResumeLayout(False)
        Me.tabVans.ResumeLayout(False)
        CType(Me.dgridVans, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
