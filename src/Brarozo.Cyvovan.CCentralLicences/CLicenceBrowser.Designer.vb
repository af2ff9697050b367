<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class CLicenceBrowser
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
    Friend WithEvents clnLicenceType As System.Windows.Forms.ColumnHeader
    Friend WithEvents clnDateEntered As System.Windows.Forms.ColumnHeader
    Friend WithEvents clnExpiryDate As System.Windows.Forms.ColumnHeader
    Friend WithEvents clnLimit As System.Windows.Forms.ColumnHeader
    Friend WithEvents tvProducts As System.Windows.Forms.TreeView
    Friend WithEvents tbOptions As System.Windows.Forms.TabControl
    Friend WithEvents tbLicences As System.Windows.Forms.TabPage
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents lvLicences As System.Windows.Forms.ListView
    Friend WithEvents tbSummary As System.Windows.Forms.TabPage

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.tvProducts = New System.Windows.Forms.TreeView
        Me.tbOptions = New System.Windows.Forms.TabControl
        Me.tbLicences = New System.Windows.Forms.TabPage
        Me.btnAdd = New System.Windows.Forms.Button
        Me.lvLicences = New System.Windows.Forms.ListView
        Me.clnLicenceType = New System.Windows.Forms.ColumnHeader
        Me.clnDateEntered = New System.Windows.Forms.ColumnHeader
        Me.clnExpiryDate = New System.Windows.Forms.ColumnHeader
        Me.clnLimit = New System.Windows.Forms.ColumnHeader
        Me.tbSummary = New System.Windows.Forms.TabPage
        Me.tbOptions.SuspendLayout()
        Me.tbLicences.SuspendLayout()
        Me.SuspendLayout()
        '
        'tvProducts
        '
        Me.tvProducts.Location = New System.Drawing.Point(0, 1)
        Me.tvProducts.Name = "tvProducts"
        Me.tvProducts.Size = New System.Drawing.Size(175, 363)
        Me.tvProducts.TabIndex = 0
        '
        'tbOptions
        '
        Me.tbOptions.Controls.AddRange(New System.Windows.Forms.Control() {Me.tbLicences, Me.tbSummary})
        Me.tbOptions.Location = New System.Drawing.Point(182, 4)
        Me.tbOptions.Name = "tbOptions"
        Me.tbOptions.SelectedIndex = 0
        Me.tbOptions.Size = New System.Drawing.Size(324, 356)
        Me.tbOptions.TabIndex = 1
        '
        'tbLicences
        '
        Me.tbLicences.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnAdd, Me.lvLicences})
        Me.tbLicences.Enabled = False
        Me.tbLicences.Location = New System.Drawing.Point(4, 22)
        Me.tbLicences.Name = "tbLicences"
        Me.tbLicences.Size = New System.Drawing.Size(316, 330)
        Me.tbLicences.TabIndex = 0
        Me.tbLicences.Text = "Licence"
        '
        'btnAdd
        '
        Me.btnAdd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAdd.Location = New System.Drawing.Point(250, 305)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(54, 19)
        Me.btnAdd.TabIndex = 1
        Me.btnAdd.Text = "Add"
        '
        'lvLicences
        '
        Me.lvLicences.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.clnLicenceType, Me.clnDateEntered, Me.clnExpiryDate, Me.clnLimit})
        Me.lvLicences.FullRowSelect = True
        Me.lvLicences.Location = New System.Drawing.Point(5, 7)
        Me.lvLicences.Name = "lvLicences"
        Me.lvLicences.Size = New System.Drawing.Size(308, 290)
        Me.lvLicences.TabIndex = 0
        Me.lvLicences.View = System.Windows.Forms.View.Details
        '
        'clnLicenceType
        '
        Me.clnLicenceType.Text = "Type"
        Me.clnLicenceType.Width = 40
        '
        'clnDateEntered
        '
        Me.clnDateEntered.Text = "Created"
        '
        'clnExpiryDate
        '
        Me.clnExpiryDate.Text = "Expires"
        '
        'clnLimit
        '
        Me.clnLimit.Text = "Limit"
        '
        'tbSummary
        '
        Me.tbSummary.Location = New System.Drawing.Point(4, 22)
        Me.tbSummary.Name = "tbSummary"
        Me.tbSummary.Size = New System.Drawing.Size(316, 330)
        Me.tbSummary.TabIndex = 1
        Me.tbSummary.Text = "Summary"
        '
        'CLicenceBrowser
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(511, 367)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.tbOptions, Me.tvProducts})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "CLicenceBrowser"
        Me.ShowInTaskbar = False
        Me.Text = "Browse Licences"
        Me.tbOptions.ResumeLayout(False)
        Me.tbLicences.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
