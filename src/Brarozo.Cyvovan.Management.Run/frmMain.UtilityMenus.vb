' Handles a set of the main form's menu commands and the start-up check that decides whether the
' form may load. CanShow refuses a second running instance and, when the database reports that it
' needs one, runs a database upgrade. The menu handlers share the form-level state m_ClientId,
' m_taxYear and m_bIsEmployeeSelected. The claim, report and mileage-rate handlers do nothing
' while m_ClientId is -1. The sort and tax-year handlers first change their check marks and then
' rebuild menus, tree or report names from the updated state.
Imports System.Management
Imports System.Windows.Forms
Imports System.Drawing.Printing
Imports Microsoft.Win32

Imports Brarozo.Cyvovan.ClientMaintenance
Imports Brarozo.Cyvovan.ClientTreeView
Imports Brarozo.Cyvovan.Reports
Imports Brarozo.Cyvovan.CCentralLicences
Imports Brarozo.Cyvovan.Cars
Imports Brarozo.Cyvovan.Common
Imports Brarozo.Cyvovan.Loans
Imports Brarozo.Cyvovan.MileageAllowance
Imports Brarozo.Cyvovan.Relocation
Imports Brarozo.Cyvovan.Win32Processes
Imports Brarozo.Cyvovan.Accommodation
Imports Brarozo.Cyvovan.General

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    Public Function CanShow() As Boolean
        ' VB's And does not short-circuit, so PreviousInstance is called even when bCanLoad is
        ' already False. Clearing bCanLoad here also skips the upgrade below.
        If PreviousInstance() And bCanLoad = True Then
            MsgBox("There is another instance of Brarozo P11D running", vbOKOnly, "Previous Instance")
            bCanLoad = False
        End If

        Dim dB As New Database
        ' NeedUpgrade returns a string. "True" and "New" lead to the same upgrade call, and any
        ' other value leaves the database as it is.
        If dB.NeedUpgrade = "True" And bCanLoad = True Then
            dB.DoUpgrade(Me, False, Globals.DataPath & "p11d.mdb")
        ElseIf dB.NeedUpgrade = "New" And bCanLoad = True Then
            dB.DoUpgrade(Me, False, Globals.DataPath & "p11d.mdb")
        End If

        ' The result is False if bCanLoad was already False on entry, or if another instance was
        ' found.
        CanShow = bCanLoad
    End Function
#Region " Sort Menu "
    ' Sort Menu 
    Private Sub mnuSortSF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSortSF.Click, mnuSortSFT.Click, mnuSortTFS.Click
        ' The clicked item is recognised by comparing its Text with each sort menu's Text, not by
        ' object identity.
        Dim sClickedItem As String = DirectCast(sender, System.Windows.Forms.MenuItem).Text
        Select Case sClickedItem
            Case mnuSortSF.Text
                mnuSortSF.Checked = True
                mnuSortSFT.Checked = False
                mnuSortTFS.Checked = False
                ' NameFormat values do not follow menu order: SF gives 0, SFT gives 2 and TFS
                ' gives 1.
                Me.clienttreeviewClient.NameFormat = 0
            Case mnuSortSFT.Text
                mnuSortSF.Checked = False
                mnuSortSFT.Checked = True
                mnuSortTFS.Checked = False
                Me.clienttreeviewClient.NameFormat = 2
            Case mnuSortTFS.Text
                mnuSortSF.Checked = False
                mnuSortSFT.Checked = False
                mnuSortTFS.Checked = True
                Me.clienttreeviewClient.NameFormat = 1
        End Select
        ' The employee flag goes in as the string "1" or "0". The tree is reloaded afterwards so
        ' the new name format takes effect.
        SetMenuOptions(m_ClientId, Not bNotLicensed, IIf(m_bIsEmployeeSelected, "1", "0"))
        LoadTreeView()
    End Sub
#End Region
#Region " Update Notes "
    Private Sub MnuUpdateNotes_Click(ByVal _sender As System.Object, ByVal _e As System.EventArgs) Handles MnuUpdateNotes.Click
        Help.ShowHelp(Me, Globals.HelpUpdatesPath & "p11d_updates.chm")
    End Sub
#End Region
#Region " Panel "
    Private Sub panelButtons_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles panelButtons.Paint

    End Sub
