' Fills the splash text box with licence details, the application version, and product and company
' names, one item per CRLF-ended line. A timer then counts ticks from Load and disables itself on
' the 31st tick.
Imports System.Security
Imports System.Security. _
  Principal
Imports System.Runtime.InteropServices

Imports System
Imports Microsoft.Win32.SafeHandles

Imports Brarozo.Cyvovan.CCentralLicences
Partial Public Class frmSplash

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private m_DispLic As Boolean

    Private Sub frmSplash_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim lic As New CLicencing(3)
        ' Chr(13) & Chr(10) is CRLF, which ends each item's line.
        txtDetails.Text = lic.CustomerName & Chr(13) & Chr(10)
        txtDetails.Text = txtDetails.Text & "version: " & Application.ProductVersion & Chr(13) & Chr(10)

        txtDetails.Text = txtDetails.Text & "Package Limit: " & lic.PackageLimit1 & Chr(13) & Chr(10)
        txtDetails.Text = txtDetails.Text & "Expiry Date: " & lic.Expires.ToShortDateString & Chr(13) & Chr(10)

        Dim aiProduct As New AssemblyInfo
        txtDetails.Text = txtDetails.Text & aiProduct.Product & Chr(13) & Chr(10)
        txtDetails.Text = txtDetails.Text & aiProduct.Company & Chr(13) & Chr(10)


        ' Resets the counter so the tick cutoff is measured from Load.
        iCount = 0
    End Sub
    Dim iCount As Long
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Application.DoEvents()
        iCount = iCount + 1
        If iCount = 1 Then
            m_DispLic = True
            m_DispLic = False
        End If
        ' m_DispLic ends every tick False, so this check always passes; iCount 31 is the first
        ' value above 30 and stops the timer.
        If Not m_DispLic Then
            If iCount > 30 Then
                Timer1.Enabled = False
            End If
        End If

    End Sub

    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click

    End Sub

    Private Sub txtDetails_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDetails.TextChanged

    End Sub
End Class
