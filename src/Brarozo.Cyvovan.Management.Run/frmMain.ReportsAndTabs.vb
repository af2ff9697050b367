' Runs the main form's reports and benefit tabs. The print routines use a frmPrintReport dialog to
' pick employees, have cP11d write P11D or P9D data into working tables on OleDbConnectionP11d,
' and then open report files through CallReport, which first checks that the employer is
' registered for product 3. SetupReportNames fills the sXxxReport file names that the print
' routines and CallReport read, so it has to run for the current tax year before they do. The tab
' handlers keep m_SelectedTab in step with tabcontrolBenefits. Add, Edit and Delete go to the
' editor for the active tab, and ChangeTabControl sets button captions depending on whether an
' employee or a business is selected.
Imports System.Data
Imports System.Data.OleDb
Imports System.Deployment.Application
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports Brarozo.Cyvovan.ClientMaintenance
Imports Brarozo.Cyvovan.Reports
Imports Brarozo.Cyvovan.General
Imports Brarozo.Cyvovan.Accommodation
Imports Brarozo.Cyvovan.Cars
Imports Brarozo.Cyvovan.Loans
Imports Brarozo.Cyvovan.MileageAllowance
Imports Brarozo.Cyvovan.Relocation
Imports Brarozo.Cyvovan.Common
Imports Brarozo.Cyvovan.P9D
Imports Brarozo.Cyvovan.P11D
Imports EXPORTMODELLERLib
Imports Brarozo.Cyvovan.CCentralLicences
Imports Brarozo.Cyvovan.Win32Processes
Imports Brarozo.Cyvovan.Controls.Extended

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True when at least one employee of the employer has a ClientCars row. It loads the
    ''' employer's employees through the shared daCompanyEmployees adapter and every ClientCars row,
    ''' then compares ClientID values pair by pair. Any exception while filling or converting is
    ''' swallowed, and whatever Result held at that point is returned, so a failed query reads as
    ''' False.
    ''' </summary>
    Private Function HasEmployeesWithCars(ByVal EmployerId As Integer) As Boolean
        Dim dtEmp As New DataTable
        Dim dtCars As New DataTable
        Dim daCars As New OleDbDataAdapter("SELECT ClientId FROM ClientCars", OleDbConnectionP11d)
        Dim rowCars As DataRow
        Dim rowEmp As DataRow
        Dim Result As Boolean
        Result = False
        Dim Client As New dsClientData
        Try
            ' The shared adapter's parameter is overwritten on each call, so it must be set before
            ' Fill for this employer to be selected.
            daCompanyEmployees.SelectCommand.Parameters("EmployerId").Value = EmployerId
            daCompanyEmployees.Fill(dtEmp)
            daCars.Fill(dtCars)
            For Each rowEmp In dtEmp.Rows
                For Each rowCars In dtCars.Rows
                    If CInt(rowCars("ClientID")) = CInt(rowEmp("ClientID")) Then
                        Result = True
                        ' Exit For leaves only the inner car loop, and the outer loop keeps
                        ' running. Result is never set back to False, so the answer stays True
                        ' once any match is found.
                        Exit For
                    End If
                Next
            Next
        Catch ex As Exception
        End Try
        Return Result
    End Function


    ''' <summary>
    ''' Switches the benefit area between employee mode, which uses the dgridCars grid and defaults
    ''' to the General tab, and business mode, which uses dgridBusinessCars and defaults to the Cars
    ''' tab. A tab the user picked earlier (m_SelectedTab) is restored instead of the default.
    ''' </summary>
    Private Sub SetMenuEmployee(ByVal bEmployee As Boolean, ByVal ClientId As Integer)
        If bEmployee = True Then
            dgridCars.Visible = True
            dgridBusinessCars.Visible = False
            ' The third argument passed to SetMenuOptions is "1" for an employee and "0" for a
            ' business. Licensing is passed as the inverse of bNotLicensed.
            SetMenuOptions(ClientId, Not bNotLicensed, "1")
            If Not m_SelectedTab Is Nothing Then
                tabcontrolBenefits.SelectedTab = m_SelectedTab
            Else
                tabcontrolBenefits.SelectedTab = tabGeneralBenefit
                m_SelectedTab = tabGeneralBenefit
            End If
        Else
            SetMenuOptions(ClientId, Not bNotLicensed, "0")
            dgridCars.Visible = False
            dgridBusinessCars.Visible = True
            If Not m_SelectedTab Is Nothing Then
                tabcontrolBenefits.SelectedTab = m_SelectedTab
            Else
                tabcontrolBenefits.SelectedTab = tabCars
                m_SelectedTab = tabCars
            End If
        End If
    End Sub

    Private Sub mnuP9d_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuP9d.Click
        ' A value of -1 in m_ClientId means no client is selected, and then the menu item does
        ' nothing.
        If Not m_ClientId = -1 Then
            Dim objP11d As New cP11d(m_taxYear)
            Dim strNiNo As String = ""
            objClient.GetClientField(m_ClientId, "NiNO", strNiNo)
            ' The P9D is generated only when the client has an NI number. If not, the user is told
            ' by name and nothing is generated.
            If strNiNo.Length > 0 Then
                ' False is passed here, unlike the True passed from the batch path in PrintP11d,
                ' because a single employee is generated. The report opens only when GenerateP9D
                ' reports that data was produced.
                If objP11d.GenerateP9D(m_ClientId, m_taxYear, False) Then
                    CallReport(sP9dReport)
                Else
                    MessageBox.Show("There is no information")
                End If
            Else
                Dim strfirstName As String = ""
                Dim strSurname As String = ""
                objClient.GetClientField(m_ClientId, "FirstName", strfirstName)
                objClient.GetClientField(m_ClientId, "Surname", strSurname)
                MsgBox(strfirstName + " " + strSurname + " does not have a NI number" + vbNewLine + "Please enter one before running reports for this employee", MsgBoxStyle.Information, "NI Number")
            End If
        End If

    End Sub
    Private Sub mnuWorksheets_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuWorksheets.Click
        WorkSheets()
    End Sub
    Private Sub mnuP9dStatus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuP9dStatus.Click
        ' Toggles the client between P9D and P11D after a Yes/No confirmation. The menus are
        ' rebuilt afterwards in employee mode whatever the answer was.
        If Not IsClientP9d(m_ClientId) Then
            If DialogResult.Yes = MessageBox.Show("Do you want to make this P11D employee a P9D employee?", "Change P9D status", MessageBoxButtons.YesNo, MessageBoxIcon.Question) Then
                SetClientP9d(True)
            End If
        Else
            If DialogResult.Yes = MessageBox.Show("Do you want to make this P9D employee a P11D employee?", "Change P9D status", MessageBoxButtons.YesNo, MessageBoxIcon.Question) Then
                SetClientP9d(False)
            End If
        End If
        SetMenuOptions(m_ClientId, Not bNotLicensed, "1")

    End Sub

    Private Sub mnuAdjustments_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAdjustments.Click
        If Not m_ClientId = -1 Then
            Dim frmAdjustments As New frmAdjustmentsP11db
            frmAdjustments.SetClientId(m_ClientId)
            frmAdjustments.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Example: for m_taxYear 2005 the S198 claim menu is shown, and from 2006 on the S336 claim
    ''' menu replaces it. The S232 claim is enabled only up to TAX_YEAR. mnuOtherReport1 is enabled
    ''' only from 2011.
    ''' </summary>
    Private Sub SetClaimFormMenuItems()
        If m_taxYear >= 2006 Then
            mnuS336Claim.Visible = True
            mnuS198Claim.Visible = False
        Else
            mnuS336Claim.Visible = False
            mnuS198Claim.Visible = True
        End If

        If m_taxYear <= TAX_YEAR Then
            mnuS232Claim.Enabled = True
        Else
            mnuS232Claim.Enabled = False
        End If

        If m_taxYear < 2011 Then
            mnuOtherReport1.Enabled = False
        Else
            mnuOtherReport1.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Clears every year tick and then ticks the one for m_taxYear. A year outside 2003–2011 leaves
    ''' no item ticked.
    ''' </summary>
    Private Sub SetTaxYearMenuItem()
        mnuTaxYear2003.Checked = False
        mnuTaxYear2004.Checked = False
        mnuTaxYear2005.Checked = False
        mnuTaxYear2006.Checked = False
        mnuTaxYear2007.Checked = False
        mnuTaxYear2008.Checked = False
        mnuTaxYear2009.Checked = False
        mnuTaxYear2010.Checked = False
        mnuTaxYear2011.Checked = False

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
        End Select
    End Sub

    ''' <summary>
    ''' Builds each report file name from a year suffix. Example: Year 2014 gives "P11dWS1-2013.rpt"
    ''' and "P11D-2013.rpt", but the P46 car report gets its own suffix, "P46Car-2014.rpt". A year
    ''' not listed, like 2003, leaves the suffix empty, so the base names such as "P11D.rpt" are
    ''' used.
    ''' </summary>
    Private Sub SetupReportNames(ByVal Year As Integer)
        Dim YearString As String = ""
        Dim YearString2 As String = ""
        Select Case Year
            Case 2003
                YearString = ""
            Case 2004
                YearString = "-2004"
            Case 2005
                YearString = "-2005"
            Case 2006
                YearString = "-2006"
            Case 2007
                YearString = "-2007"
            Case 2008
                YearString = "-2008"
            Case 2009
                YearString = "-2009"
            Case 2010
                YearString = "-2010"
            Case 2011
                YearString = "-2011"
            Case 2012
                YearString = "-2012"
            Case 2013
                YearString = "-2013"
            Case 2014
                YearString = "-2013"
                YearString2 = "-2014"
        End Select
        ' Only 2014 sets YearString2 itself, so for every other year the P46 report uses the same
        ' suffix as the rest.
        If YearString2.Length = 0 Then YearString2 = YearString
        sWS1Report = "P11dWS1" & YearString & ".rpt"
        sWS2Report = "P11dWS2" & YearString & ".rpt"
        sWS3Report = "P11dWS3" & YearString & ".rpt"
        sWS4Report = "P11dWS4" & YearString & ".rpt"
        sWS5Report = "P11dWS5" & YearString & ".rpt"
        sWS6Report = "P11dWS6" & YearString & ".rpt"
        sP11dReport = "P11D" & YearString & ".rpt"
        sP46Report = "P46Car" & YearString2 & ".rpt"
        sP9dReport = "P9D" & YearString & ".rpt"
        sP11dbReport = "P11Db" & YearString & ".rpt"
        ' These reports have no year suffix and keep the same file for every tax year.
        sP11dStatusReport = "P11dStatus.rpt"
        sP11dCarAllocationReport = "CompanyCarReport.rpt"
        sClass1aReport = "P11D Summary" & YearString & ".rpt"
        sCarsReport = "CarsReport.rpt"
        sS198Report = "S198Claim.rpt"
        sS336Report = "S336Claim.rpt"
        sS232Report = "S232Claim.rpt"
        sAssetsScheduleReport = "P11DAssetsSchedule.rpt"
    End Sub

    ''' <summary>
    ''' Prints the Class 1A summary for the employees picked in the dialog. The P11d working table
    ''' is cleared first, so CountGeneratedReports counts only rows from this run. The report opens
    ''' only when at least one P11D was generated.
    ''' </summary>
    Private Sub PrintClass1aReport()
        Me.Cursor = Cursors.WaitCursor

        Dim objP11d As New cP11d(m_taxYear)

        Dim frmReport As New frmPrintReport
        frmReport.EmployerId = m_EmployerId
        frmReport.ClientId = m_ClientId
        frmReport.Message = "Preparing to print Class1a report for"
        frmReport.Title = "Printing Class1a Report"
        If frmReport.ShowDialog() = DialogResult.OK Then
            Me.Cursor = Cursors.WaitCursor
            frmReport.Visible = False
            frmReport.Close()

            objP11d.ClearP11d()

            Dim row As DataRow
            Dim ClientBeingPrinted As Integer
            Dim NINO As String
            For Each row In frmReport.Employees.Rows
                ' Only rows with ClientType 1 are processed, and other client types in the
                ' selection are skipped.
                If (CInt(row("ClientType")) = 1) Then
                    ClientBeingPrinted = row("ClientId")
                    NINO = ""
                    If Not row("NINO") Is DBNull.Value Then
                        NINO = row("NINO")
                    End If
                    If NINO.Length > 0 Then
                        'If Client is P9d attached to company that is also P11d
                        If Not IsClientP9d(ClientBeingPrinted) Then
                            ' P9D clients are skipped, so they add nothing to the summary. The
                            ' third argument is True when the dialog returned more than one row.
                            objP11d.GenerateP11d(ClientBeingPrinted, m_taxYear, frmReport.Employees.Rows.Count > 1)
                        End If
                    Else
                        Dim strfirstName As String = ""
                        Dim strSurname As String = ""
                        objClient.GetClientField(ClientBeingPrinted, "FirstName", strfirstName)
                        objClient.GetClientField(ClientBeingPrinted, "Surname", strSurname)
                        MsgBox(strfirstName + " " + strSurname + " does not have a NI number" + vbNewLine + "Please enter one before running reports for this employee", MsgBoxStyle.Information, "NI Number")
                        Me.Cursor = Cursors.Default
                    End If

                End If
            Next
            If CountGeneratedReports() > 0 Then

                CallReport(sClass1aReport)
            End If
        End If
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Prints P11Ds for the selected employees. P9D, P11d and cars data are cleared up front. Each
    ''' employee with an NI number is sent to GenerateP11d or, if it is a P9D client, to
    ''' GenerateP9D. The combined P11D report and the P9D report open once after the loop, and
    ''' worksheet 4 and the cars report open per employee as GenerateP11d asks for them.
    ''' </summary>
    Private Sub PrintP11d()
        Me.Cursor = Cursors.WaitCursor

        Dim objP11d As New cP11d(m_taxYear)

        Dim frmReport As New frmPrintReport
        frmReport.EmployerId = m_EmployerId
        frmReport.ClientId = m_ClientId
        frmReport.Message = "Preparing to print P11D for"
        frmReport.Title = "Printing P11D"
        If frmReport.ShowDialog() = DialogResult.OK Then
            Me.Cursor = Cursors.WaitCursor
            frmReport.Visible = False
            frmReport.Close()

            objP11d.ClearP9d()
            objP11d.ClearP11d()
            objP11d.ClearCarsReport()

            Dim row As DataRow
            Dim ClientBeingPrinted As Integer
            Dim P9DCounter As Integer
            Dim NINO As String
            For Each row In frmReport.Employees.Rows
                If (CInt(row("ClientType")) = 1) Then
                    ClientBeingPrinted = row("ClientId")
                    NINO = ""
                    If Not row("NINO") Is DBNull.Value Then
                        NINO = row("NINO")
                    End If
                    If NINO.Length > 0 Then
                        If Not IsClientP9d(ClientBeingPrinted) Then 'If Client is P9d attached to company that is also P11d
                            If objP11d.GenerateP11d(ClientBeingPrinted, m_taxYear, frmReport.Employees.Rows.Count > 1) Then
                                ' PrintWs4 and PrintCarsReport are read from objP11d right after
                                ' GenerateP11d, so they reflect the employee just generated.
                                If objP11d.PrintWs4 Then
                                    'Worksheet4 needed for P11d report
                                    CallReport(sWS4Report)
                                End If
                                If objP11d.PrintCarsReport Then
                                    CallReport(sCarsReport)
                                End If
                            End If
                        Else
                            If objP11d.GenerateP9D(ClientBeingPrinted, m_taxYear, True) Then
                                ' P9DCounter counts successful P9D generations. Example: three
                                ' selected P9D employees with one failing leaves 2, and any value
                                ' above 0 opens the P9D report after the loop.
                                P9DCounter = P9DCounter + 1
                            End If
                        End If
                    Else
                        Dim strfirstName As String = ""
                        Dim strSurname As String = ""
                        objClient.GetClientField(ClientBeingPrinted, "FirstName", strfirstName)
                        objClient.GetClientField(ClientBeingPrinted, "Surname", strSurname)
                        MsgBox(strfirstName + " " + strSurname + " does not have a NI number" + vbNewLine + "Please enter one before running reports for this employee", MsgBoxStyle.Information, "NI Number")
                        Me.Cursor = Cursors.Default
                    End If

                End If
            Next
            ' The P11D report is opened only if the P11d table holds rows. If every employee was
            ' P9D or lacked an NI number, no P11D report is shown.
            If CountGeneratedReports() > 0 Then
                CallReport(sP11dReport)
            End If
            If P9DCounter > 0 Then
                CallReport(sP9dReport)
            End If
        End If
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Returns the number of rows currently in the P11d working table. The print routines use it to
    ''' decide whether any P11D data was generated since the table was last cleared.
    ''' </summary>
    Private Function CountGeneratedReports() As Integer
        Dim dtP11d As New DataTable
        Dim daP11d As New OleDbDataAdapter("SELECT * FROM P11d", OleDbConnectionP11d)
        daP11d.Fill(dtP11d)
        Return dtP11d.Rows.Count
    End Function
    ''' <summary>
    ''' Opens a report file for the current client, but only if the employer is registered for
    ''' product 3. Otherwise the user is offered a licence, if any are left, and must run the report
    ''' again after registering.
    ''' </summary>
    Private Sub CallReport(ByVal strReport As String)
        Dim frmPrintReport As New frmPrintReport
        Dim rpt As Reports
        If objClient.IsClientRegisteredforProduct(m_EmployerId, 3) Then
            Me.Cursor = Cursors.WaitCursor
            statusPanel1.Text = "Loading form - Please Wait..."
            ' Only for the P11D report, a frmPrintReport is shown as a progress window with both
            ' buttons disabled while the report and its subreports load.
            If strReport = sP11dReport Then
                frmPrintReport.visible = False

                frmPrintReport.Show()
                frmPrintReport.Text = "Printing P11D"
                frmPrintReport.lblReportDetails.Text = "Loading form - Please Wait..."
                frmPrintReport.btnSelect.Enabled = False
                frmPrintReport.btnCancel.Enabled = False
                frmPrintReport.Visible = True
                frmPrintReport.Cursor = Cursors.WaitCursor
            End If
            Try
                rpt = New Reports(strReport, m_ClientName, m_ClientId)
                Select Case strReport
                    Case sP11dReport
                        ' Worksheet 4 is attached as a subreport for years after 2003, and the
                        ' assets schedule from 2006. Example: m_taxYear 2005 gets worksheet 4 but
                        ' no assets schedule.
                        If m_taxYear > 2003 Then
                            rpt.SetSubReport(sWS4Report)
                        End If
                        If m_taxYear >= 2006 Then
                            rpt.SetSubReport(sAssetsScheduleReport)
                        End If

                End Select
                rpt.Show()
                ' The progress window is closed only after rpt.Show returns, and again in the
                ' Catch block, so it never stays open.
                If strReport = sP11dReport Then
                    frmPrintReport.btnSelect.Enabled = True
                    frmPrintReport.btnCancel.Enabled = True
                    frmPrintReport.Close()
                    frmPrintReport.Cursor = Cursors.Default
                End If
                Me.Cursor = Cursors.Default
            Catch ex As Exception
                Me.Cursor = Cursors.Default
                MessageBox.Show("Unable to load Report.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
                ' On failure the progress window is closed.
                frmPrintReport.Close()
            End Try
            statusPanel1.Text = "Ready..."
        Else
            Dim LicenseSys As New CLicencing(3)
            ' Registration is offered only while fewer licences are used than PackageLimit1.
            ' TakeLicence returns False on failure, and even a successful registration does not
            ' open the report.
            If LicenseSys.Used < LicenseSys.PackageLimit1 Then
                If DialogResult.Yes = MessageBox.Show("This business is not registered for P11D" + Environment.NewLine + Environment.NewLine + "Would you like to register it now?", Application.ProductName, MessageBoxButtons.YesNo, MessageBoxIcon.Question) Then
                    If Not LicenseSys.TakeLicence(m_EmployerId) Then
                        MessageBox.Show("Registration failed.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Else
                        MessageBox.Show("Registration successful!" + Environment.NewLine + Environment.NewLine + "Please try again.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
                End If
            Else
                MessageBox.Show("This business is not registered for P11D and you have no licences left.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        End If
    End Sub
    Private Sub LoadReportException()

    End Sub
    ''' <summary>
    ''' Opens a report through the constructor that takes no client name or ID, behind the same
    ''' product 3 registration check and licence offer as CallReport.
    ''' </summary>
    Private Sub CallBlankReport(ByVal strReport As String)
        If objClient.IsClientRegisteredforProduct(m_EmployerId, 3) Then
            Dim rpt As Reports
            statusPanel1.Text = "Loading form - Please Wait ..."
            Try
                rpt = New Reports(strReport)
                rpt.Show()
            Catch ex As Exception
                MessageBox.Show("Unable to load this report.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
            statusPanel1.Text = "Ready..."
        Else
            Dim LicenseSys As New CLicencing(3)
            If LicenseSys.Used < LicenseSys.PackageLimit1 Then
                If DialogResult.Yes = MessageBox.Show("This business is not registered for P11D" + Environment.NewLine + Environment.NewLine + "Would you like to register it now?", Application.ProductName, MessageBoxButtons.YesNo, MessageBoxIcon.Question) Then
                    If Not LicenseSys.TakeLicence(m_EmployerId) Then
                        MessageBox.Show("Registration failed.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Else
                        MessageBox.Show("Registration successful!" + Environment.NewLine + Environment.NewLine + "Please try again.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
                End If
            Else
                ' When no licences are left, this message gives sales contact numbers, which
                ' CallReport's version of the message does not.
                MessageBox.Show("This business is not registered for P11D and your licence limit has been reached" & Environment.NewLine & Environment.NewLine & "Please contact BRAROZO Sales:" & Environment.NewLine & Environment.NewLine & "Businesses" & Environment.NewLine & "01632 960000" & Environment.NewLine & Environment.NewLine & "Accountants" & Environment.NewLine & "01632 960001", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Records the tab the user chose before ChangeTabControl runs, because ChangeTabControl and
    ''' the Add and Edit handlers read m_SelectedTab, not the control.
    ''' </summary>
    Private Sub tabcontrolBenefits_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tabcontrolBenefits.SelectedIndexChanged
        m_SelectedTab = tabcontrolBenefits.SelectedTab
        ChangeTabControl(m_SelectedTab.Name)
    End Sub

    ''' <summary>
    ''' On the Cars tab with an employee selected, the benefit buttons act on car allocations and
    ''' the separate Add and Edit Car buttons appear. For a business they act on cars directly, and
    ''' on any other tab on benefits. When no employee is selected, the control's selected tab is
    ''' set back to m_SelectedTab, or to Cars if none is stored.
    ''' </summary>
    Private Sub ChangeTabControl(ByVal strTabName As String)

        If strTabName = tabCars.Name Then
            If m_bIsEmployeeSelected = True Then
                btnEditCar.Visible = True
                btnAddCar.Visible = True
                btnAddBenefit.text = "&Add Allocation"
                btnEditBenefit.Text = "&Edit Allocation"
                btnEditBenefit.Visible = True
                btnDeleteBenefit.text = "&Delete Allocation"
            Else
                btnEditBenefit.visible = true
                btnEditCar.visible = false
                btnAddCar.Visible = False
                btnAddBenefit.text = "Add &Car"
                btnEditBenefit.text = "&Edit Car"
                btnDeleteBenefit.text = "&Delete Car"
            End If
        Else
            btnEditBenefit.visible = true
            btnEditCar.visible = false
            btnAddCar.Visible = False
            btnAddBenefit.text = "&Add Benefit"
            btnEditBenefit.text = "&Edit Benefit"
            btnDeleteBenefit.text = "&Delete Benefit"
        End If
        If m_bIsEmployeeSelected = False Then
            If Not m_SelectedTab Is Nothing Then
                tabcontrolBenefits.SelectedTab = m_SelectedTab
            Else
                tabcontrolBenefits.SelectedTab = tabCars
                m_SelectedTab = tabCars
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens the editor for the active tab in add mode, chosen from m_SelectedTab's name. A
    ''' SelectedIndex of -1 means no tab is selected, and then nothing happens.
    ''' </summary>
    Private Sub btnAddBenefit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAddBenefit.Click
        Dim idx As Integer = tabcontrolBenefits.SelectedIndex
        Dim strActiveTab As String = m_SelectedTab.Name

        If Not idx = -1 Then

            Select Case strActiveTab
                Case tabGeneralBenefit.Name
                    EditGeneral(True)
                Case tabLoanBenefits.Name
                    EditLoan(True)
                Case tabCars.Name
                    ' From the benefit buttons the second argument to EditCars is True. The
                    ' dedicated car buttons pass False.
                    EditCars(True, True)
                Case tabMileage.Name
                    EditMileage(True)
                Case tabAccommodation.Name
                    EditAccommodation(True)
                Case tabRelocation.Name
                    EditRelocation(True)

            End Select

        End If

    End Sub
    Private Sub btnEditBenefit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEditBenefit.Click

        Dim idx As Integer = tabcontrolBenefits.SelectedIndex
        Dim strActiveTab As String = m_SelectedTab.Name
        If Not idx = -1 Then

            Select Case strActiveTab
                Case tabGeneralBenefit.Name
                    EditGeneral(False)
                Case tabLoanBenefits.Name
                    EditLoan(False)
                Case tabCars.Name
                    EditCars(False, True)
                Case tabMileage.Name
                    EditMileage(False)
                Case tabAccommodation.Name
                    EditAccommodation(False)
                Case tabRelocation.Name
                    EditRelocation(False)

            End Select
        End If

    End Sub


    Private Sub btnDeleteBenefit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDeleteBenefit.Click
        Dim idx As Integer = tabcontrolBenefits.SelectedIndex
        ' Unlike Add and Edit, delete reads the tab name from the control itself instead of
        ' m_SelectedTab.
        Dim strActiveTab As String = tabcontrolBenefits.SelectedTab.Name
        If Not idx = -1 Then
            Select Case strActiveTab
                Case tabGeneralBenefit.Name
                    DeleteGeneral()
                Case tabLoanBenefits.Name
                    DeleteLoan()
                Case tabCars.Name
                    DeleteCars()
                Case tabMileage.Name
                    DeleteMileage()
                Case tabAccommodation.Name
                    DeleteAccommodation()
                Case tabRelocation.Name
                    DeleteRelocation()
            End Select

            ' Repaints the form after the delete handler for the active tab has run.
            Me.Refresh()
        End If
    End Sub


    Private Sub btnEditCar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEditCar.Click
        EditCars(False, False)
    End Sub
    Private Sub btnAddCar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAddCar.Click
        EditCars(True, False)
    End Sub
    Private Sub SetCaption()
        ' Takes the first six characters of ProductVersion, so the caption shows a shortened
        ' version. A version string shorter than six characters would make Substring throw.
        Text = Application.ProductName & " " & Application.ProductVersion.Substring(0, 6)
    End Sub
    Private Sub SetupStatusBar()

        statusPanel1.BorderStyle = StatusBarPanelBorderStyle.Sunken
        statusPanel1.Text = "Ready..."
        statusPanel1.AutoSize = StatusBarPanelAutoSize.Spring

        statusPanel2.BorderStyle = StatusBarPanelBorderStyle.Raised

        ' The date shown is the day the status bar was set up, and it is not updated afterwards.
        statusPanel2.Text = DateTime.Today.ToLongDateString()

        statusPanel2.AutoSize = StatusBarPanelAutoSize.Contents

    End Sub
    Private Sub SetupStatusBarClient()

        statusPanelClient1.BorderStyle = StatusBarPanelBorderStyle.Sunken

        statusPanelClient1.AutoSize = StatusBarPanelAutoSize.Spring

    End Sub
    ''' <summary>
    ''' A ClientId of 0 or no argument means the current m_ClientId. The result is True only when
    ''' the client's ClientStatus row exists and P9dClient is non-null and true, so a missing row or
    ''' a DBNull value counts as a P11D client.
    ''' </summary>
    Private Function IsClientP9d(Optional ByVal ClientId As Integer = 0) As Boolean
        Dim Result As Boolean
        Result = False
        If ClientId = 0 Then
            ClientId = m_ClientId
        End If
        Dim CStatusRow As dsBenefits.ClientStatusRow
        CStatusRow = DsBenefits1.ClientStatus.FindByClientId(ClientId)
        If Not CStatusRow Is Nothing Then
            If CStatusRow("P9dClient") Is DBNull.Value Then
                Result = False
            Else
                If CBool(CStatusRow("P9dClient")) Then
                    Result = True
                End If
            End If
        End If
        Return Result
    End Function
End Class