#End Region
#Region " Tools Menu "
    ''' <summary>
    ''' The password dialog is modal, so the main form waits until it closes.
    ''' </summary>
    Private Sub MenuItem11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem11.Click
        Dim frmPassword As New frmChangePassword
        frmPassword.ShowDialog()
    End Sub
#End Region
#Region " Other reports "
    Private Sub mnuOtherReport1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOtherReport1.Click
        ' The status text is only visible while the print call runs and is cleared once it
        ' returns.
        statusPanel1.Text = "Printing Class1a Report"
        PrintClass1aReport()
        statusPanel1.Text = ""
    End Sub

    Private Sub mnuOtherReport2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOtherReport2.Click
        ' An m_ClientId of -1 means no client is selected, so the report is skipped.
        If m_ClientId <> -1 Then
            statusPanel1.Text = "Printing Car Allocation Report"
            CallReport(sP11dCarAllocationReport)
            statusPanel1.Text = ""
        End If
    End Sub

#End Region
#Region " Tax year "
    Private Sub mnuTaxYearSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTaxYear2003.Click, mnuTaxYear2004.Click, mnuTaxYear2005.Click, mnuTaxYear2006.Click, mnuTaxYear2007.Click, mnuTaxYear2008.Click, mnuTaxYear2009.Click, mnuTaxYear2010.Click, mnuTaxYear2011.Click, mnuTaxYear2012.Click, mnuTaxYear2013.Click, mnuTaxYear2014.Click
        ' The tax year is the first four characters of the menu text plus one. For example, text
        ' starting "2008" gives m_taxYear 2009.
        m_taxYear = CInt(DirectCast(sender, System.Windows.Forms.MenuItem).Text.Substring(0, 4)) + 1

        mnuTaxYear2003.Checked = False
        mnuTaxYear2004.Checked = False
        mnuTaxYear2005.Checked = False
        mnuTaxYear2006.Checked = False
        mnuTaxYear2007.Checked = False
        mnuTaxYear2008.Checked = False
        mnuTaxYear2009.Checked = False
        mnuTaxYear2010.Checked = False
        mnuTaxYear2011.Checked = False
        mnuTaxYear2012.Checked = False
        mnuTaxYear2013.Checked = False
        mnuTaxYear2014.Checked = False

        ' The check mark is placed from the computed year rather than from the sender. A year
        ' outside 2003 to 2014 leaves every item unchecked.
        Select Case m_taxYear
            Case 2003
                mnuTaxYear2003.Checked = True
            Case 2004
                mnuTaxYear2004.Checked = True
            Case 2005
                mnuTaxYear2005.Checked = True
            Case 2006
                mnuTaxYear2006.Checked = True
            Case 2007
                mnuTaxYear2007.Checked = True
            Case 2008
                mnuTaxYear2008.Checked = True
            Case 2009
                mnuTaxYear2009.Checked = True
            Case 2010
                mnuTaxYear2010.Checked = True
            Case 2011
                mnuTaxYear2011.Checked = True
            Case 2012
                mnuTaxYear2012.Checked = True
            Case 2013
                mnuTaxYear2013.Checked = True
            Case 2014
                mnuTaxYear2014.Checked = True
        End Select
        ' For 2014 the message names the year as "2013-14", using the last two digits of
        ' m_taxYear.
        If m_taxYear = 2014 Then
            MessageBox.Show("You will be unable to print any reports for tax year " & m_taxYear - 1 & "-" & m_taxYear.ToString.Substring(2, 2) & " apart from a P46 (Car).", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

        ' Claim-form items, employee-dependent menus and report names are refreshed in this order,
        ' each from the new m_taxYear.
        SetClaimFormMenuItems()
        If m_bIsEmployeeSelected = True Then
            SetEmployeeSelected("1", m_ClientId)
        Else
            SetEmployeeSelected("0", m_ClientId)
        End If
        SetupReportNames(m_taxYear)

        ' The header shows the year range two years back. For example, m_taxYear 2009 gives
        ' "Expenses in 2007-2008".
        DataGridTextBoxQualExpenses.HeaderText = "Expenses in " & CStr(m_taxYear - 2) & "-" & CStr(m_taxYear - 1)

    End Sub
#End Region

#Region " Backup "
    Private Sub MenuIBackup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuIBackup.Click
        backupRestore()
    End Sub

#End Region

#Region " Mileage rates "
    Private Sub mnuMileageRates_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuMileageRates.Click
        'view mileage rates
        If m_ClientId <> -1 Then
            Dim frmMR As New frmMileageRates
            ' The client and tax year are set before ShowDialog, so the form opens with both
            ' already in place.
            frmMR.SetClientId(m_ClientId)
            frmMR.SetTaxYear(m_taxYear)
            frmMR.ShowDialog()
        End If

    End Sub
#End Region


    ''' <summary>
    ''' Both the S198 and S336 menu items run this handler. The status text reads S198 for either
    ''' item.
    ''' </summary>
    Private Sub mnuS198Claim_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuS198Claim.Click, mnuS336Claim.Click
        If m_ClientId <> -1 Then
            statusPanel1.Text = "Printing S198 Claim"
            ' The second argument is True when the selection is not an employee.
            GenerateS198S336(m_ClientId, Not m_bIsEmployeeSelected)
            statusPanel1.Text = ""
        End If
    End Sub


    Private Sub mnuS232Claim_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuS232Claim.Click
        If m_ClientId <> -1 Then
            statusPanel1.Text = "Printing S232 Claim"
            ' The same rule as the S198 handler applies: the second argument is True when no
            ' employee is selected.
            GenerateS232(m_ClientId, Not m_bIsEmployeeSelected)
            statusPanel1.Text = ""
        End If
    End Sub
End Class
