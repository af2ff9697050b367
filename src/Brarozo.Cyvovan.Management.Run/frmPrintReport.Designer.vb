Partial Class frmPrintReport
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

    Friend WithEvents gbPrintingReport As System.Windows.Forms.GroupBox

    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents btnSelect As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button

    Friend WithEvents lblReportDetails As System.Windows.Forms.Label
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmPrintReport))
        Me.gbPrintingReport = New System.Windows.Forms.GroupBox
        Me.lblReportDetails = New System.Windows.Forms.Label
        Me.btnPrint = New System.Windows.Forms.Button
        Me.btnSelect = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.gbPrintingReport.SuspendLayout()
        Me.SuspendLayout()
        '
        'gbPrintingReport
        '
        Me.gbPrintingReport.Controls.Add(Me.lblReportDetails)
        Me.gbPrintingReport.Location = New System.Drawing.Point(32, 24)
        Me.gbPrintingReport.Name = "gbPrintingReport"
        Me.gbPrintingReport.Size = New System.Drawing.Size(352, 72)
        Me.gbPrintingReport.TabIndex = 0
        Me.gbPrintingReport.TabStop = False
        '
        'lblReportDetails
        '
        Me.lblReportDetails.Location = New System.Drawing.Point(16, 24)
        Me.lblReportDetails.Name = "lblReportDetails"
        Me.lblReportDetails.Size = New System.Drawing.Size(320, 32)
        Me.lblReportDetails.TabIndex = 3
        Me.lblReportDetails.Text = "Preparing to print report..."
        Me.lblReportDetails.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnPrint
        '
        Me.btnPrint.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnPrint.Location = New System.Drawing.Point(32, 120)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(128, 23)
        Me.btnPrint.TabIndex = 0
        Me.btnPrint.Text = "&Print selected client(s)"
        '
        'btnSelect
        '
        Me.btnSelect.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSelect.Location = New System.Drawing.Point(176, 120)
        Me.btnSelect.Name = "btnSelect"
        Me.btnSelect.Size = New System.Drawing.Size(96, 23)
        Me.btnSelect.TabIndex = 1
        Me.btnSelect.Text = "&Select clients..."
        '
        'btnCancel
        '
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(310, 120)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = "&Cancel"
        '
        'frmPrintReport
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(416, 159)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnSelect)
        Me.Controls.Add(Me.btnPrint)
        Me.Controls.Add(Me.gbPrintingReport)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPrintReport"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Printing..."
        Me.gbPrintingReport.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
