' Handles the main form's menu, grid and combo-box events for benefit work. Report items call a
' cP11d generator and then CallReport, or clear cP11d data and then CallBlankReport for blank
' forms. Status items write P11dStatus or P9dClient into the ClientStatus table of DsBenefits1 and
' save it through daClientStatus. Edit items and grid double-clicks go to per-benefit editors,
' which take the record reference from the grid's current row. All of these share the form state
' m_ClientId, m_EmployerId, m_taxYear, m_bIsEmployeeSelected and DsBenefits1, so a client must be
' loaded before any handler gives useful results.
Imports System.Windows.Forms
Imports System
Imports Brarozo.Cyvovan.Reports
Imports Brarozo.Cyvovan.General
Imports Brarozo.Cyvovan.Accommodation
Imports Brarozo.Cyvovan.Loans
Imports Brarozo.Cyvovan.Common
Imports Brarozo.Cyvovan.DataValidation
Imports Brarozo.Cyvovan.cCentralLicences

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

#End Region

#Region "Class Level Variables"
#End Region

    ''' <summary>
    ''' Finds the ClientStatus row for m_ClientId, or creates it, sets P9dClient and saves the table
    ''' at once. A failed Update is shown in a message box and not rethrown, so the caller carries
    ''' on with the change still held in DsBenefits1.
    ''' </summary>
    Private Sub SetClientP9d(ByVal bSetP9d As Boolean)
        Dim rowClientStatus As dsBenefits.ClientStatusRow = DsBenefits1.ClientStatus.FindByClientId(m_ClientId)

        If Not rowClientStatus Is Nothing Then
            rowClientStatus.P9dClient = bSetP9d
        Else
            ' A client with no status row yet gets a new one keyed by m_ClientId. The Update below
            ' then inserts it, and later FindByClientId calls find it.
            rowClientStatus = DsBenefits1.ClientStatus.NewClientStatusRow
            rowClientStatus.ClientId = m_ClientId
            rowClientStatus.P9dClient = bSetP9d
            DsBenefits1.ClientStatus.Rows.Add(rowClientStatus)
        End If

        Try
            daClientStatus.Update(DsBenefits1.ClientStatus)
        Catch exUpdate As Exception
            MsgBox("Update of client status: " & exUpdate.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Unlike most report handlers, this one runs without checking m_ClientId. The status panel
    ''' shows the message only while PrintP11d runs.
    ''' </summary>
    Private Sub mnuP11dreport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuP11dreport.Click
        statusPanel1.Text = "Printing P11D"
        PrintP11d()
        statusPanel1.Text = ""
    End Sub

    ''' <summary>
    ''' Prints a P46(Car) for each distinct car of the current client, one CallReport per car that
    ''' generates data. Nothing happens while m_ClientId is -1.
    ''' </summary>
    Private Sub mnuitemP46CarReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuitemP46CarReport.Click
        If m_ClientId <> -1 Then
            statusPanel1.Text = "Printing P46(Car)"
            Dim P11dRep As New cP11d(m_taxYear)
            Dim strNINo As String = ""
            ' GetClientField fills strNINo. An empty result means no report is generated, and a
            ' message naming the person is shown instead.
            objClient.GetClientField(m_ClientId, "NiNO", strNINo)
            If strNINo.Length > 0 Then
                Dim alCars As New ArrayList()
                For Each drowCar As DataRow In DsBenefits1.Cars
                    ' Rows with RecordType "6" are skipped. alCars lets each CarsId go through
                    ' only once, even when several Cars rows share it. ArrayList.Contains compares
                    ' the boxed ids by value, so equal ids count as duplicates.
                    If drowCar("RecordType").ToString() <> "6" AndAlso Not alCars.Contains(drowCar("CarsId")) Then
                        alCars.Add(drowCar("CarsId"))
                        ' bNoCars starts False for each car. When GenerateP46Cars returns False,
                        ' the "no information" message is skipped only if the call has left the
                        ' flag True.
                        Dim bNoCars As Boolean = False
                        If P11dRep.GenerateP46Cars(m_ClientId, drowCar("CarsId"), m_taxYear, bNoCars) Then
                            CallReport(sP46Report)
                        Else
                            If Not bNoCars Then
                                MessageBox.Show("There is no information")
                            End If
                        End If
                    End If
                Next
            Else
                ' No NINO
                Dim strFirstName As String = ""
                Dim strSurname As String = ""
                objClient.GetClientField(m_ClientId, "FirstName", strFirstName)
                objClient.GetClientField(m_ClientId, "Surname", strSurname)
                MsgBox(strFirstName & " " & strSurname & " does not have a NI number" & ControlChars.NewLine & "Please enter one before running reports for this employee", MsgBoxStyle.Information, "NI Number")
            End If

            ' The panel is cleared only inside the m_ClientId guard, which is the only place it
            ' was set.
            statusPanel1.Text = ""
        End If
    End Sub

    Private Sub menuitemP9dReport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuitemP9dReport.Click

        If m_ClientId <> -1 Then
            statusPanel1.Text = "Printing P9D"
            Dim rP9d As New cP11d(m_taxYear)

            ' A True result means report data was produced and sP9dReport is printed; False shows
            ' a message instead. The same pattern is used for P11D(B) and P46.
            If rP9d.GenerateP9D(m_ClientId, m_taxYear, False) Then
                CallReport(sP9dReport)
            Else
                MessageBox.Show("There is no information")
            End If
            statusPanel1.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Prints the status report directly, with no generation step and no empty-data check.
    ''' </summary>
    Private Sub mnuP11dStatusReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuP11dStatusReport.Click
        If m_ClientId <> -1 Then
            statusPanel1.Text = "Printing P11D Status Report"
            CallReport(sP11dStatusReport)
            statusPanel1.Text = ""
        End If
    End Sub

    Private Sub mnuitemP11dbReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuitemP11dbReport.Click

        If m_ClientId <> -1 Then
            statusPanel1.Text = "Printing P11D(B)"
            Dim P11dRep As New cP11d(m_taxYear)

            ' The report covers the employer (m_EmployerId), although the guard above checks
            ' m_ClientId.
            Dim BusinessTable As DataTable = objClient.GetClientTable(3, m_EmployerId, True)

            If P11dRep.GenerateP11db(Me, m_EmployerId, BusinessTable, m_taxYear) Then
                CallReport(sP11dbReport)
            Else
                MessageBox.Show("There is no information")
            End If
            statusPanel1.Text = ""
        End If

    End Sub

    Private Sub mnuP11d_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuP11d.Click
        statusPanel1.Text = "Printing P11D"
        PrintP11d()
        statusPanel1.Text = ""
    End Sub

    ''' <summary>
    ''' m_bIsEmployeeSelected chooses between one employee's cars and every employee of
    ''' m_EmployerId.
    ''' </summary>
    Private Sub mnuP46_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuP46.Click
        If m_ClientId <> -1 Then
            statusPanel1.Text = "Printing P46(Car)"
            If m_bIsEmployeeSelected Then
                GenerateEmployeeP46()
            Else
                GenerateEmployerP46()
            End If
            statusPanel1.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' IsBusiness chooses the source table: the employer's client table, or the employee table for
    ''' m_ClientId. ClearS198 is called first on every run, then the claim is generated against
    ''' m_EmployerId.
    ''' </summary>
    Private Sub GenerateS198S336(ByVal ClientId As Integer, ByVal IsBusiness As Boolean)
        Dim P11dRep As New cP11d(m_taxYear)
        P11dRep.ClearS198()

        Dim ClientTable As DataTable

        If IsBusiness Then
            ClientTable = objClient.GetClientTable(3, m_EmployerId, True)
        Else
            ClientTable = objClient.GetEmployeeTable(3, m_ClientId)
        End If

        If Not (P11dRep.GenerateS198S336Claim(m_EmployerId, ClientTable)) Then
            MessageBox.Show("There is no information")
            Exit Sub
        End If

        ' The tax year picks the layout. For example, 2006 or later prints sS336Report, while 2005
        ' prints sS198Report.
        If m_taxYear >= 2006 Then
            CallReport(sS336Report)
        Else
            CallReport(sS198Report)
        End If
    End Sub

    ''' <summary>
    ''' Builds the S232 claim from the same table choice as GenerateS198S336. Unlike that method, it
    ''' prints sS232Report after the claim step in every case.
    ''' </summary>
    Private Sub GenerateS232(ByVal ClientId As Integer, ByVal IsBusiness As Boolean)
        Dim P11dRep As New cP11d(m_taxYear)
        P11dRep.ClearS232()

        Dim ClientTable As DataTable

        If IsBusiness Then
            ClientTable = objClient.GetClientTable(3, m_EmployerId, True)
        Else
            ClientTable = objClient.GetEmployeeTable(3, m_ClientId)
        End If

        P11dRep.GenerateS232Claim(m_EmployerId, ClientTable)
        CallReport(sS232Report)
    End Sub

    ''' <summary>
    ''' Works in two passes. It first collects the distinct CarsIds from DsBenefits1.Cars, skipping
    ''' RecordType "6", then generates and prints one P46 per id. The wait cursor is put back to
    ''' Default only when the loop ends normally.
    ''' </summary>
    Private Sub GenerateEmployeeP46()
        Dim drowCar As DataRow
        Dim P11dRep As New cP11d(m_taxYear)
        Dim strNINo As String
        Dim blnNoCars As Boolean
        Dim al As New ArrayList()
        strNINo = ""

        objClient.GetClientField(m_ClientId, "NiNO", strNINo)

        If strNINo.Length > 0 Then
            Me.Cursor = Cursors.WaitCursor
            For Each drowCar In DsBenefits1.Cars
                If drowCar("RecordType").ToString() <> "6" Then
                    If Not al.Contains(drowCar("CarsId")) Then
                        al.Add(drowCar("CarsId"))
                    End If
                End If
            Next
            For Each sCars As Object In al
                ' The flag is reset to True before each car. "No information" appears only when
                ' GenerateP46Cars returns False and has set the flag to False.
                blnNoCars = True

                If P11dRep.GenerateP46Cars(m_ClientId, sCars, m_taxYear, blnNoCars) Then
                    CallReport(sP46Report)
                Else
                    If Not blnNoCars Then
                        MessageBox.Show("There is no information", "P46 Report", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    End If
                End If
            Next
            Me.Cursor = Cursors.Default
        Else
            ' No NINO
            Dim strFirstName As String = ""
            Dim strSurname As String = ""
            objClient.GetClientField(m_ClientId, "FirstName", strFirstName)
            objClient.GetClientField(m_ClientId, "Surname", strSurname)
            MsgBox(strFirstName & " " & strSurname & " does not have a NI number" & ControlChars.NewLine & "Please enter one before running reports for this employee", MsgBoxStyle.Information, "NI Number")

        End If
    End Sub

    ''' <summary>
    ''' Walks every employee of m_EmployerId and prints a P46(Car) for each of their car
    ''' allocations. Employees with no allocations are skipped without a message.
    ''' </summary>
    Private Sub GenerateEmployerP46()
        Dim P11dRep As New cP11d(m_taxYear)
        Dim tblCarsClient As DataTable
        Dim tblEmployees As DataTable
        Dim drowEmployee As DataRow
        Dim bNoCars As Boolean

        tblCarsClient = New DataTable
        tblEmployees = New DataTable

        'get all employees on a business
        daCompanyEmployees.SelectCommand.Parameters("EmployerId").Value = m_EmployerId
        ' Fill loads every employee row of m_EmployerId into a fresh table. The outer loop below
        ' then queries car allocations one employee at a time.
        daCompanyEmployees.Fill(tblEmployees)

        'For each employee get all company car allocations
        For Each drowEmployee In tblEmployees.Rows
            ' Fill adds to rows already in the table, so clearing first keeps one employee's
            ' allocations from being carried into the next employee's pass.
            tblCarsClient.Clear()
            daEmployeesCars.SelectCommand.Parameters("ClientID").Value = drowEmployee("ClientId")
            daEmployeesCars.Fill(tblCarsClient)

            'There is one or more company car allocations for this employee
            If tblCarsClient.Rows.Count > 0 Then
                'Check employee has an NI number before printing P46
                Dim strNINo As String = ""
                ' The NI check is made per employee. An employee with allocations but no NI number
                ' gets one message and none of their cars are printed. The loop then moves on to
                ' the next employee.
                objClient.GetClientField(drowEmployee("ClientId"), "NiNO", strNINo)

                If strNINo.Length > 0 Then
                    'print report for each of the employee's allocations
                    For Each drowCar As DataRow In tblCarsClient.Rows
                        ' bNoCars is reset to False for each allocation, the same starting value
                        ' mnuitemP46CarReport_Click uses.
                        bNoCars = False

                        ' Its ClientId comes from the allocation row, not from m_ClientId.
                        If P11dRep.GenerateP46Cars(drowCar("ClientId"), drowCar("CarsId"), m_taxYear, bNoCars) Then
                            CallReport(sP46Report)
                        Else
                            If Not bNoCars Then
                                MessageBox.Show("There is no information")
                            End If
                        End If
                    Next
                Else
                    'no NI number
                    Dim strFirstName As String = ""
                    Dim strSurname As String = ""
                    objClient.GetClientField(drowEmployee("ClientId"), "FirstName", strFirstName)
                    objClient.GetClientField(drowEmployee("ClientId"), "Surname", strSurname)
                    MsgBox(strFirstName & " " & strSurname & " does not have a NI number" & ControlChars.NewLine & "Please enter one before running reports for this employee", MsgBoxStyle.Information, "NI Number")
                End If
            End If

        Next

    End Sub


    ''' <summary>
    ''' Does the same work as mnuitemP11dbReport_Click: it builds the P11D(B) for m_EmployerId and
    ''' prints it, or shows a message when nothing is generated.
    ''' </summary>
    Private Sub mnuP11db_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuP11db.Click
        If m_ClientId <> -1 Then
            statusPanel1.Text = "Printing P11D(B)"
            Dim P11dRep As New cP11d(m_taxYear)
            Dim BusinessTable As DataTable = objClient.GetClientTable(3, m_EmployerId, True)
            If P11dRep.GenerateP11db(Me, m_EmployerId, BusinessTable, m_taxYear) Then
                CallReport(sP11dbReport)
            Else
                MessageBox.Show("There is no information")
            End If
            statusPanel1.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Blank forms follow a fixed order. The report's data is cleared through cP11d, then printed
    ''' with CallBlankReport under the same report name the filled version uses.
    ''' </summary>
    Private Sub mnuBlankP11D_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuBlankP11D.Click
        statusPanel1.Text = "Printing Blank P11D"
        Dim P11dRep As New cP11d(m_taxYear)
        P11dRep.ClearP11d()
        CallBlankReport(sP11dReport)
        statusPanel1.Text = ""
    End Sub

    Private Sub mnuBlankP9D_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuBlankP9D.Click
        statusPanel1.Text = "Printing Blank P9D"
        Dim P11dRep As New cP11d(m_taxYear)
        P11dRep.ClearP9d()
        CallBlankReport(sP9dReport)
        statusPanel1.Text = ""
    End Sub

    Private Sub mnuBlankP11Db_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuBlankP11Db.Click
        statusPanel1.Text = "Printing Blank P11D"
        Dim P11dRep As New cP11d(m_taxYear)
        P11dRep.ClearP11db()
        CallBlankReport(sP11dbReport)
        statusPanel1.Text = ""
    End Sub

    Private Sub mnuBlankP46Car_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuBlankP46Car.Click
        statusPanel1.Text = "Printing Blank P46(Car)"
        Dim P11dRep As New cP11d(m_taxYear)
        P11dRep.ClearP46Cars()
        CallBlankReport(sP46Report)
        statusPanel1.Text = ""
    End Sub

    ''' <summary>
    ''' Each status handler saves first, then clears all four checks, then checks its own item. If
    ''' the Update inside UpdateP11dStatus throws, the menu checks stay as they were and the
    ''' exception leaves the handler.
    ''' </summary>
    Private Sub mnuNoDetailsStatus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuNoDetailsStatus.Click
        UpdateP11dStatus("NoDetails")
        P11dStatusClearChecks()
        mnuNoDetailsStatus.Checked = True
    End Sub

    Private Sub mnuInProgreeStatus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuInProgreeStatus.Click
        UpdateP11dStatus("InProgress")
        P11dStatusClearChecks()
        mnuInProgreeStatus.Checked = True
    End Sub

    Private Sub mnuFinishedStatus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFinishedStatus.Click
        UpdateP11dStatus("Finished")
        P11dStatusClearChecks()
        mnuFinishedStatus.Checked = True
    End Sub

    Private Sub mnuSentToEmployeeStatus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSentToEmployeeStatus.Click
        UpdateP11dStatus("SentToEmployee")
        P11dStatusClearChecks()
        mnuSentToEmployeeStatus.Checked = True
    End Sub

    ''' <summary>
    ''' Same find-or-create step as SetClientP9d, but for P11dStatus. The strings passed in are the
    ''' four that SetP11dStatus matches. There is no Try here, so Update failures reach the caller.
    ''' </summary>
    Private Sub UpdateP11dStatus(ByVal strStatus As String)
        Dim rowClientStatus As dsBenefits.ClientStatusRow = DsBenefits1.ClientStatus.FindByClientId(m_ClientId)

        If Not rowClientStatus Is Nothing Then
            rowClientStatus.P11dStatus = strStatus
        Else
            rowClientStatus = DsBenefits1.ClientStatus.NewClientStatusRow
            rowClientStatus.ClientId = m_ClientId
            rowClientStatus.P11dStatus = strStatus
            DsBenefits1.ClientStatus.Rows.Add(rowClientStatus)
        End If

        daClientStatus.Update(DsBenefits1.ClientStatus)
    End Sub

    ''' <summary>
    ''' Returns the stored status for m_ClientId. When no row exists, the function ends without a
    ''' Return and so yields Nothing.
    ''' </summary>
    Private Function GetP11dStatus() As String
        Dim rowClientStatus As dsBenefits.ClientStatusRow = DsBenefits1.ClientStatus.FindByClientId(m_ClientId)

        If Not rowClientStatus Is Nothing Then
            If Not rowClientStatus.P11dStatus Is Nothing Then
                Return rowClientStatus.P11dStatus
            End If
        End If
    End Function

    ''' <summary>
    ''' Mirrors the saved status on the menu. All checks are cleared first, so at most one item ends
    ''' up checked. A Nothing or unrecognised status matches no Case and leaves all four unchecked.
    ''' </summary>
    Private Sub SetP11dStatus()
        Dim strCurrentStatus As String = GetP11dStatus()

        P11dStatusClearChecks()

        Select Case strCurrentStatus
            Case "NoDetails"
                mnuNoDetailsStatus.Checked = True
            Case "InProgress"
                mnuInProgreeStatus.Checked = True
            Case "Finished"
                mnuFinishedStatus.Checked = True
            Case "SentToEmployee"
                mnuSentToEmployeeStatus.Checked = True
        End Select

    End Sub

    ''' <summary>
    ''' Unchecks the four status items. Callers then check the one that applies.
    ''' </summary>
    Private Sub P11dStatusClearChecks()
        mnuNoDetailsStatus.Checked = False
        mnuInProgreeStatus.Checked = False
        mnuFinishedStatus.Checked = False
        mnuSentToEmployeeStatus.Checked = False
    End Sub

    ''' <summary>
    ''' Grid double-clicks and the edit/add menu items all go to EditCars. Add items pass True as
    ''' the first argument and edit items and double-clicks pass False; the second argument differs
    ''' by item as shown.
    ''' </summary>
    Private Sub dgridCars_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgridCars.DoubleClick
        EditCars(False, True)
    End Sub

    Private Sub mnuAddCar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuAddCar.Click
        EditCars(True, False)
    End Sub

    Private Sub mnuEditCar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuEditCar.Click
        EditCars(False, False)
    End Sub

    Private Sub mnuAddAllocation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAddAllocation.Click
        EditCars(True, True)
    End Sub

    Private Sub mnuEditAllocation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEditAllocation.Click
        EditCars(False, True)
    End Sub

    Private Sub mnuitemAddCar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuitemAddCar.Click
        ' The mnuitemAdd* handlers focus the matching tab before opening the editor, so the
        ' benefit's grid is on show when the editor returns.
        tabCars.Focus()
        EditCars(True, False)
    End Sub

    Private Sub dgridBusinessCars_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgridBusinessCars.DoubleClick
        EditCars(False, True)
    End Sub

    Private Sub mnuBusinessEditCar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuBusinessEditCar.Click
        EditCars(False, True)
    End Sub

    Private Sub mnuBusinessAddCar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuBusinessAddCar.Click
        EditCars(True, False)
    End Sub

    Private Sub dgridRelocation_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgridRelocation.DoubleClick
        EditRelocation(False)
    End Sub

    Private Sub mnuAddRelocation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAddRelocation.Click
        EditRelocation(True)
    End Sub

    Private Sub mnuEditRelocation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEditRelocation.Click
        EditRelocation(False)
    End Sub

    Private Sub mnuitemAddRelocation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuitemAddRelocation.Click
        tabRelocation.Focus()
        EditRelocation(True)
    End Sub

    Private Sub dgridMileage_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgridMileage.DoubleClick
        EditMileage(False)
    End Sub

    Private Sub mnuAddMileage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAddMileage.Click
        EditMileage(True)
    End Sub

    Private Sub mnuEditMileage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEditMileage.Click
        EditMileage(False)
    End Sub

    Private Sub mnuitemAddMileage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuitemAddMileage.Click
        tabMileage.Focus()
        EditMileage(True)
    End Sub

    Private Sub dgridAccom_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgridAccom.DoubleClick
        EditAccommodation(False)
    End Sub

    Private Sub mnuAddAccom_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAddAccom.Click
        EditAccommodation(True)
    End Sub

    Private Sub mnuEditAccom_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEditAccom.Click
        EditAccommodation(False)
    End Sub

    Private Sub mnuitemAddAccommodation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuitemAddAccommodation.Click
        tabAccommodation.Focus()
        EditAccommodation(True)
    End Sub

    Private Sub dgridGeneralBenefits_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgridGeneralBenefits.DoubleClick
        EditGeneral(False)
    End Sub

    Private Sub mnuitemEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuitemEdit.Click
        EditGeneral(False)
    End Sub

    Private Sub mnuitemNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuitemNew.Click
        EditGeneral(True)
    End Sub

    Private Sub mnuitemAddGeneral_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuitemAddGeneral.Click
        tabGeneralBenefit.Focus()
        EditGeneral(True)
    End Sub

    Private Sub dgridLoanBenefits_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgridLoanBenefits.DoubleClick
        EditLoan(False)
    End Sub

    Private Sub mnuitemEditLoan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuitemEditLoan.Click
        EditLoan(False)
    End Sub

    Private Sub mnuitemAddLoanBenefit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuitemAddLoanBenefit.Click
        tabLoanBenefits.Focus()
        EditLoan(True)
    End Sub

    Private Sub mnuitemAddLoan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuitemAddLoan.Click
        EditLoan(True)
    End Sub

    Private Sub LoadBusinesses()

        Dim ClntRow As dsBenefits.ClientRow

        Dim tempclient As New Brarozo.Cyvovan.ClientTreeView.ClientTreeView.clsClient
        tempclient.ClientId = 0
        tempclient.ClientName = "All Businesses"
        For Each ClntRow In DsBenefits1.Client.Rows
            If ClntRow("ClientType").ToString = "0" Then
                tempclient = New Brarozo.Cyvovan.ClientTreeView.ClientTreeView.clsClient
                tempclient.ClientId = ClntRow("ClientID")
                tempclient.ClientName = ClntRow("BusName").ToString
            End If
        Next
    End Sub

    ''' <summary>
    ''' Reloads the client table with 0 as the second argument, fills the data set for the chosen
    ''' client and rebuilds the tree view. SelectedItem must be a clsClient. An empty selection
    ''' leaves tempclient as Nothing, and reading ClientId then throws.
    ''' </summary>
    Private Sub comboClientSelect_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles comboClientSelect.SelectedIndexChanged

        Dim ClientTable As New DataTable
        ClientTable = objClient.GetClientTable(3, 0, True)

        Dim tempclient As Brarozo.Cyvovan.ClientTreeView.ClientTreeView.clsClient = CType(comboClientSelect.SelectedItem, Brarozo.Cyvovan.ClientTreeView.ClientTreeView.clsClient)
        Dim ClientId As Integer = tempclient.ClientId
        FillClientDataSet(ClientTable, ClientId, True)
        LoadTreeView()
    End Sub

#Region "DataGrid MouseUp handler"
    ''' <summary>
    ''' One handler serves all seven benefit grids. It hands the sender to DataGridMouseUp as a
    ''' DataGrid.
    ''' </summary>
    Private Sub Benefits_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgridGeneralBenefits.MouseUp, dgridLoanBenefits.MouseUp, dgridRelocation.MouseUp, dgridCars.MouseUp, dgridMileage.MouseUp, dgridAccom.MouseUp, dgridBusinessCars.MouseUp
        DataGridMouseUp(CType(sender, System.Windows.Forms.DataGrid), e)
    End Sub
    ''' <summary>
    ''' Moves the current cell and row selection to the cell under the mouse. The Edit* methods read
    ''' CurrentCell.RowNumber, so a click followed by an edit command acts on that row. Clicks on
    ''' headers or empty space leave the selection unchanged.
    ''' </summary>
    Private Sub DataGridMouseUp(ByRef dGrid As System.Windows.Forms.DataGrid, ByVal e As System.Windows.Forms.MouseEventArgs)
        Dim ghti As DataGrid.HitTestInfo
        ghti = dGrid.HitTest(New System.Drawing.Point(e.X, e.Y))
        If ghti.Type = DataGrid.HitTestType.Cell Then
            dGrid.CurrentCell = New DataGridCell(ghti.Row, ghti.Column)
            dGrid.Select(ghti.Row)
        End If

    End Sub
#End Region

#Region "GeneralBenefit"
    ''' <summary>
    ''' Opens the general benefit editor for the selected employee. Reference works as a sentinel:
    ''' -1 asks the editor to add a record, a value read from the grid edits that record, and -2 (an
    ''' edit with an empty grid) opens nothing. Any exception is shown in a message box.
    ''' </summary>
    Private Sub EditGeneral(ByVal bAdd As Boolean)
        Try


            Dim Reference As Int16
            Reference = -2
            If m_bIsEmployeeSelected Then
                If bAdd = False Then
                    ' The Count check keeps an empty grid from reading CurrentCell. Reference then
                    ' stays -2, so no form opens.
                    If Me.BindingContext(DsBenefits1, "general").Count > 0 Then
                        Dim rowposition As Integer = dgridGeneralBenefits.CurrentCell.RowNumber
                        ' The Reference value is converted to Int16 on assignment. A value outside
                        ' that range throws, and the Catch below reports it.
                        Reference = DsBenefits1.Tables("general").Rows(rowposition)("Reference")
                    End If
                Else

                    Reference = -1
                End If


                If Reference <> -2 Then


                    Dim frmGeneral As New Brarozo.Cyvovan.General.Records(m_taxYear, statusPanel1)
                    Dim sFirstName As String
                    Dim sSurname As String
                    Dim sTitle As String

                    objClient.GetClientField(m_ClientId, "Title", sTitle)
                    objClient.GetClientField(m_ClientId, "FirstName", sFirstName)
                    objClient.GetClientField(m_ClientId, "Surname", sSurname)
                    ' GetClientField fills Title, FirstName and Surname, which are joined with
                    ' spaces for the form's heading. The benefits table is refreshed after
                    ' ShowForm returns, so the grid shows any saved change.
                    frmGeneral.ShowForm(Reference, sTitle & " " & sFirstName & " " & sSurname, m_ClientId, m_taxYear, False)

                    RefreshBenefitsTable(m_ClientId)
                End If
            Else
                ' With a business selected, nothing is read or opened and only this warning is
                ' shown.
                MessageBox.Show("Please select an employee rather than a business.", "Add/Edit General Benefit", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        Catch exGeneral As Exception
            MsgBox("Edit a general benefit failed: " & exGeneral.Message)
        End Try
    End Sub
#End Region

#Region "Loan Benefit"

    ''' <summary>
    ''' Follows the same Reference sentinels as EditGeneral, but drives the loan form in three
    ''' steps: SetEmployee, then Edit, then ShowDialog.
    ''' </summary>
    Private Sub EditLoan(ByVal bAdd As Boolean)
        Try
            Dim Reference As Int16
            Reference = -2
            If m_bIsEmployeeSelected Then
                If bAdd = False Then
                    If Me.BindingContext(DsBenefits1, "Loans").Count > 0 Then
                        Dim rowposition As Integer = dgridLoanBenefits.CurrentCell.RowNumber
                        Reference = DsBenefits1.Tables("Loans").Rows(rowposition)("Reference")
                    End If
                Else

                    Reference = -1
                End If


                If Reference <> -2 Then


                    Dim frmLoan As New Brarozo.Cyvovan.Loans.frmRecords(m_taxYear)
                    Dim sFirstName As String
                    Dim sSurname As String
                    Dim sTitle As String

                    objClient.GetClientField(m_ClientId, "Title", sTitle)
                    objClient.GetClientField(m_ClientId, "FirstName", sFirstName)
                    objClient.GetClientField(m_ClientId, "Surname", sSurname)
                    frmLoan.SetEmployee(sTitle & " " & sFirstName & " " & sSurname, m_ClientId)
                    ' Edit receives the reference before the dialog is shown, so the form opens
                    ' already on the chosen record, or on a new one for -1.
                    frmLoan.Edit(Reference)
                    frmLoan.ShowDialog()

                    ' ShowDialog is modal, so this refresh runs only after the user closes the
                    ' loan form.
                    RefreshLoansTable(m_ClientId)
                End If
            Else
                MessageBox.Show("Please select an employee rather than a business.", "Add/Edit Loan Benefit", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        Catch exLoan As Exception
            MsgBox("Edit a loan benefit failed: " & exLoan.Message)
        End Try
    End Sub
#End Region

#Region "Accommodation"
    ''' <summary>
    ''' Uses the same selection rules and -1/-2 references as EditGeneral, reading from the
    ''' AccommodationRecords table and the dgridAccom grid.
    ''' </summary>
    Private Sub EditAccommodation(ByVal bAdd As Boolean)
        Try
            Dim Reference As Int16
            Reference = -2
            If m_bIsEmployeeSelected Then
                If bAdd = False Then
                    If Me.BindingContext(DsBenefits1, "AccommodationRecords").Count > 0 Then
                        Dim rowposition As Integer = dgridAccom.CurrentCell.RowNumber
                        Reference = DsBenefits1.Tables("AccommodationRecords").Rows(rowposition)("Reference")
                    End If
                Else

                    Reference = -1
                End If


                If Reference <> -2 Then


                    Dim frmAccommodation As New Brarozo.Cyvovan.Accommodation.frmAccommodation(m_taxYear)
                    Dim sFirstName As String
                    Dim sSurname As String
                    Dim sTitle As String

                    objClient.GetClientField(m_ClientId, "Title", sTitle)
                    objClient.GetClientField(m_ClientId, "FirstName", sFirstName)
                    objClient.GetClientField(m_ClientId, "Surname", sSurname)
                    frmAccommodation.ShowForm(Reference, sTitle & " " & sFirstName & " " & sSurname, m_ClientId, m_taxYear, False)
                    ' Runs after ShowForm returns, so the accommodation grid reflects what the
                    ' editor saved.
                    RefreshAccommodationTable(m_ClientId)
                End If


            Else
                MessageBox.Show("Please select an employee rather than a business.", "Add/Edit Accommodation", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        Catch exAccom As Exception
            MsgBox("Edit an accommodation benefit failed: " & exAccom.Message)
        End Try
    End Sub
#End Region
End Class
