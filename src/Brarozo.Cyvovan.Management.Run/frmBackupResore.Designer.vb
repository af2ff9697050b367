<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBackupResore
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
    Friend WithEvents btnFinish As System.Windows.Forms.Button
    Friend WithEvents openRestore As System.Windows.Forms.OpenFileDialog
    Friend WithEvents chFileLocation As System.Windows.Forms.ColumnHeader
    Friend WithEvents lvBackupFiles As System.Windows.Forms.ListView
    Friend WithEvents btnBackup As System.Windows.Forms.Button
    Friend WithEvents btnRestore As System.Windows.Forms.Button
    Friend WithEvents btnBrowse As System.Windows.Forms.Button
    Friend WithEvents lblBackupFiles As System.Windows.Forms.Label
    Friend WithEvents chFileName As System.Windows.Forms.ColumnHeader
    Friend WithEvents chBackupDate As System.Windows.Forms.ColumnHeader
    Friend WithEvents chFilePath As System.Windows.Forms.ColumnHeader
    Friend WithEvents lvDataLocation As System.Windows.Forms.ListView
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents lblDatabaseLoc As System.Windows.Forms.Label
    Friend WithEvents saveBackup As System.Windows.Forms.SaveFileDialog

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lvDataLocation = New System.Windows.Forms.ListView
        Me.chFileLocation = New System.Windows.Forms.ColumnHeader
        Me.lvBackupFiles = New System.Windows.Forms.ListView
        Me.chFileName = New System.Windows.Forms.ColumnHeader
        Me.chBackupDate = New System.Windows.Forms.ColumnHeader
        Me.chFilePath = New System.Windows.Forms.ColumnHeader
        Me.btnBackup = New System.Windows.Forms.Button
        Me.btnRestore = New System.Windows.Forms.Button
        Me.btnDelete = New System.Windows.Forms.Button
        Me.btnBrowse = New System.Windows.Forms.Button
        Me.btnFinish = New System.Windows.Forms.Button
        Me.lblDatabaseLoc = New System.Windows.Forms.Label
        Me.lblBackupFiles = New System.Windows.Forms.Label
        Me.openRestore = New System.Windows.Forms.OpenFileDialog
        Me.saveBackup = New System.Windows.Forms.SaveFileDialog
        Me.SuspendLayout()
        '
        'lvDataLocation
        '
        Me.lvDataLocation.AllowColumnReorder = True
        Me.lvDataLocation.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.chFileLocation})
        Me.lvDataLocation.FullRowSelect = True
        Me.lvDataLocation.HideSelection = False
        Me.lvDataLocation.Location = New System.Drawing.Point(12, 30)
        Me.lvDataLocation.MultiSelect = False
        Me.lvDataLocation.Name = "lvDataLocation"
        Me.lvDataLocation.Size = New System.Drawing.Size(492, 54)
        Me.lvDataLocation.Sorting = System.Windows.Forms.SortOrder.Ascending
        Me.lvDataLocation.TabIndex = 0
        Me.lvDataLocation.View = System.Windows.Forms.View.Details
        '
        'chFileLocation
        '
        Me.chFileLocation.Text = "File Path"
        Me.chFileLocation.Width = 488
        '
        'lvBackupFiles
        '
        Me.lvBackupFiles.AllowColumnReorder = True
        Me.lvBackupFiles.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lvBackupFiles.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.chFileName, Me.chBackupDate, Me.chFilePath})
        Me.lvBackupFiles.FullRowSelect = True
        Me.lvBackupFiles.HideSelection = False
        Me.lvBackupFiles.Location = New System.Drawing.Point(12, 120)
        Me.lvBackupFiles.MultiSelect = False
        Me.lvBackupFiles.Name = "lvBackupFiles"
        Me.lvBackupFiles.Size = New System.Drawing.Size(492, 150)
        Me.lvBackupFiles.TabIndex = 1
        Me.lvBackupFiles.View = System.Windows.Forms.View.Details
        '
        'chFileName
        '
        Me.chFileName.Text = "File Name"
        Me.chFileName.Width = 100
        '
        'chBackupDate
        '
        Me.chBackupDate.Text = "Backup Date"
        Me.chBackupDate.Width = 80
        '
        'chFilePath
        '
        Me.chFilePath.Text = "File Path"
        Me.chFilePath.Width = 350
        '
        'btnBackup
        '
        Me.btnBackup.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnBackup.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnBackup.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnBackup.Location = New System.Drawing.Point(516, 36)
        Me.btnBackup.Name = "btnBackup"
        Me.btnBackup.TabIndex = 2
        Me.btnBackup.Text = "Backup"
        '
        'btnRestore
        '
        Me.btnRestore.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnRestore.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnRestore.Location = New System.Drawing.Point(516, 126)
        Me.btnRestore.Name = "btnRestore"
        Me.btnRestore.Size = New System.Drawing.Size(114, 23)
        Me.btnRestore.TabIndex = 3
        Me.btnRestore.Text = "Restore Selected File"
        '
        'btnDelete
        '
        Me.btnDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDelete.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnDelete.Location = New System.Drawing.Point(516, 162)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(114, 23)
        Me.btnDelete.TabIndex = 4
        Me.btnDelete.Text = "Delete Selected File"
        '
        'btnBrowse
        '
        Me.btnBrowse.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnBrowse.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnBrowse.Location = New System.Drawing.Point(516, 198)
        Me.btnBrowse.Name = "btnBrowse"
        Me.btnBrowse.TabIndex = 5
        Me.btnBrowse.Text = "Browse..."
        '
        'btnFinish
        '
        Me.btnFinish.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFinish.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnFinish.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnFinish.Location = New System.Drawing.Point(516, 246)
        Me.btnFinish.Name = "btnFinish"
        Me.btnFinish.TabIndex = 6
        Me.btnFinish.Text = "Finish"
        '
        'lblDatabaseLoc
        '
        Me.lblDatabaseLoc.Location = New System.Drawing.Point(18, 12)
        Me.lblDatabaseLoc.Name = "lblDatabaseLoc"
        Me.lblDatabaseLoc.Size = New System.Drawing.Size(100, 18)
        Me.lblDatabaseLoc.TabIndex = 7
        Me.lblDatabaseLoc.Text = "Database Location"
        '
        'lblBackupFiles
        '
        Me.lblBackupFiles.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblBackupFiles.Location = New System.Drawing.Point(18, 102)
        Me.lblBackupFiles.Name = "lblBackupFiles"
        Me.lblBackupFiles.Size = New System.Drawing.Size(100, 18)
        Me.lblBackupFiles.TabIndex = 8
        Me.lblBackupFiles.Text = "Backup Files"
        '
        'openRestore
        '
        Me.openRestore.Title = "Restore"
        '
        'frmBackupResore
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnFinish
        Me.ClientSize = New System.Drawing.Size(642, 287)
        Me.Controls.Add(Me.lblBackupFiles)
        Me.Controls.Add(Me.lblDatabaseLoc)
        Me.Controls.Add(Me.btnFinish)
        Me.Controls.Add(Me.btnBrowse)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnRestore)
        Me.Controls.Add(Me.btnBackup)
        Me.Controls.Add(Me.lvBackupFiles)
        Me.Controls.Add(Me.lvDataLocation)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmBackupResore"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Backup/Restore File"
        Me.ResumeLayout(False)

    End Sub

End Class
