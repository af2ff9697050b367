<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmClientType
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

    Friend WithEvents btnAccept As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents labelClientType As System.Windows.Forms.Label
    Friend WithEvents lvClientType As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.btnAccept = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.labelClientType = New System.Windows.Forms.Label()
        Me.lvClientType = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader()
        Me.SuspendLayout()
        '
        'btnAccept
        '
        Me.btnAccept.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnAccept.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnAccept.Location = New System.Drawing.Point(16, 56)
        Me.btnAccept.Name = "btnAccept"
        Me.btnAccept.TabIndex = 0
        Me.btnAccept.Text = "&OK"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(96, 56)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = "&Cancel"
        '
        'labelClientType
        '
        Me.labelClientType.Location = New System.Drawing.Point(8, 0)
        Me.labelClientType.Name = "labelClientType"
        Me.labelClientType.Size = New System.Drawing.Size(168, 23)
        Me.labelClientType.TabIndex = 3
        Me.labelClientType.Text = "Please select a client type"
        Me.labelClientType.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lvClientType
        '
        Me.lvClientType.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2})
        Me.lvClientType.FullRowSelect = True
        Me.lvClientType.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.lvClientType.HideSelection = False
        Me.lvClientType.Location = New System.Drawing.Point(8, 24)
        Me.lvClientType.MultiSelect = False
        Me.lvClientType.Name = "lvClientType"
        Me.lvClientType.Size = New System.Drawing.Size(168, 24)
        Me.lvClientType.TabIndex = 4
        Me.lvClientType.View = System.Windows.Forms.View.Details
        '
        'frmClientType
        '
        Me.AcceptButton = Me.btnAccept
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(186, 84)
        Me.Controls.Add(Me.lvClientType)
        Me.Controls.Add(Me.labelClientType)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnAccept)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmClientType"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Client Type"
        Me.ResumeLayout(False)

    End Sub

End Class
