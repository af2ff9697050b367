' Partial frmMain code that opens the add, edit and delete dialogs for an employee's or a
' business's benefit records, sizes grid columns from stored percentages, switches menus and
' toolbar buttons by licence, tax year and client type, and starts the P11D, P11D(B), P9D, P46 and
' bring-forward actions. Each benefit method reads the key of the grid's current row from the
' shared DsBenefits1 data set and passes it to a dialog together with m_ClientId and m_taxYear. It
' then calls the matching Refresh...Table so the grid reloads once the dialog closes.
' m_bIsEmployeeSelected and m_ClientId are set elsewhere in the form and decide which branch each
' method takes. Exceptions inside the benefit methods are caught and shown in a message box, so
' they do not reach the caller.
Imports System.Data.OleDb
Imports Brarozo.Cyvovan.CCentralLicences
Imports System.Windows.Forms
Imports System.Runtime.InteropServices
Imports Brarozo.Cyvovan.Reports
Imports System.Data.SqlClient
Imports Brarozo.Cyvovan.Common
Imports Brarozo.Cyvovan.Cars
Imports Brarozo.Cyvovan.MileageAllowance
Imports Brarozo.Cyvovan.Relocation
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine


Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "Edit/Delete benefits"
    ''' <summary>
    ''' Opens the car or car-allocation dialog. bAdd chooses between a new record and the selected
    ''' row, and bEditAllocate chooses the allocation form over the car form. For an employee,
    ''' editing uses the selected Cars row. For a business, editing uses the selected BusinessCars
    ''' row, and nothing happens while m_ClientId is -1.
    ''' </summary>
    Private Sub EditCars(ByVal bAdd As Boolean, ByVal bEditAllocate As Boolean)
        Try
            ' -2 marks "no row read yet". A key of 0 read from a row means no dialog is opened for
            ' that kind of record.
            Dim carsId As Integer = -2
            Dim clientCarsID As Integer = -2
            Dim iCurrRow As Integer
            If m_bIsEmployeeSelected Then
                If Not bAdd Then
                    If Me.BindingContext(DsBenefits1, "Cars").Count > 0 Then
                        ' The grid's current row number is used directly as an index into the
                        ' table's Rows. This picks the matching record only while the grid lists
                        ' rows in table order.
                        iCurrRow = Me.dgridCars.CurrentCell.RowNumber
                        ' CInt accepts the full Integer range. A value that cannot be converted
                        ' throws, and the Catch shows it as a failed edit.
                        clientCarsID = CInt(DsBenefits1.Tables("cars").Rows(iCurrRow)("clientcarsID"))
                        ' Both keys come from the same row. clientCarsID is used by the allocation
                        ' form and carsId by the car form.
                        carsId = CInt(DsBenefits1.Cars.Rows(iCurrRow)("carsID"))
                        If bEditAllocate Then
                            ' An allocation can only be edited when the row carries a non-zero
                            ' client-car key. A row with 0 opens nothing.
                            If clientCarsID <> 0 Then
                                Dim fAlloc As New frmAllocation(Me.OleDbConnectionP11d.ConnectionString, m_EmployerId)
                                fAlloc.ShowForm(carsId, clientCarsID, False, m_ClientName, m_ClientId)
                                RefreshCarsTable(m_ClientId)
                            End If
                        ElseIf carsId <> 0 Then
                            Dim fCars As New frmCars
                            ' For an existing employee car the second argument is -1. The add and
                            ' business paths pass an employer or client id in that position
                            ' instead.
                            fCars.ShowForm(carsId, -1, False)
                            RefreshCarsTable(m_ClientId)
                        End If
                        ' Leaves the method after the edit. When there are no rows, control falls
                        ' through to the end and nothing is opened.
                        Return
                    End If
                Else  ' editAdd
                    If bEditAllocate Then
                        Dim fAlloc As New frmAllocation(Me.OleDbConnectionP11d.ConnectionString, m_EmployerId)
                        ' Zero keys and True in the third position open the allocation form for a
                        ' new allocation against the current client.
                        fAlloc.ShowForm(0, 0, True, m_ClientName, m_ClientId)
                        RefreshCarsTable(m_ClientId)
                    Else
                        Dim fCars As New frmCars
                        ' For a new employee car, m_EmployerId is passed as the owner instead of
                        ' m_ClientId.
                        fCars.ShowForm(-1, m_EmployerId, False)
                        RefreshCarsTable(m_ClientId)
                    End If
                End If
            Else                'Business - add or edit business car
                If m_ClientId <> -1 Then
                    If Not bAdd Then
                        If Me.BindingContext(DsBenefits1, "BusinessCars").Count > 0 Then
                            iCurrRow = Me.dgridBusinessCars.CurrentCell.RowNumber
                            carsId = CInt(DsBenefits1.BusinessCars.Rows(iCurrRow)("carsID"))
                            If carsId <> 0 Then
                                Dim fCars As New frmCars
                                ' A business car is opened with m_ClientId as the owner, unlike
                                ' the employee edit above, which passes -1.
                                fCars.ShowForm(carsId, m_ClientId, False)
                                RefreshCarsTable(m_ClientId)
                            End If
                        End If
                    Else
                        Dim fCars As New frmCars
                        fCars.ShowForm(-1, m_ClientId, False)
                        RefreshCarsTable(m_ClientId)
                    End If
                End If
            End If
        Catch err As Exception
            MsgBox("Edit a car failed: " & err.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Adds or edits a mileage-allowance record for the selected employee. A business selection
    ''' only shows a warning. The form is created before the row check, so editing with an empty
    ''' grid creates it but never shows it.
    ''' </summary>
    Private Sub EditMileage(ByVal bAdd As Boolean)
        Try
            Dim mileageId As Integer = -2
            If m_bIsEmployeeSelected Then
                Dim fMileage As New frmMileageAllowance(statusPanel1)
                If Not bAdd Then
                    If Me.BindingContext(DsBenefits1, "Mileage").Count > 0 Then
                        Dim row As Integer = Me.dgridMileage.CurrentCell.RowNumber
                        ' mileageId is the key of the current grid row. -1 in this position opens
                        ' the form for a new record.
                        mileageId = CInt(DsBenefits1.Mileage.Rows(row)("mileageId"))
                        fMileage.ShowForm(m_taxYear, mileageId, m_ClientId, False, m_EmployerId)
                        RefreshMileageTable(m_ClientId)
                    End If
                Else
                    fMileage.ShowForm(m_taxYear, -1, m_ClientId, False, m_EmployerId)
                    RefreshMileageTable(m_ClientId)
                End If
            Else
                MessageBox.Show("Please select an employee rather than a business.", "Add/Edit Mileage Allowance",
                                MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
        Catch err As Exception
            MsgBox("Edit a mileage  benefit failed: " & err.Message)
        End Try
    End Sub
    Private Sub EditRelocation(ByVal bAdd As Boolean)
        Try
            ' Reference is a Short, so a stored value outside -32768 to 32767 fails the implicit
            ' conversion, and the Catch reports it. -2 means no row was read, and -1 means add.
            Dim Reference As Short = -2
            If m_bIsEmployeeSelected Then
                If Not bAdd Then
                    If Me.BindingContext(DsBenefits1, "Relocation").Count > 0 Then
                        Dim row As Integer = Me.dgridRelocation.CurrentCell.RowNumber
                        Reference = DsBenefits1.Tables("Relocation").Rows(row)("Reference")
                    End If
                Else
                    Reference = -1
                End If
                ' With an empty grid in edit mode, Reference is still -2, so no dialog is opened
                ' and no title lookup is made.
                If Reference <> -2 Then
                    Dim fRelocate As New frmRelocation(statusPanel1)
                    Dim strTitle, strFirstName, strSurname As String
                    ' The display name is built from the Title, FirstName and Surname fields
                    ' joined by single spaces. Each field comes back through the ByRef third
                    ' argument.
                    objClient.GetClientField(m_ClientId, "Title", strTitle)
                    objClient.GetClientField(m_ClientId, "FirstName", strFirstName)
                    objClient.GetClientField(m_ClientId, "Surname", strSurname)
                    fRelocate.ShowForm(Reference, strTitle & " " & strFirstName & " " & strSurname, m_ClientId, m_taxYear, False)
                    RefreshRelocationTable(m_ClientId)
                End If
            Else
                MessageBox.Show("Please select an employee rather than a business.", "Add/Edit Relocation Expense",
                                MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
        Catch err As Exception
            MsgBox("Edit a relocation benefit failed: " & err.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Opens the general-benefit records form with True as its last argument for the selected row,
    ''' where edit calls pass False. The table is then refreshed so the grid reflects any removal
    ''' made in the form.
    ''' </summary>
    Private Sub DeleteGeneral()
        Try
            Dim Reference As Short
            If m_bIsEmployeeSelected Then
                If Me.BindingContext(DsBenefits1, "general").Count > 0 Then
                    Dim row As Integer = Me.dgridGeneralBenefits.CurrentCell.RowNumber
                    ' CShort throws for references outside the Short range. The exception lands in
                    ' the Catch below.
                    Reference = CShort(DsBenefits1.Tables("general").Rows(row)("Reference"))

                    Dim eRecords As New Brarozo.Cyvovan.General.Records(m_taxYear, Nothing)
                    Dim strTitle, strFirstName, strSurname As String
                    objClient.GetClientField(m_ClientId, "Title", strTitle)
                    objClient.GetClientField(m_ClientId, "FirstName", strFirstName)
                    objClient.GetClientField(m_ClientId, "Surname", strSurname)
                    eRecords.ShowForm(Reference, strTitle & " " & strFirstName & " " & strSurname, m_ClientId, m_taxYear, True)
                    RefreshBenefitsTable(m_ClientId)
                End If
            Else
                MessageBox.Show("Please select an employee rather than a business.", "Delete General Benefit",
                                MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
        Catch err As Exception
            MsgBox("Delete a general benefit failed: " & err.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Removes a loan in three steps. First the employee is set on the loans form, then Delete is
    ''' called with the row's reference, then the form is shown. SetEmployee comes first so that
    ''' Delete runs against the right employee.
    ''' </summary>
    Private Sub DeleteLoan()
        Try
            Dim LoanRef As Short
            If m_bIsEmployeeSelected Then
                If Me.BindingContext(DsBenefits1.Loans).Count > 0 Then
                    Dim row As Integer = Me.dgridLoanBenefits.CurrentCell.RowNumber
                    LoanRef = CShort(DsBenefits1.Loans.Rows(row)("Reference"))
                    Dim eRecords As New Brarozo.Cyvovan.Loans.frmRecords(m_taxYear)
                    Dim strTitle, strFirstName, strSurname As String
                    objClient.GetClientField(m_ClientId, "Title", strTitle)
                    objClient.GetClientField(m_ClientId, "FirstName", strFirstName)
                    objClient.GetClientField(m_ClientId, "Surname", strSurname)
                    eRecords.SetEmployee(strTitle & " " & strFirstName & " " & strSurname, m_ClientId)
                    eRecords.Delete(LoanRef)
                    ' ShowDialog is modal, so the refresh on the next line runs only after the
                    ' user closes the form.
                    eRecords.ShowDialog()
                    RefreshLoansTable(m_ClientId)
                End If
            Else
                MessageBox.Show("Please select an employee rather than a business.", "Delete Loan Benefit",
                                MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
        Catch err As Exception
            MsgBox("Delete a loan benefit failed: " & err.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Follows the same pattern as DeleteGeneral: reference of the current row, the employee's
    ''' display name, the form opened with True, then a refresh of the accommodation grid.
    ''' </summary>
    Private Sub DeleteAccommodation()
        Try
            Dim accomRef As Short
            If m_bIsEmployeeSelected Then
                If Me.BindingContext(DsBenefits1.AccommodationRecords).Count > 0 Then
                    Dim row As Integer = Me.dgridAccom.CurrentCell.RowNumber
                    accomRef = CShort(DsBenefits1.AccommodationRecords.Rows(row)("Reference"))
                    Dim fACCom As New Brarozo.Cyvovan.Accommodation.frmAccommodation(m_taxYear)
                    Dim strTitle, strFirstName, strSurname As String
                    objClient.GetClientField(m_ClientId, "Title", strTitle)
                    objClient.GetClientField(m_ClientId, "FirstName", strFirstName)
                    objClient.GetClientField(m_ClientId, "Surname", strSurname)
                    fACCom.ShowForm(accomRef, strTitle & " " & strFirstName & " " & strSurname, m_ClientId, m_taxYear, True)
                    RefreshAccommodationTable(m_ClientId)
                End If
            Else
                MessageBox.Show("Please select an employee rather than a business.", "Delete Accommodation",
                                MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
        Catch err As Exception
            MsgBox("Delete an Accommodation benefit failed: " & err.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Opens the relocation form with True for the selected row, where EditRelocation passes False.
    ''' No status panel is passed here, while the edit path passes statusPanel1.
    ''' </summary>
    Private Sub DeleteRelocation()
        Try
            Dim RelocationRef As Short
            If m_bIsEmployeeSelected Then
                If Me.BindingContext(DsBenefits1.Relocation).Count > 0 Then
                    Dim row As Integer = Me.dgridRelocation.CurrentCell.RowNumber
                    RelocationRef = CShort(DsBenefits1.Relocation.Rows(row)("Reference"))
                    Dim fRelocate As New frmRelocation(Nothing)
                    Dim strTitle, strFirstName, strSurname As String
                    objClient.GetClientField(m_ClientId, "Title", strTitle)
                    objClient.GetClientField(m_ClientId, "FirstName", strFirstName)
                    objClient.GetClientField(m_ClientId, "Surname", strSurname)
                    fRelocate.ShowForm(RelocationRef, strTitle & " " & strFirstName & " " & strSurname, m_ClientId, m_taxYear, True)
                    RefreshRelocationTable(m_ClientId)
                End If
            Else
                MessageBox.Show("Please select an employee rather than a business.", "Delete Relocation Expense",
                                MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
        Catch err As Exception
            MsgBox("Delete a Relocation benefit failed: " & err.Message)
        End Try
    End Sub
    ''' <summary>
    ''' For an employee, asks for confirmation and then removes the car allocation row itself from
    ''' ClientCars. The car record stays in place. For a business, the car form is opened with True
    ''' as its delete flag for the selected BusinessCars row.
    ''' </summary>
    Private Sub DeleteCars()
        Try
            Dim carsId As Integer
            Dim clientCarsId As Integer
            Dim iCurrRow As Integer
            If m_bIsEmployeeSelected Then
                If Me.BindingContext(DsBenefits1, "Cars").Count > 0 Then
                    iCurrRow = Me.dgridCars.CurrentCell.RowNumber
                    ' The value is assigned to an Integer through implicit conversion. A null or
                    ' non-numeric value throws, and the outer Catch shows "Deleting failed".
                    clientCarsId = DsBenefits1.Cars.Rows(iCurrRow)("ClientCarsId")
                    Dim msg As String
                    ' The confirmation names the car by its registration number from the same grid
                    ' row. Answering No changes nothing.
                    msg = "Delete allocation for car registration: " & DsBenefits1.Cars.Rows(iCurrRow)("regNo").ToString() & "?"
                    If MessageBox.Show(msg, "Cars", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                        Dim commandString As String
                        ' OleDb binds "?" placeholders by position, so the parameter name added
                        ' below is not used for matching.
                        commandString = "DELETE FROM ClientCars WHERE ClientCarsId = ?"
                        ' Open is outside the inner Try. If it throws, the outer Catch reports it
                        ' and there is nothing to close. Once the connection is open, the Finally
                        ' closes it even when ExecuteNonQuery fails.
                        Me.OleDbConnectionP11d.Open()
                        Try
                            Using oleCom As New OleDbCommand(commandString, Me.OleDbConnectionP11d)
                                oleCom.Parameters.AddWithValue("ClientCarsId", clientCarsId)
                                oleCom.ExecuteNonQuery()
                            End Using
                        Finally
                            Me.OleDbConnectionP11d.Close()
                        End Try
                        ' The grid is reloaded from the database only after the delete has run and
                        ' the connection is closed.
                        RefreshCarsTable(m_ClientId)
                    End If
                End If
            Else
                If Me.BindingContext(DsBenefits1, "BusinessCars").Count > 0 Then
                    iCurrRow = Me.dgridBusinessCars.CurrentCell.RowNumber
                    carsId = DsBenefits1.BusinessCars.Rows(iCurrRow)("CarsId")
                    Dim fCars As New frmCars
                    ' -1 as the owner and True as the last argument are the business-car delete
                    ' call. The matching edit passes m_ClientId and False.
                    fCars.ShowForm(carsId, -1, True)
                    RefreshCarsTable(m_ClientId)
                End If
            End If
        Catch err As Exception
            MsgBox("Deleting failed: " & err.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Opens the mileage form for the selected employee row with True and -1 in the positions where
    ''' EditMileage passes False and m_EmployerId.
    ''' </summary>
    Private Sub DeleteMileage()
        Try
            Dim mileageId As Integer = -2
            If m_bIsEmployeeSelected Then
                Dim Mileage As New frmMileageAllowance(Nothing)
                If Me.BindingContext(DsBenefits1, "Mileage").Count > 0 Then
                    Dim row As Integer = Me.dgridMileage.CurrentCell.RowNumber
                    mileageId = CInt(DsBenefits1.Mileage.Rows(row)("mileageId"))
                    Mileage.ShowForm(m_taxYear, mileageId, m_ClientId, True, -1)
                    RefreshMileageTable(m_ClientId)
                End If
            Else
                MessageBox.Show("Please select an employee rather than a business.", "Delete Mileage Allowance",
                                MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If

        Catch err As Exception
            MsgBox("Edit a mileage  benefit failed: " & err.Message)
        End Try
    End Sub
#End Region

#Region "Grid column sizing"

    ''' <summary>
    ''' Returns a column width in pixels. It is a percentage of iWidth, looked up in dtColumnWidths,
    ''' where column 0 holds the grid name, column 1 the column index and column 2 the percentage.
    ''' The first matching row wins. Example: iWidth 583 and 25% give CInt(145.75) = 146. CInt
    ''' rounds halves to even, so 12.5% of 500 gives 62. With no matching row the width is a fixed
    ''' 15.
    ''' </summary>
    Private Function GetColumnWidth(ByVal dgresize As DataGrid, ByVal iCol As Integer, ByRef iWidth As Integer) As Integer

        Dim bFind As Boolean = False
        Dim dWidth As Double
        For Each drPercent As DataRow In dtColumnWidths.Rows
            If drPercent(0) Is dgresize.Name.ToString() And CInt(drPercent(1)) = iCol Then
                bFind = True
                dWidth = drPercent(2)
                Exit For
            End If
        Next
        If bFind Then
            Return CInt(iWidth * (dWidth / 100))
        Else
            Return 15
        End If
    End Function

    ''' <summary>
    ''' Looks for a child control whose type is exactly VScrollBar and returns its Visible flag.
    ''' Only the first one found counts. When there is no such child, the result is False, so no
    ''' space is reserved for a scroll bar.
    ''' </summary>
    Private Function IsScrollBarVisible(ByVal aControl As Control) As Boolean
        Dim ctl As Control
        For Each ctl In aControl.Controls
            If ctl.GetType Is GetType(VScrollBar) Then
                Return ctl.Visible
            End If
        Next
        Return False
    End Function

    ''' <summary>
    ''' Shares the grid's width among the columns of its first table style by the stored
    ''' percentages. A visible vertical scroll bar's width is subtracted first. Example: a 600-pixel
    ''' grid with a 17-pixel bar leaves 583 to share.
    ''' </summary>
    Private Sub ResizeColumns(ByRef dgResize As DataGrid)

        Try

            Dim iSize As Integer = dgResize.Width - 0 'marging
            If Me.IsScrollBarVisible(dgResize) Then
                iSize = iSize - SystemInformation.VerticalScrollBarWidth
            End If
            Dim iCounter As Integer = 0

            ' Loop through the columns and set the width of each accordingly. 
            While iCounter < dgResize.TableStyles(0).GridColumnStyles.Count
                ' Each column gets its own lookup, so columns without a stored percentage fall
                ' back to 15 pixels, and the total need not match the grid width.
                dgResize.TableStyles(0).GridColumnStyles(iCounter).Width = GetColumnWidth(dgResize, iCounter, iSize)
                iCounter += 1
            End While
        Catch Err As Exception
            MsgBox("Resizing the DataGrid failed: " & Err.Message)
        End Try
    End Sub
#End Region
    ''' <summary>
    ''' Runs the licence dialog and records the result in bNotLicensed. No marks the program
    ''' unlicensed. Yes counts as licensed only when the licence is not in its grace period. Any
    ''' other result leaves the flag as it was. The menus are then rebuilt from the flag.
    ''' </summary>
    Private Sub mnuLicencing_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuLicencing.Click
        Dim lcencing As New CLicencing(3)
        Dim ldialogresult As DialogResult = lcencing.AddLicence()
        Select Case ldialogresult
            Case DialogResult.No
                Me.bNotLicensed = True
            Case DialogResult.Yes
                If lcencing.InGracePeriod = False Then
                    Me.bNotLicensed = False
                Else
                    Me.bNotLicensed = True
                End If
        End Select
        ' The flag is inverted into the IsLicensed argument, and the selection is passed as "1"
        ' for an employee or "0" for a business, the codes SetMenuOptions tests.
        SetMenuOptions(m_ClientId, Not Me.bNotLicensed, IIf(m_bIsEmployeeSelected, "1", "0"))
    End Sub

    ''' <summary>
    ''' Enables or disables menus and buttons in three tiers. A licence with m_taxYear no later than
    ''' TAX_YEAR enables the forms and reports. A licence with a later year disables the form and
    ''' claim items but leaves the reports menu alone. No licence disables the reports menu and
    ''' toolbar too. In the first tier, ClientType "1" picks the employee layout and any other value
    ''' the business layout.
    ''' </summary>
    Private Sub SetMenuOptions(ByVal ClientId As Integer, ByVal IsLicensed As Boolean, ByVal ClientType As String)

        Dim ActionString As String

        If IsLicensed And (m_taxYear <= TAX_YEAR) Then
            mnuReports.Enabled = True
            Me.toolbarbtnReports.Enabled = True
            mnuS198Claim.Enabled = True
            Me.btnP46.Enabled = True
            mnuS198Claim.Enabled = True
            mnuP11d.Enabled = True
            mnuP9d.Enabled = True
            mnuP11db.Enabled = True
            mnuS198Claim.Enabled = True
            mnuS336Claim.Enabled = True
            mnuS232Claim.Enabled = True
            mnuWorksheets.Enabled = True
            mnuP11dStatusReport.Enabled = True
            mnuP9dStatus.Enabled = True
            mnuBlankP11D.Enabled = True
            mnuBlankP11Db.Enabled = True
            mnuBlankP9D.Enabled = True

            If ClientType = "1" Then 'Employee
                toolbarbtnWorkSheets.Enabled = True
                mnuWorksheets.Enabled = True
                mnuP9dStatus.Enabled = True
                mnuP11dStatus.Enabled = True
                mnuP46.Enabled = True
                mnuAdjustments.Enabled = False
                mnuMileageRates.Enabled = False
                Me.btnP46.Enabled = True
                Me.btnP11Db.Enabled = True

                ' An employee is registered for either P9D or P11D, so enabling one set of menus
                ' and buttons disables the other.
                If Me.IsClientP9d(ClientId) Then
                    ActionString = "This employee is registered for P9D"
                    mnuP11d.Enabled = False
                    mnuP11dreport.Enabled = False
                    Me.btnP11D.Enabled = False
                    mnuP9d.Enabled = True
                    menuitemP9dReport.Enabled = True
                    Me.btnP9D.Enabled = True
                Else
                    'by default employee should be registered for P11D
                    ActionString = "This employee is registered for P11D"
                    mnuP11d.Enabled = True
                    mnuP11dreport.Enabled = True
                    Me.btnP11D.Enabled = True
                    mnuP9d.Enabled = False
                    menuitemP9dReport.Enabled = False
                    Me.btnP9D.Enabled = False
                End If
                ' Runs after the P11D/P9D choice has been applied to the controls.
                SetP11dStatus()
            Else
                ' For a business, P46 and the worksheets are offered only when
                ' HasEmployeesWithCars reports an employee with a car for this client.
                If Me.HasEmployeesWithCars(ClientId) Then
                    mnuP46.Enabled = True
                    mnuWorksheets.Enabled = True
                    Me.btnP46.Enabled = True
                    toolbarbtnWorkSheets.Enabled = True
                Else
                    mnuP46.Enabled = False
                    mnuWorksheets.Enabled = False
                    Me.btnP46.Enabled = False
                    toolbarbtnWorkSheets.Enabled = False
                End If

                ' Per-employee status items are off for a business, while adjustments and mileage
                ' rates, which are off for an employee, are on.
                mnuP9dStatus.Enabled = False
                mnuP11dStatus.Enabled = False

                mnuP11d.Enabled = True
                mnuP11dreport.Enabled = True
                mnuAdjustments.Enabled = True
                mnuMileageRates.Enabled = True
                Me.btnP11D.Enabled = True
                Me.btnP11Db.Enabled = True
                Me.btnP9D.Enabled = False

                ActionString = "Business selected"
            End If
        ElseIf IsLicensed Then
            Me.btnP11D.Enabled = False
            Me.btnP11Db.Enabled = False
            Me.btnP9D.Enabled = False

            mnuS198Claim.Enabled = False
            mnuP11d.Enabled = False
            mnuP9d.Enabled = False
            mnuP11db.Enabled = False
            mnuS198Claim.Enabled = False
            mnuS336Claim.Enabled = False
            mnuS232Claim.Enabled = False

            mnuBlankP11D.Enabled = False
            mnuBlankP11Db.Enabled = False
            mnuBlankP9D.Enabled = False
            mnuWorksheets.Enabled = False
            mnuP11dStatusReport.Enabled = False
            mnuP9dStatus.Enabled = False
            Me.mnuOtherReport1.Enabled = False
            toolbarbtnWorkSheets.Enabled = False
        Else
            mnuReports.Enabled = False
            toolbarbtnWorkSheets.Enabled = False
            Me.toolbarbtnReports.Enabled = False
            mnuWorksheets.Enabled = False
            mnuP9dStatus.Enabled = False
            mnuP11dStatus.Enabled = False
            mnuP11d.Enabled = False
            mnuP11dreport.Enabled = False
            mnuAdjustments.Enabled = False
            mnuMileageRates.Enabled = False
            mnuP46.Enabled = False
            Me.btnP46.Enabled = False
            Me.btnP11D.Enabled = False
            Me.btnP11Db.Enabled = False
            Me.btnP9D.Enabled = False
            mnuS198Claim.Enabled = False
        End If
        ' In the first tier the status panel shows the employee's P11D or P9D registration, or
        ' that a business is selected.
        statusPanelClient1.Text = ActionString
    End Sub
#Region "Menu Help: Contents, Index"
    Private Sub mnuHelpIndex_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHelpIndex.Click
        ' Opens the compiled help file from the configured help folder. This is the same call as
        ' the Contents item.
        Dim path As String = Globals.HelpPath & "p11d.chm"
        Help.ShowHelp(Me, path)
    End Sub
    ''' <summary>
    ''' Also F1, the item's shortcut, wherever the focus is: Mono raises HelpRequested only on the
    ''' focused control, not on the form. The contents are the help file's opening page; Mono's
    ''' HelpNavigator overloads of ShowHelp do nothing.
    ''' </summary>
    Private Sub mnuHelpContents_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHelpContents.Click
        Help.ShowHelp(Me, Globals.HelpPath & "p11d.chm")
    End Sub
#End Region

    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Resets any wait cursor left over from start-up once the form has loaded.
        System.Windows.Forms.Cursor.Current = Cursors.Default
    End Sub
#Region "Buttons on top of employer"
    ''' <summary>
    ''' Shows a status message while PrintP11d runs, then clears it. Unlike the other buttons, this
    ''' one does not test m_ClientId.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnP11D.Click
        Me.statusPanel1.Text = "Printing P11D"
        PrintP11d()
        Me.statusPanel1.Text = ""
    End Sub

    ''' <summary>
    ''' Does nothing while no client is selected (m_ClientId is -1). The P46 is then produced for
    ''' the selected employee or for the employer, depending on the current selection.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnP46.Click
        If Not (m_ClientId = -1) Then
            Me.statusPanel1.Text = "Printing P46(Car)"
            If m_bIsEmployeeSelected = True Then
                Me.GenerateEmployeeP46()
            Else
                Me.GenerateEmployerP46()
            End If
            Me.statusPanel1.Text = ""
        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnP11Db.Click
        If Not (m_ClientId = -1) Then
            Me.statusPanel1.Text = "Printing P11D(B)"
            Dim P11d As New cP11d(m_taxYear)
            ' Fetches the employee list under m_EmployerId. GenerateP11db returns False when there
            ' is nothing to print, and in that case no report is opened.
            Dim dtEmployeeList As DataTable = objClient.GetClientTable(3, m_EmployerId, True)
            If P11d.GenerateP11db(Me, m_EmployerId, dtEmployeeList, m_taxYear) Then
                CallReport(sP11dbReport)
            Else
                MessageBox.Show("There is no information")
            End If
            Me.statusPanel1.Text = ""
        End If
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnP9D.Click
        If Not (m_ClientId = -1) Then
            Me.statusPanel1.Text = "Printing P9D"
            Dim P11d As New cP11d(m_taxYear)
            ' The P9D is generated for the selected client only. The report is shown only when
            ' GenerateP9D returns True.
            If P11d.GenerateP9D(m_ClientId, m_taxYear, False) Then
                CallReport(sP9dReport)
            Else
                MessageBox.Show("There is no information")
            End If
            Me.statusPanel1.Text = ""
        End If
    End Sub

    Private Sub mnuBringForward_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuBringForward.Click
        ' The BringForward helper gets this form, the config path, the product name, the
        ' connection string and the current tax year.
        Dim bringFwd As New BringForward(Me, Globals.ConfigPath, System.Windows.Forms.Application.ProductName, Me.OleDbConnectionP11d.ConnectionString, m_taxYear)
        ' When BroughtForward reports an earlier run, the user must confirm before it runs again.
        ' Otherwise it runs at once.
        If bringFwd.BroughtForward() = True Then
            If (MsgBox("You may have already brought forward information from last year. Do you wish to continue?", _
                MsgBoxStyle.YesNo, _
                System.Windows.Forms.Application.ProductName) = MsgBoxResult.Yes) Then

                bringFwd.Run()
                ' The current selection is set again, with "1" for an employee and "0" for a
                ' business, so the form shows the data brought forward.
                Me.SetEmployeeSelected(IIf(m_bIsEmployeeSelected, "1", "0"), Me.m_ClientId)
            End If
        Else
            bringFwd.Run()
            Me.SetEmployeeSelected(IIf(m_bIsEmployeeSelected, "1", "0"), Me.m_ClientId)
        End If
    End Sub
#End Region

End Class
