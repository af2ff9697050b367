''' <summary>
''' Dialog for entering and editing living-accommodation benefit records for one client and tax
''' year, held in a typed dataset that an OLE DB adapter fills from an Access database and saves
''' back to it. ShowForm either loads one existing record by reference or adds a blank row, then
''' shows the form modally; the tax-year bounds used in calculations come from the constructor.
''' Leave handlers copy text-box values into the current row. Text-change and leave handlers
''' recompute a pro rata annual value and, from it, the cash equivalent. Saving commits the pending
''' binding edit and pushes dataset changes through the adapter; in delete mode the save button
''' removes the current row instead.
''' </summary>
Public Class frmAccommodation
    ''' <summary>
    ''' These are placeholder bounds that the constructor replaces from the tax year passed in.
    ''' CalculateCashEquivilent, PopulateProRataValue and Multiple_Validation clip entered dates to
    ''' them.
    ''' </summary>
    Dim dtTaxYearStart As Date = #4/6/2002#
    Dim dtTaxYearEnd As Date = #4/5/2003#

    ''' <summary>
    ''' When True, the save button removes the current row rather than only saving. ShowForm or
    ''' Delete sets it.
    ''' </summary>
    Dim m_bDelete As Boolean = False
    ''' <summary>
    ''' SaveChanges sets this when the adapter update throws, and btnSave_Click reads it to keep the
    ''' form open.
    ''' </summary>
    Dim m_bSaveFailed As Boolean = False
    Dim bAddNew As Boolean
    Dim iEdit As Short = -1
    ''' <summary>
    ''' Holds the year in which the tax year ends, since the constructor puts the start in the year
    ''' before it. It picks the interest rate, the leap-year day count and the layout shift on load,
    ''' and it is written into new rows.
    ''' </summary>
    Dim m_TaxYear As Int32
    Dim drcurrent As dsAccommodationRecords.AccommodationRecordsRow

    Dim strTitle As String
    Dim strFirstName As String
    Dim strSurname As String
    ''' <summary>
    ''' Written into the ClientID column of each row that NewRecord adds.
    ''' </summary>
    Dim intClientId As Int32

    Public Sub New(ByVal TaxYear As Int32)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

        'The Tax Year control that this window is called from passes in the start
        'of the Tax Year for us to work out what it was
        'IF we don't do this we'll end up with problems as the return is always back at
        'the beginning of the year i.e. not from the selection, but the actual year
        m_TaxYear = TaxYear

        '6th April to 5th April of the tax year
        Me.dtTaxYearStart = New DateTime(m_TaxYear - 1, 4, 6)
        Me.dtTaxYearEnd = New DateTime(m_TaxYear, 4, 5)

    End Sub

    ''' <summary>
    ''' An iReference of -1 adds a new record; any other value is the Reference of an existing
    ''' record to load and select. iTaxYear replaces m_TaxYear, but the date bounds stay as the
    ''' constructor set them. Because ShowDialog is modal, this call returns only after the form
    ''' closes.
    ''' </summary>
    Public Sub ShowForm(ByVal iReference As Integer, ByVal strEmployee As String, ByVal intClientId As Int32, ByVal iTaxYear As Int32, ByVal bDelete As Boolean)
        Dim strFilePath As String
        Dim strProviderString As String

        strFilePath = Brarozo.Cyvovan.Common.Globals.DataPath

        ' DataPath is concatenated directly with the file name, so it must end with a path
        ' separator.
        strProviderString = "Provider=Microsoft.Jet.OleDb.4.0;Data Source=" & strFilePath & "P11d.mdb"
        OleDbConnection1.ConnectionString = strProviderString
        txtEmployee.Text = strEmployee
        Me.intClientId = intClientId
        m_TaxYear = iTaxYear

        iEdit = CType(iReference, Short)
        If iReference <> -1 Then
            bAddNew = False

            'Fill data grid
            DsAccommodationRecords1.AccommodationRecords.Clear()
            ' The select query is filtered by this parameter, so the cleared table receives only
            ' the matching rows.
            OleDbDataAdapter1.SelectCommand.Parameters("Reference").Value = CType(iReference, Integer)
            OleDbDataAdapter1.Fill(DsAccommodationRecords1)

            FillDateFields()
            EditRecord(CType(iReference, Short))

            If bDelete = True Then
                btnSave.Text = "&Delete"
                m_bDelete = True
            End If

        Else
            NewRecord()
            bAddNew = True
        End If

        ' The table is cleared before filling so repeated calls do not append duplicate rates.
        DsAccommodationRecords1.InterestRate.Clear()
        daInterestRates.Fill(DsAccommodationRecords1.InterestRate)

        ShowDialog()

    End Sub

    Public Sub SetEmployee(ByVal strEmployee As String)
        txtEmployee.Text = strEmployee
    End Sub

    Private Sub grdAccommodation_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdAccommodation.CurrentCellChanged
        ' Moves the currency manager to the row the grid selected, so the boxes FillDateFields
        ' fills by code show that row.
        BindingContext.Item(DsAccommodationRecords1, "AccommodationRecords").Position = grdAccommodation.CurrentRowIndex
        FillDateFields()
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        DeleteRecord()
    End Sub

    Private Sub DeleteRecord()
        ' Removal changes only the dataset; the database changes when the adapter's Update runs
        ' during a save.
        If BindingContext.Item(DsAccommodationRecords1, "AccommodationRecords").Count > 0 Then
            BindingContext.Item(DsAccommodationRecords1, "AccommodationRecords").RemoveAt(BindingContext.Item(DsAccommodationRecords1, "AccommodationRecords").Position)
        Else
            MsgBox("There are no records to delete.")
        End If
    End Sub

    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        NewRecord()
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' In delete mode the current row is removed and the deletion is sent to the database at
        ' once. Afterwards, m_bSaveFailed decides whether the form closes.
        If m_bDelete = True Then
            DeleteRecord()
            OleDbDataAdapter1.Update(DsAccommodationRecords1)
        Else
            SaveChanges()
        End If

        SaveChanges()

        ' A failed save keeps the dialog open with the user's input intact.
        If m_bSaveFailed Then Exit Sub

        Close()
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Clears only the text fields that have no numeric default; SetToZero handles the amount
    ''' boxes.
    ''' </summary>
    Private Sub ClearFields()
        txtFromDate.Text = ""
        txtToDate.Text = ""
        txtDescription.Text = ""
        txtAddress.Text = ""
    End Sub

    Private Sub SetToZero()
        txtAccommodationCost.Text = "0"
        txtAmountMadeGood.Text = "0"
        txtAnnualValue.Text = "0"
        txtCashEquivilent.Text = "0"
        txtEmployeePayments.Text = "0"
        txtRentByEmployee.Text = "0"
        txtRentPaidByEmployer.Text = "0"
        txtRateableValue.Text = "0"
    End Sub

    ''' <summary>
    ''' Computes the cash equivalent in two parts. The basic charge is the larger of employer-paid
    ''' rent and the pro rata value, less the amount made good, and never below zero. When the cost
    ''' exceeds 75000, an extra charge is added: interest on the excess cost, pro rated for a part
    ''' year and reduced by employee rent beyond the amount made good. Val returns 0 for empty text
    ''' and stops at the first character it cannot read.
    ''' </summary>
    Private Sub CalculateCashEquivilent()
        Dim decRentPaidByEmployer As Decimal
        Dim decAmountMadeGood As Decimal
        Dim decAnnualValue As Decimal
        Dim decCashEquivilent As Decimal
        Dim datTaxYear As Date
        Dim datTaxRepayDate As Date
        Dim intDays As Short
        Dim decInterestRate As Decimal
        Dim decCostOfAccommodation As Decimal
        Dim decEmployeePayments As Decimal
        Dim decRentPaidByEmployee As Decimal
        Dim decExcessCost As Decimal
        Dim decProRata As Decimal

        datTaxYear = dtTaxYearStart
        datTaxRepayDate = dtTaxYearEnd

        ' Entered dates can only narrow the period: a from date before the start or a to date
        ' after the end is ignored. CDate throws if the text is not a date.
        If txtFromDate.Text <> "" Then
            If CDate(txtFromDate.Text) > dtTaxYearStart Then datTaxYear = CDate(txtFromDate.Text)
        End If
        If txtToDate.Text <> "" Then
            If CDate(txtToDate.Text) < dtTaxYearEnd Then datTaxRepayDate = CDate(txtToDate.Text)
        End If

        'Work out period covered by benefit day is included remember
        intDays = CType(DateDiff(CType(DateInterval.Day, DateInterval), datTaxYear, datTaxRepayDate) + 1, Short)
        ' A period with no days in the tax year stops the calculation. In that case the cash
        ' equivalent box keeps its previous value.
        If intDays <= 0 Then Exit Sub

        'Fill in variables
        decAnnualValue = CType(Val(txtAnnualValue.Text), Decimal)
        ' This replaces the annual value read above with the larger of these two amounts; for
        ' example, employer rent of 1200 and a pro rata value of 1000 give 1200.
        decRentPaidByEmployer = CType(Val(txtRentPaidByEmployer.Text), Decimal)
        decProRata = CType(Val(txtProRataValue.Text), Decimal)
        If decRentPaidByEmployer > decProRata Then
            decAnnualValue = decRentPaidByEmployer
        Else
            decAnnualValue = decProRata
        End If
        decAmountMadeGood = CType(Val(txtAmountMadeGood.Text), Decimal)
        ' Capping the amount made good at the annual value keeps the basic charge from going
        ' negative. With 1200 and 300 made good, the basic charge is 900.
        decAmountMadeGood = CType(IIf(decAmountMadeGood < decAnnualValue, decAmountMadeGood, decAnnualValue), Decimal)

        decCashEquivilent = decAnnualValue - decAmountMadeGood
        If decCashEquivilent < 0 Then decCashEquivilent = 0
        decCostOfAccommodation = CType(Val(txtAccommodationCost.Text), Decimal)

        'Only do the additional charge if cost of accommodation > £75,000
        If decCostOfAccommodation > 75000 Then

            decEmployeePayments = CType(Val(txtEmployeePayments.Text), Decimal)
            decRentPaidByEmployee = CType(Val(txtRentByEmployee.Text), Decimal)

            ' Employee payments toward the cost are deducted before the threshold: a cost of
            ' 100000 with payments of 5000 leaves 20000.
            decExcessCost = decCostOfAccommodation - decEmployeePayments - 75000
            ' Tax years before 2010 use 6.25, 2010 uses 4.75, and later years use 4.
            If m_TaxYear < 2010 Then
                decInterestRate = 6.25D
            ElseIf m_TaxYear < 2011 Then
                decInterestRate = 4.75D
            Else : decInterestRate = CDec(4)
            End If

            ' Gives a yearly interest figure; 20000 at 6.25 gives 1250.
            decAnnualValue = (decExcessCost * (decInterestRate / 100))

            ' The year length depends on whether m_TaxYear is a leap year. A period of at least
            ' the year length less one day sets intDays to 0, which sends it to the full-year
            ' branch; for example, 365 days in a 365-day year.
            Dim days As Integer = 365
            days += IIf(DateTime.IsLeapYear(m_TaxYear), 1, 0)
            If intDays > days - 1 Then intDays = 0
            ' Only employee rent beyond the amount made good reduces the extra charge, and this
            ' offset never goes below zero; rent of 200 with 300 made good gives 0.
            decRentPaidByEmployer = decRentPaidByEmployee - decAmountMadeGood
            decRentPaidByEmployer = IIf(decRentPaidByEmployer < 0, 0, decRentPaidByEmployer)

            'First year is calculates on period employee occupied propery, the others are a full year
            If intDays > 0 Then
                ' A part year scales the yearly interest by days over year length: 73 days of 365
                ' take a fifth, so 1250 becomes 250 before the rent offset.
                decExcessCost = CType((intDays / days) * Convert.ToDouble(decAnnualValue), Decimal)
                decExcessCost = decExcessCost - decRentPaidByEmployer
            Else
                decExcessCost = decAnnualValue - decRentPaidByEmployer
            End If

            ' The additional charge, floored at zero, is added to the basic charge.
            If decExcessCost < 0 Then decExcessCost = 0
            ' Continuing the example, a full year gives 1250 + 900 = 2150.
            decCashEquivilent = decExcessCost + decCashEquivilent

            If decCashEquivilent < 0 Then decCashEquivilent = 0

        End If

        ' Rounds the result to two places before writing it back to the box.
        decCashEquivilent = Math.Round(decCashEquivilent, 2)
        txtCashEquivilent.Text = CStr(decCashEquivilent)

    End Sub
    Private Sub xxxCalculateCashEquivilent()

    End Sub

    ''' <summary>
    ''' Switching tabs recalculates the cash equivalent from the current box values.
    ''' </summary>
    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        CalculateCashEquivilent()
    End Sub

    ''' <summary>
    ''' Recalculates whenever an amount box loses focus; Multiple_Leave also handles these same
    ''' Leave events.
    ''' </summary>
    Private Sub Date_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAccommodationCost.Leave, _
                                                                                            txtAmountMadeGood.Leave, _
                                                                                            txtAnnualValue.Leave, _
                                                                                            txtEmployeePayments.Leave, _
                                                                                            txtRentByEmployee.Leave, _
                                                                                            txtRentPaidByEmployer.Leave

        CalculateCashEquivilent()

    End Sub

    Private Sub FillDateFields()
        ' Position is -1 when the table has no rows, and the boxes are then left unchanged.
        ' Position indexes Rows directly, so this assumes the bound list follows table order.
        Dim iPosition As Short = CType(BindingContext.Item(DsAccommodationRecords1, "AccommodationRecords").Position, Short)

        If iPosition < 0 Then Exit Sub

        ' DBNull columns show as empty text; other values are converted with CStr, which uses the
        ' current culture.
        If DsAccommodationRecords1.Tables("AccommodationRecords").Rows(iPosition).Item("FromDate") Is System.DBNull.Value Then 'if we have no data fill the fields with null
            txtFromDate.Text = ""
        Else
            txtFromDate.Text = CStr(DsAccommodationRecords1.Tables("AccommodationRecords").Rows(iPosition).Item("FromDate"))
        End If
        If DsAccommodationRecords1.Tables("AccommodationRecords").Rows(iPosition).Item("ToDate") Is System.DBNull.Value Then
            txtToDate.Text = ""
        Else
            txtToDate.Text = CStr(DsAccommodationRecords1.Tables("AccommodationRecords").Rows(iPosition).Item("ToDate"))
        End If
        If DsAccommodationRecords1.Tables("AccommodationRecords").Rows(iPosition).Item("CashEquivalent") Is System.DBNull.Value Then
            txtCashEquivilent.Text = ""
        Else
            txtCashEquivilent.Text = CStr(DsAccommodationRecords1.Tables("AccommodationRecords").Rows(iPosition).Item("CashEquivalent"))
        End If
    End Sub

    ''' <summary>
    ''' Copies the value of the box just left into the matching column of the current row, then
    ''' stores both dates and the cash equivalent and recalculates.
    ''' </summary>
    Private Sub Multiple_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRentByEmployee.Leave, _
                                                                                          txtRentPaidByEmployer.Leave, _
                                                                                          txtAnnualValue.Leave, _
                                                                                          txtEmployeePayments.Leave, _
                                                                                          txtAccommodationCost.Leave, _
                                                                                          txtRateableValue.Leave, _
                                                                                          txtAmountMadeGood.Leave, _
                                                                                          txtFromDate.Leave, _
                                                                                          txtToDate.Leave, _
                                                                                          txtCashEquivilent.Leave

        Dim c As Control = CType(sender, Control) 'Remember we can use the same method for each date container -sender  
        Dim drvRecord As DataRowView = CType(Me.BindingContext.Item(Me.DsAccommodationRecords1, "AccommodationRecords").Current, DataRowView)
        'if we have no data don't store it
        Dim strName As String = CType(Strings.Left(LCase(c.Name), 3), String)
        ' An empty amount box becomes 0 before storing, so numeric columns never receive empty
        ' text. The two date boxes are exempt so they can be cleared to DBNull below.
        If CType(strName, String) = CType("txt", String) AndAlso CType(Trim(c.Text), String) = CType("", String) AndAlso Not (CType(c.Name, String) = CType(Me.txtFromDate.Name, String) Or CType(c.Name, String) = CType(Me.txtToDate.Name, String)) Then
            c.Text = CType(0, String)
        End If
        Dim iPosition As Short, strFromDate As String, strToDate As String
        ' Control names map to column names here, so renaming a text box stops its value from
        ' being stored, with no error.
        Select Case CType(c.Name, String)
            Case CType("txtAccommodationCost", String) : drvRecord.Row.Item("AccommodationCost") = c.Text
            Case CType("txtAmountMadeGood", String) : drvRecord.Row.Item("MadeGood") = c.Text
            Case CType("txtAnnualValue", String) : drvRecord.Row.Item("AnnualValue") = c.Text
            Case CType("txtCashEquivilent", String) : drvRecord.Row.Item("CashEquivalent") = c.Text
            Case CType("txtEmployeePayments", String) : drvRecord.Row.Item("PaymentsMadeToCost") = c.Text
            Case CType("txtRentByEmployee", String) : drvRecord.Row.Item("RentpaidByEmployee") = c.Text
            Case CType("txtRentPaidByEmployer", String) : drvRecord.Row.Item("EmployerRentPaid") = c.Text
            Case CType("txtRateableValue", String) : drvRecord.Row.Item("RateableValue") = c.Text
        End Select

        iPosition = CType(BindingContext.Item(DsAccommodationRecords1, "AccommodationRecords").Position, Short)

        If iPosition < 0 Then Exit Sub

        ' An invalid from date returns focus to its box and ends the method, so the to date, cash
        ' equivalent and recalculation wait until it is corrected. An empty box stores DBNull.
        If Me.txtFromDate.Text <> "" Then
            strFromDate = Me.txtFromDate.Text
            If IsDate(strFromDate) Then
                txtFromDate.Text = strFromDate 'put in the text box
                DsAccommodationRecords1.Tables("AccommodationRecords").Rows(iPosition).Item("FromDate") = Convert.ToDateTime(strFromDate)
            Else
                Me.txtFromDate.Focus()
                Exit Sub
            End If
        Else : DsAccommodationRecords1.Tables("AccommodationRecords").Rows(iPosition).Item("FromDate") = System.DBNull.Value
        End If
        ' An invalid to date also returns focus to its box, but unlike the from date, processing
        ' continues to the cash equivalent and the recalculation.
        If Me.txtToDate.Text <> "" Then
            strToDate = Me.txtToDate.Text
            If IsDate(strToDate) Then 'put in the text box
                txtToDate.Text = strToDate
                DsAccommodationRecords1.Tables("AccommodationRecords").Rows(iPosition).Item("ToDate") = Convert.ToDateTime(strToDate)
            Else
                Me.txtToDate.Focus()
            End If
        Else : DsAccommodationRecords1.Tables("AccommodationRecords").Rows(iPosition).Item("ToDate") = System.DBNull.Value
        End If
        ' The shown cash equivalent is stored before the recalculation below changes the box.
        If Me.txtCashEquivilent.Text <> "" Then
            DsAccommodationRecords1.Tables("AccommodationRecords").Rows(iPosition).Item("CashEquivalent") = Me.txtCashEquivilent.Text
        End If

        CalculateCashEquivilent()
    End Sub

    Private Sub MultipleValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAccommodationCost.TextChanged, _
                                                                                        txtAmountMadeGood.TextChanged, _
                                                                                        txtAnnualValue.TextChanged, _
                                                                                        txtEmployeePayments.TextChanged, _
                                                                                        txtRentByEmployee.TextChanged, _
                                                                                        txtRentPaidByEmployer.TextChanged, _
                                                                                        txtProRataValue.TextChanged


        ' Also handles the pro rata box, so each new value written by PopulateProRataValue
        ' triggers a recalculation.
        Dim t As TextBox = CType(sender, TextBox) 'Remember we can use the same method for each date container -sender  

        ' Skips a lone decimal point, treating it as a partial entry.
        If CType(t.Text, String) <> CType(".", String) Then
            CalculateCashEquivilent()
        End If

    End Sub

    ''' <summary>
    ''' NewRecord unlocks these boxes. The cash equivalent and pro rata boxes are not in this list.
    ''' </summary>
    Private Sub SetReadOnly(ByVal bool As Boolean)
        Me.txtAccommodationCost.ReadOnly = bool
        Me.txtAddress.ReadOnly = bool
        Me.txtAmountMadeGood.ReadOnly = bool
        Me.txtAnnualValue.ReadOnly = bool
        Me.txtDescription.ReadOnly = bool
        Me.txtEmployeePayments.ReadOnly = bool
        Me.txtRentByEmployee.ReadOnly = bool
        Me.txtRentPaidByEmployer.ReadOnly = bool
        Me.txtToDate.ReadOnly = bool
        Me.txtFromDate.ReadOnly = bool
        Me.txtRateableValue.ReadOnly = bool

    End Sub

    ''' <summary>
    ''' EndCurrentEdit first commits any pending edit from the bound controls so that Update
    ''' includes it. Update then sends inserts, updates and deletes for the changed rows. Any
    ''' exception is shown to the user and recorded in m_bSaveFailed rather than raised.
    ''' </summary>
    Private Sub SaveChanges()
        m_bSaveFailed = False
        Try
            Me.BindingContext.Item(Me.DsAccommodationRecords1, "AccommodationRecords").EndCurrentEdit()
            Me.OleDbDataAdapter1.Update(Me.DsAccommodationRecords1)
        Catch ex As Exception
            m_bSaveFailed = True
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Commits the current binding edit when either box is left; unlike the amount boxes, no code
    ''' here copies their text into the row.
    ''' </summary>
    Private Sub AddressAndDescription_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDescription.Leave, _
                                                                                        txtAddress.Leave
        Me.BindingContext.Item(Me.DsAccommodationRecords1, "AccommodationRecords").EndCurrentEdit()
    End Sub

    ''' <summary>
    ''' Commits any edit in progress, then adds a row through the currency manager so that the new
    ''' row becomes current. ClientID and TaxYear are set on it, the boxes are cleared or zeroed,
    ''' and the row is committed before the boxes are unlocked.
    ''' </summary>
    Private Sub NewRecord()
        Dim iRecordCount As Short, drvRecord As DataRowView

        Me.BindingContext.Item(Me.DsAccommodationRecords1, "AccommodationRecords").EndCurrentEdit()

        Me.BindingContext.Item(Me.DsAccommodationRecords1, "AccommodationRecords").AddNew()

        'Set the client Id
        drvRecord = CType(Me.BindingContext.Item(Me.DsAccommodationRecords1, "AccommodationRecords").Current, DataRowView)
        drvRecord.Row.Item("ClientID") = intClientId
        drvRecord.Row.Item("TaxYear") = m_TaxYear
        ClearFields()

        ' Set the row its adding too
        iRecordCount = CType(Me.BindingContext.Item(Me.DsAccommodationRecords1, "AccommodationRecords").Count - 1, Short)
        SetToZero()
        Me.BindingContext.Item(Me.DsAccommodationRecords1, "AccommodationRecords").EndCurrentEdit()

        Me.SetReadOnly(False)

        Me.txtDescription.Focus()
    End Sub

    ''' <summary>
    ''' Moves to the row whose Reference column equals iReference, compared as text, and falls back
    ''' to the first row when none matches. The loop counter indexes both Rows and the currency
    ''' manager position, so the two must share the same order.
    ''' </summary>
    Private Sub EditRecord(ByVal iReference As Short)
        'iref won't tell us for certain that it's the current row because its a query as unique to that user, yes I appreciate that this is a technical argument never going to happen
        'but programmers always fall right in those things. Unlikely but possible

        Dim iCount As Short, iCurrent As Short
        iCount = CType(BindingContext.Item(DsAccommodationRecords1, "AccommodationRecords").Count, Short)

        'Look for row to show
        For iCurrent = 0 To iCount - 1
            If CType(iReference, String) = DsAccommodationRecords1.Tables("AccommodationRecords").Rows(iCurrent).Item("Reference") Then
                Me.BindingContext.Item(Me.DsAccommodationRecords1, "AccommodationRecords").Position() = iCurrent
                Return
            End If
        Next iCurrent

        Me.BindingContext.Item(Me.DsAccommodationRecords1, "AccommodationRecords").Position() = 0

    End Sub

    ''' <summary>
    ''' Judges one key on its own, ignoring the text already in the box. Digits, backspace and tab
    ''' pass; a point passes unless only integers are allowed; a minus passes only when negatives
    ''' are allowed. For example, '.' with v_blnIntegerOnly True returns False.
    ''' </summary>
    Private Function IsNumericInput(ByVal v_chrKey As Char, ByVal v_blnIntegerOnly As Boolean, ByVal v_blnAllowNegative As Boolean) As Boolean

        'Returns whether a single character entry is numeric or not
        'Must be called on Numeric textbox style KeyPress events
        Dim blnIsNumber As Boolean = True

        Select Case v_chrKey
            Case "0"c To "9"c, CType(vbBack, Char), CType(vbTab, Char)
                'Do nothing, including a tab (will move focus to next control) or backspace         
            Case "."c
                If v_blnIntegerOnly Then
                    blnIsNumber = False
                End If
            Case "-"c
                If Not v_blnAllowNegative Then
                    blnIsNumber = False
                End If
            Case Else
                blnIsNumber = False
        End Select

        Return blnIsNumber

    End Function

    ''' <summary>
    ''' Stores the record reference. Delete also switches the save action to delete but, unlike
    ''' ShowForm, leaves the button caption unchanged.
    ''' </summary>
    Public Sub Edit(ByVal edit As Short)
        iEdit = edit
    End Sub
    Public Sub Delete(ByVal edit As Short)
        iEdit = edit
        m_bDelete = True
    End Sub

    ''' <summary>
    ''' Enforces length limits: a key is refused with a beep when the box holds 7 characters with no
    ''' point and the key is not a point, or 10 characters including a point. Backspace always
    ''' passes, so 1234567 accepts only '.' or backspace next.
    ''' </summary>
    Private Sub Multiple_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAnnualValue.KeyPress, _
                                                                                        txtAmountMadeGood.KeyPress, _
                                                                                        txtCashEquivilent.KeyPress, _
                                                                                        txtEmployeePayments.KeyPress, _
                                                                                        txtRateableValue.KeyPress, _
                                                                                        txtRentByEmployee.KeyPress, _
                                                                                        txtRentPaidByEmployer.KeyPress, _
                                                                                        txtAccommodationCost.KeyPress

        Dim t As TextBox = CType(sender, TextBox)
        ' At length 10, a selection lets the key replace it. A full selection empties the box and
        ' lets the key through, while a partial one splices the key in by hand and moves the caret
        ' past it.
        If CType(t.Text.Length, Int32) = 10 And CType(t.SelectionLength, Int32) = 10 Then
            t.Text = ""
        ElseIf CType(t.Text.Length, Int32) = 10 And CType(t.SelectionLength, Int32) > 0 Then
            Dim selStart As Integer, selLength As Integer
            selStart = t.SelectionStart
            selLength = t.SelectionLength
            t.Text = CType(t.Text.Substring(0, selStart) & e.KeyChar.ToString & t.Text.Substring(selStart + selLength), String)
            t.Select(selStart + 1, 0)
            e.Handled = True
        ElseIf ((CType(t.Text.Length, Int32) = 7 And (CType(InStr(CType(t.Text, String), "."), Int32) = 0 And Not (CType(e.KeyChar, String) = CType(".", String)))) Or CType(t.Text.Length, Int32) = 10 And CType(InStr(CType(t.Text, String), "."), Int32) > 0) And Not (CType(e.KeyChar, String) = CType(vbBack, String)) Then
            Beep()
            e.Handled = True
        End If
    End Sub

    Private Sub txtAnnualValue_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAnnualValue.TextChanged
        PopulateProRataValue()
    End Sub
    ''' <summary>
    ''' Sets the pro rata value to the annual value times the share of the tax year covered by the
    ''' dates, or to the annual value unchanged for a full year. Empty date boxes default to the
    ''' tax-year bounds, and all dates are clipped to those bounds.
    ''' </summary>
    Private Sub PopulateProRataValue()
        Dim decAnnualValue As Decimal
        Dim bolFullYear As Boolean
        Dim iTaxYear As Integer
        Dim dtFrom As Date
        Dim dtTo As Date

        Dim iDaysFullYear As Integer = 365
        If DateTime.IsLeapYear(m_TaxYear) Then
            iDaysFullYear = 366
        End If


        Dim dtTaxYearFrom As Integer = m_TaxYear - 1
        iTaxYear = m_TaxYear
        If txtAnnualValue.Text = "" Then decAnnualValue = 0 Else decAnnualValue = CType(txtAnnualValue.Text, Decimal)

        If txtFromDate.Text = "" Then dtFrom = CType("6/4/" & CStr(dtTaxYearFrom), DateTime) Else dtFrom = CType(txtFromDate.Text, DateTime)
        If txtToDate.Text = "" Then dtTo = CType("5/4/" & CStr(iTaxYear), DateTime) Else dtTo = CType(txtToDate.Text, DateTime)
        If dtFrom < dtTaxYearStart Then dtFrom = dtTaxYearStart
        If dtTo > dtTaxYearEnd Then dtTo = dtTaxYearEnd

        ' The day count and year length set the share: a count of 100 in a 365-day year turns an
        ' annual value of 3650 into 1000.
        Dim iDays As Integer = Helper.CalculateNumberOfDays(dtFrom, dtTo)

        ' A count at or above the year length counts as a full year, and a negative count from
        ' reversed dates gives a share of 0.
        If iDays >= iDaysFullYear Then
            iDays = 0
            bolFullYear = True
        ElseIf iDays < 0 Then
            iDays = 0
        Else
            bolFullYear = False
        End If

        If Not bolFullYear Then
            ' The Double result is stored as text without rounding; the setter raises TextChanged
            ' and so triggers recalculation.
            txtProRataValue.Text = CType((CType(iDays / iDaysFullYear, Double)) * Convert.ToDouble(decAnnualValue), String)
        Else
            ' Copies the annual value text as it stands, so a full year carries no conversion.
            txtProRataValue.Text = CType(txtAnnualValue.Text, String)
        End If

    End Sub

    Private Sub txtFromDate_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFromDate.ValueChanged
        PopulateProRataValue()
    End Sub

    Private Sub txtToDate_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtToDate.ValueChanged
        PopulateProRataValue()
    End Sub

    Private Sub frmAccommodation_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' For tax years after 2007, the two group boxes, the cash equivalent box and its label
        ' move up 40 units.
        If m_TaxYear > 2007 Then
            GroupBox1.Top -= 40
            GroupBox2.Top -= 40
            Me.txtCashEquivilent.Top -= 40
            Me.Label24.Top -= 40
        End If
    End Sub

    ''' <summary>
    ''' Warns when a from date after the tax year start is not before the to date, with both dates
    ''' clipped to the tax year. For example, from day 10 to day 5 gives -4 days. The event is not
    ''' cancelled, so focus still moves on, and a from date at or before the start is not checked.
    ''' </summary>
    Private Sub Multiple_Validation(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtFromDate.Validating, txtToDate.Validating

        Dim datTaxYear As Date
        Dim datTaxRepayDate As Date
        Dim intDays As Short

        datTaxYear = dtTaxYearStart
        datTaxRepayDate = dtTaxYearEnd

        If txtFromDate.Text <> "" Then
            If CDate(txtFromDate.Text) > dtTaxYearStart Then datTaxYear = CDate(txtFromDate.Text)
        End If
        If txtToDate.Text <> "" Then
            If CDate(txtToDate.Text) < dtTaxYearEnd Then datTaxRepayDate = CDate(txtToDate.Text)
        End If

        'Work out period covered by benefit day is included remember
        intDays = CType(DateDiff(CType(DateInterval.Day, DateInterval), datTaxYear, datTaxRepayDate) + 1, Short)

        If datTaxYear <> dtTaxYearStart And intDays <= 0 Then
            MessageBox.Show("The starting date must be before the ending date.", "Accommodation", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If

    End Sub

    Private Sub txtRentByEmployee_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtRentByEmployee.TextChanged

    End Sub
End Class
