''' <summary>
''' Windows form that lists, edits, adds and deletes one client's loan records for a single tax
''' year, and works out each loan's cash equivalent. Callers pass the tax year to the constructor,
''' then call SetEmployee and optionally Edit or Delete before the form loads, because loading reads
''' the client id and the chosen reference. On load, LoadDataSet fills a fresh dataset from the Jet
''' database and merges it into the bound DsRecords1, then selects or creates the working row. Leave
''' handlers check the typed values, recalculate through CalculateCashEquivilent and
''' GetCompleteTaxMonths, and commit the current row, which the update button writes back through
''' daLoans.
''' </summary>
Public Class frmRecords

    Public Sub New(ByVal TaxYear As Integer)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        m_TaxYear = TaxYear
        ' Shifts the default 6 April to 5 April tax year onto the requested one; for TaxYear 2010
        ' the start moves by 2009 - 2002 = 7 years to 6/4/2009 and the end by 2010 - 2003 = 7
        ' years to 5/4/2010.
        dtTaxYearStart = dtTaxYearStart.AddYears((m_TaxYear - 1) - dtTaxYearStart.Year)
        dtTaxYearEnd = dtTaxYearEnd.AddYears(m_TaxYear - dtTaxYearEnd.Year)
    End Sub

    ''' <summary>
    ''' Filled by CalculateCashEquivilent from the rate table and used only within that calculation.
    ''' </summary>
    Dim InterestRate As Decimal
    ''' <summary>
    ''' Whole tax months the loan ran in the year, set by GetCompleteTaxMonths and kept between 0
    ''' and 12.
    ''' </summary>
    Dim NumberOfMonths As Int16

    ''' <summary>
    ''' Set by Delete; makes the update button delete the selected record instead of saving.
    ''' </summary>
    Dim bDelete As Boolean = False

    ''' <summary>
    ''' Reference of the record to open, or -1 to start a new record; NewRecord later overwrites it
    ''' with the new row's binding position.
    ''' </summary>
    Private iEdit As Int16 = -1

    Private m_TaxYear As Integer
    Private dtTaxYearStart As Date = #4/6/2002#
    Private dtTaxYearEnd As Date = #4/5/2003#

    Private intClientId As Integer

    ''' <summary>
    ''' Filling a separate dataset and merging it keeps the controls bound to the same DsRecords1
    ''' object while its contents are replaced.
    ''' </summary>
    Private Sub LoadDataSet()

        Try
            Dim DS As New dsRecords
            Me.FillDataSet(DS)
            Me.DsRecords1.Clear()
            Me.DsRecords1.Merge(DS)
            If iEdit >= 0 Then
                Me.EditRecord(iEdit)
                If bDelete Then
                    Me.btnUpdate.Text = "&Delete"
                End If
            Else
                Me.NewRecord()
            End If
        Catch ex As Exception
            MsgBox("Loading DataSet failed: " & ex.Message)
        End Try
    End Sub

    Public Sub SetEmployee(ByVal strEmployee As String, ByVal clientId As Integer)
        txtEmployee.Text = strEmployee
        intClientId = clientId
    End Sub

    Private Sub FillDataSet(ByVal dataSet As dsRecords)
        ' Seeds the bound table's auto-increment Reference column so rows added by NewRecord get
        ' keys counting from 1.
        Me.DsRecords1.Loans.ReferenceColumn.AutoIncrementSeed = 1


        ' Turn off constraint checking while filling the DataSet.
        '
        dataSet.EnforceConstraints = False

        Try
            ' Set the connection string.
            '
            Dim DataPath As String = Brarozo.Cyvovan.Common.Globals.DataPath
            ' DataPath is joined directly to the file name, so it has to end with a path
            ' separator.
            Me.OleDbConnection1.ConnectionString = "Provider=Microsoft.Jet.OleDb.4.0;Data Source=" & DataPath & "P11d.mdb"
            dataSet.Loans.Clear()

            dataSet.LoanTypes.Clear()

            'Get loans for client
            daLoans.SelectCommand.Parameters("ClientID").Value = intClientId
            Me.daLoans.Fill(dataSet)

            'get loan types, which txtCode_Leave looks codes up in
            Me.daLoanTypes.Fill(dataSet)

            'get rates
            Me.daRates.Fill(dataSet)

        Catch ex As Exception
            Throw ex
        Finally

            ' Turn constraint checking back on.
            '
            dataSet.EnforceConstraints = True

            ' Close the connection.
            '
            Me.OleDbConnection1.Close()
        End Try
    End Sub

    Private Sub ResetFields()
        txtCashEquiv.text = "0"
        txtDateDischarged.Text = ""
        txtDateMade.Text = ""
        txtJointBorrowers.Text = ""
        txtMaxOutstanding.Text = "0"
        txtNotes.Text = ""
        txtOutStandingDischarged.Text = "0"
        txtOutstandingMade.Text = "0"
        txtPurpose.Text = ""
        txtTotInterestpaid.Text = "0"
    End Sub

    Private Sub frmRecords_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' AutoIncrement has to be on before LoadDataSet, because LoadDataSet may call NewRecord,
        ' whose AddNew relies on it to give the new row a Reference.
        Me.DsRecords1.Tables("loans").Columns("Reference").AutoIncrement = True

        Me.LoadDataSet()
        Me.FillDateFields()
        ' With no loan rows at all, the input boxes are locked so nothing can be typed without a
        ' record behind it.
        Dim NumberOfLoans As Int16 = Me.BindingContext(Me.DsRecords1, "Loans").Count
        If NumberOfLoans < 1 Then
            Me.SetReadOnly(True)
        End If

        Label13.Text = "Amount outstanding at 5/04/" & CStr(m_TaxYear) & " or at date loan was discharged if earlier"
        Label5.Text = "Amount outstanding at 5/04/" & CStr(m_TaxYear - 1) & " or at date loan was made if later"
        ' Builds the year span from the tax year; for 2003 this gives 2002-3, since 2003 Mod 1000
        ' is 3.
        Label4.Text = "Date loan was made in " & CStr(m_TaxYear - 1) & "-" & CStr(m_TaxYear Mod 1000) & " if applicable"
        Label11.Text = "Date loan was discharged in " & CStr(m_TaxYear - 1) & "-" & CStr(m_TaxYear Mod 1000) & " if applicable"

        Me.CalculateCashEquivilent()

    End Sub

    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        NewRecord()
    End Sub

    ''' <summary>
    ''' The form closes after the attempt, unless saving failed. Failures are reported by message
    ''' box.
    ''' </summary>
    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate.Click
        ' In delete mode the form closes whether or not the delete succeeded, because DeleteRecord
        ' reports its own errors.
        If bDelete Then
            DeleteRecord()
        Else
            If Not SaveChanges() Then Exit Sub
        End If
        Me.Close()
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        DeleteRecord()
    End Sub

    Private Sub DeleteRecord()

        Try
            If Me.BindingContext(Me.DsRecords1, "Loans").Count > 0 Then
                ' RemoveAt marks the row at the current grid position as deleted in the dataset,
                ' and the adapter's Update then sends that delete to the database.
                Me.BindingContext(Me.DsRecords1, "Loans").RemoveAt(Me.BindingContext(Me.DsRecords1, "Loans").Position)
                Me.daLoans.Update(Me.DsRecords1)
            Else
                MsgBox("There are no records to delete.")
            End If
        Catch ex As Exception
            MsgBox("Deleting Loan record failed: " & ex.Message)
        End Try
    End Sub

    Private Sub grdRecords_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdRecords.CurrentCellChanged
        ' The date boxes are copied by hand from the current row, so moving around the grid has to
        ' refresh them.
        FillDateFields()
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

#Region "Code"
    Private Sub btnType_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnType.Click
        Dim typeForm As New frmType
        typeForm.ShowDialog()
        If typeForm.bTypeSelected Then
            typeForm.GetBenefitType(txtPurpose.Text, txtCode.Text)
        End If
        typeForm.Dispose()
        ' Commits the code and purpose text that the dialog wrote into the bound boxes.
        Me.BindingContext(Me.DsRecords1, "Loans").EndCurrentEdit()
    End Sub

    Private Sub CalculateCashEquivilent()
        Dim MultipliedRes As Decimal
        Dim OutstandingDishcharged As Decimal
        Dim OutstandingMade As Decimal
        Dim AvOutstanding As Decimal

        Dim InterestPaid As Decimal

        Dim Result As Decimal

        ' Selects rate rows whose DateTo falls inside the form's tax year.
        Dim strFilter As String = "DateTo <= '" + CStr(dtTaxYearEnd) & "' AND DateTo >= '" & CStr(dtTaxYearStart) & "'"

        Dim drResults() As Data.DataRow = DsRecords1.InterestRate.Select(strFilter)

        If drResults.Length > 0 Then
            ' The first matching row's third column is the rate; when nothing matches, the first
            ' row of the rate table is used, so that table needs at least one row.
            InterestRate = CType(drResults(0)(2), Decimal)
        Else
            InterestRate = CDec(DsRecords1.InterestRate(0).InterestRate)
        End If

        GetCompleteTaxMonths()

        ' These CDec calls need numbers in both boxes; ResetFields and the leave handlers put 0
        ' into empty boxes for this reason.
        OutstandingMade = CDec(Me.txtOutstandingMade.Text)
        OutstandingDishcharged = CDec(Me.txtOutStandingDischarged.Text)
        AvOutstanding = (OutstandingMade + OutstandingDishcharged) / 2

        ' Interest at the official rate on the average balance for the months held, less the
        ' interest actually paid; for 10000 and 6000 outstanding at 5% over 12 months, 8000 × 0.05
        ' × 12 / 12 = 400, and with 150 paid the result is 250.
        MultipliedRes = AvOutstanding * (Me.InterestRate / 100)
        MultipliedRes = MultipliedRes * Me.NumberOfMonths
        MultipliedRes = MultipliedRes / 12

        If Me.txtTotInterestpaid.Text <> "" Then
            InterestPaid = CDec(Me.txtTotInterestpaid.Text)
        Else
            InterestPaid = 0
        End If

        Result = MultipliedRes - InterestPaid

        ' Paying more interest than the official figure gives no benefit, so the result never goes
        ' below zero.
        If Result < 0 Then
            Result = 0
        End If

        Me.txtCashEquiv.Text = Math.Round(Result, 2)
        ' The box is filled by code, never validated, and Mono's EndCurrentEdit does not copy
        ' boxes into the row as .NET's did, so the binding writes the figure to the row here.
        Me.txtCashEquiv.DataBindings("Text").WriteValue()
    End Sub

    Private Sub Multiple_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
        txtMaxOutstanding.Leave, _
        txtOutStandingDischarged.Leave, _
        txtOutstandingMade.Leave, _
        txtTotInterestpaid.Leave, _
        txtJointBorrowers.Leave


        Dim sender2 As TextBox
        sender2 = CType(sender, TextBox)

        ' An empty box becomes 0 so that CDec in CalculateCashEquivilent always has a number; a
        ' value that is not numeric is cleared and focus is sent back to the box.
        If sender2.Text <> "" Then
            If Not IsNumeric(sender2.Text) Then
                MsgBox("Must be a numeric value", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "Invalid number")
                sender2.Text = ""
                sender2.Focus()
            Else
                Me.CalculateCashEquivilent()
                Me.BindingContext(Me.DsRecords1, "Loans").EndCurrentEdit()
            End If
        Else
            sender2.Text = "0"
            Me.CalculateCashEquivilent()
            Me.BindingContext(Me.DsRecords1, "Loans").EndCurrentEdit()
        End If
    End Sub

    Private Sub txtNotes_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNotes.Leave

        Dim sender2 As TextBox
        sender2 = CType(sender, TextBox)

        If sender2.Text <> "" Then
            Me.CalculateCashEquivilent()
            Me.BindingContext(Me.DsRecords1, "Loans").EndCurrentEdit()
        Else
            ' An empty notes box is given a single space instead of being left empty.
            sender2.Text = " "
            Me.CalculateCashEquivilent()
            Me.BindingContext(Me.DsRecords1, "Loans").EndCurrentEdit()
        End If

    End Sub

    Private Sub GetCompleteTaxMonths()

        Dim StartDay As Int16
        Dim StartMonth As Int16
        Dim StartYear As Int16
        Dim EndDay As Int16
        Dim EndMonth As Int16
        Dim EndYear As Int16

        Dim DifYear As Int16
        Dim DifMonth As Int16

        Dim StartDate As Date
        Dim EndDate As Date

        ' With no date made, the loan counts from the start of the tax year; with no discharge
        ' date, it runs to the end of the year.
        If Me.txtDateMade.Text = "" Then
            StartDate = Me.dtTaxYearStart
        Else
            StartDate = CType(Me.txtDateMade.Text, Date)
        End If

        If Me.txtDateDischarged.Text = "" Then
            EndDate = Me.dtTaxYearEnd
        Else
            EndDate = CType(Me.txtDateDischarged.Text, Date)
        End If

        StartDay = StartDate.Day
        StartMonth = StartDate.Month
        StartYear = StartDate.Year

        EndDay = EndDate.Day
        EndMonth = EndDate.Month
        EndYear = EndDate.Year

        DifYear = EndYear - StartYear
        DifMonth = EndMonth - StartMonth

        Me.NumberOfMonths = DifYear * 12
        Me.NumberOfMonths = Me.NumberOfMonths + DifMonth

        ' Day 6 starts a month and day 5 ends one, matching the 6 April to 5 April year; a later
        ' start or an earlier end drops the partial month. For 10 June to 3 September, 3 months
        ' less 2 gives 1.
        If StartDay > 6 And EndDay >= 5 Then
            Me.NumberOfMonths = Me.NumberOfMonths - 1
        ElseIf StartDay <= 6 And EndDay < 5 Then
            Me.NumberOfMonths = Me.NumberOfMonths - 1
        ElseIf StartDay > 6 And EndDay < 5 Then
            Me.NumberOfMonths = Me.NumberOfMonths - 2
        End If

        ' Dates outside the tax year could give a count below 0 or above 12, so the result is
        ' clamped to that range.
        If Me.NumberOfMonths < 0 Then
            Me.NumberOfMonths = 0
        ElseIf Me.NumberOfMonths > 12 Then
            Me.NumberOfMonths = 12
        End If

    End Sub

    Private Function CheckDate(ByVal datestr As String) As Boolean
        Dim strLen As Int16
        strLen = datestr.Length
        ' Any string shorter than six characters is rejected with a message; for example, 1/1/9
        ' has five characters.
        If strLen < 6 Then
            MsgBox("Incorrect date format")
            Return False
        End If
        Return True
    End Function

    Private Sub FillDateFields()
        Dim Position As Int16
        Position = Me.BindingContext(Me.DsRecords1, "Loans").Position
        ' Position is -1 when there are no loan rows, so there is no current row to read.
        If Position < 0 Then
            Exit Sub
        End If
        If Me.BindingContext(Me.DsRecords1, "Loans").Current("DateMade") Is System.DBNull.Value Then
            Me.txtDateMade.Text = ""
        Else
            Me.txtDateMade.Text = Me.BindingContext(Me.DsRecords1, "Loans").Current("DateMade")
        End If
        If Me.BindingContext(Me.DsRecords1, "Loans").Current("DateDischarged") Is System.DBNull.Value Then
            Me.txtDateDischarged.Text = ""
        Else
            Me.txtDateDischarged.Text = Me.BindingContext(Me.DsRecords1, "Loans").Current("DateDischarged")
        End If
    End Sub

    ''' <summary>
    ''' Locks or unlocks the boxes the user types figures and dates into; the code, purpose and cash
    ''' equivalent boxes are left as they are.
    ''' </summary>
    Private Sub SetReadOnly(ByVal bool As Boolean)
        Me.txtDateDischarged.ReadOnly = bool
        Me.txtDateMade.ReadOnly = bool
        Me.txtJointBorrowers.ReadOnly = bool
        Me.txtMaxOutstanding.ReadOnly = bool
        Me.txtNotes.ReadOnly = bool
        Me.txtOutStandingDischarged.ReadOnly = bool
        Me.txtOutstandingMade.ReadOnly = bool
        Me.txtTotInterestpaid.ReadOnly = bool
    End Sub

    ''' <summary>
    ''' Returns False after showing the error, so btnUpdate_Click keeps the form open and the
    ''' unsaved changes are not lost.
    ''' </summary>
    Private Function SaveChanges() As Boolean
        Try
            ' Update any changes to the database.
            Me.daLoans.Update(Me.DsRecords1)
        Catch ex As Exception

            MsgBox(ex.Message)
            Return False

        End Try
        Return True
    End Function

    Private Sub NewRecord()
        ' Commits the pending new row before another one is added; -1 means no record has been
        ' opened yet.
        If iEdit <> -1 Then
            Me.BindingContext(Me.DsRecords1, "Loans").EndCurrentEdit()
        End If
        Me.BindingContext(Me.DsRecords1, "Loans").AddNew()
        iEdit = CInt(Me.BindingContext(Me.DsRecords1, "Loans").Position)
        ' Zeros are put into the figure boxes so the calculations that run when the user leaves a
        ' box can convert them.
        Me.ResetFields()
        Me.SetReadOnly(False)

        Dim drv As DataRowView = DirectCast(BindingContext(DsRecords1, "Loans").Current, DataRowView)
        ' ClientID and TaxYear have no boxes of their own, so they are set directly on the row so
        ' that the saved loan belongs to this client and year.
        drv.Row("ClientID") = intClientId
        drv.Row("TaxYear") = m_TaxYear

        Me.BindingContext(Me.DsRecords1, "Loans").EndCurrentEdit()
        Me.txtDateMade.Focus()
    End Sub

    Private Sub EditRecord(ByVal iReference As Int16)

        Dim RecordCount As Int16 = Me.BindingContext(Me.DsRecords1, "Loans").Count

        For I As Int16 = 0 To RecordCount - 1
            ' Matches by comparing the reference as text, and uses the table row index as the
            ' binding position; this works only while the binding view keeps the table's order.
            If CStr(iReference) = DsRecords1.Tables("Loans").Rows(I)("Reference") Then
                Me.BindingContext(Me.DsRecords1, "Loans").Position = I
                Exit Sub
            End If
        Next
        ' Since the ID column is allowed to be editable and deletable, a ID reality check is not possible here.
        Me.BindingContext(Me.DsRecords1, "Loans").Position = 0
    End Sub

    ''' <summary>
    ''' Must be called before the form loads, because LoadDataSet reads iEdit only at that time.
    ''' </summary>
    Public Sub Edit(ByVal edit As Int16)
        iEdit = edit
    End Sub

    ''' <summary>
    ''' Like Edit, but also switches the update button into delete mode.
    ''' </summary>
    Public Sub Delete(ByVal edit As Int16)
        iEdit = edit
        bDelete = True
    End Sub

    Private Sub dates_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDateMade.Leave, txtDateDischarged.Leave
        Dim Position As Int16
        Dim TextDate As String
        Dim drLoan As DataRow

        Position = Me.BindingContext(Me.DsRecords1, "Loans").Position
        If Position < 0 Then
            Exit Sub
        End If
        ' The dates are written straight to the current row, the reverse of FillDateFields;
        ' leaving either box processes both dates.
        drLoan = CType(Me.BindingContext(Me.DsRecords1, "Loans").Current, DataRowView).Row

        If Me.txtDateMade.Text <> "" Then
            TextDate = Me.txtDateMade.Text
            If IsDate(TextDate) Then
                Me.txtDateMade.Text = TextDate
                drLoan("DateMade") = System.Convert.ToDateTime(TextDate)
            Else
                Me.txtDateMade.Focus()
                Exit Sub
            End If
        Else
            drLoan("DateMade") = System.DBNull.Value
        End If

        If Me.txtDateDischarged.Text <> "" Then
            TextDate = Me.txtDateDischarged.Text
            If IsDate(TextDate) Then
                Me.txtDateDischarged.Text = TextDate
                drLoan("DateDischarged") = System.Convert.ToDateTime(TextDate)
            Else
                Me.txtDateDischarged.Focus()
                Exit Sub
            End If
        Else
            drLoan("DateDischarged") = System.DBNull.Value
        End If

        Me.CalculateCashEquivilent()

    End Sub

    Private Sub txtCode_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCode.Leave

        If txtCode.Text <> "" Then
            ' CChar takes the first character, so the code must start with a digit as well as be
            ' numeric; CInt and CStr then turn a code such as 007 into the ID 7 for the lookup.
            If Char.IsDigit(CChar(txtCode.Text)) AndAlso IsNumeric(txtCode.Text) Then

                Dim lgth As Integer = CInt(txtCode.Text)
                Dim ID As String = CStr(lgth)
                Dim loanTypeRow As Data.DataRow = Me.DsRecords1.LoanTypes.FindByID(ID)
                If Not loanTypeRow Is Nothing Then
                    txtPurpose.Text = CStr(loanTypeRow("Description"))
                Else
                    ' An unknown code keeps focus in the code box and leaves the purpose
                    ' unchanged.
                    txtCode.Focus()
                End If
            Else
                txtCode.Focus()
            End If

        End If

    End Sub

    Private Sub Num_leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
            txtCashEquiv.Leave, _
            txtMaxOutstanding.Leave, _
            txtOutStandingDischarged.Leave, _
            txtOutstandingMade.Leave, _
            txtTotInterestpaid.Leave, _
            txtJointBorrowers.Leave

        Dim TextVal As Double

        Dim sender2 As TextBox
        sender2 = CType(sender, TextBox)

        If sender2.Text <> "" Then
            ' The first character must be a digit, so a leading sign, as in -5, fails this test
            ' and focus goes back to the box with no message; the negative-value check covers
            ' anything that still parses below zero.
            If Char.IsNumber(CChar(sender2.Text)) AndAlso IsNumeric(sender2.Text) Then
                TextVal = CDbl(sender2.Text)
                If TextVal < 0 Then
                    sender2.Focus()
                End If
            Else
                sender2.Focus()
            End If
        End If

    End Sub

    Private Sub Multiple_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles _
        txtMaxOutstanding.KeyPress, _
        txtOutStandingDischarged.KeyPress, _
        txtOutstandingMade.KeyPress, _
        txtTotInterestpaid.KeyPress

        Dim length As Integer
        Dim start As Integer
        Dim txtBox As TextBox = CType(sender, TextBox)

        Dim Text_Length As Integer
        Dim Sel_Length As Integer

        Text_Length = txtBox.Text.Length
        Sel_Length = txtBox.SelectionLength

        ' The box holds at most 7 characters with no decimal point or 10 with one; when all 10 are
        ' selected, the box is cleared so the key replaces them.
        If Text_Length = 10 And Sel_Length = 10 Then
            ' Handle over write when box is full and mouse is selected 
            txtBox.Text = ""

        ElseIf Text_Length = 10 And Sel_Length > 0 And e.KeyChar <> ControlChars.Back Then
            'Handle over write for when some make but not all text is selectd
            start = txtBox.SelectionStart
            length = txtBox.SelectionLength
            ' Replaces the selection with the typed character by hand and places the caret after
            ' it; Handled stops the control from inserting the character a second time.
            txtBox.Text = (Strings.Left(txtBox.Text, start) & _
                          CStr(e.KeyChar) & Strings.Right(txtBox.Text, _
                          txtBox.Text.Length - (start + length)))
            txtBox.Select(start + 1, 0)
            e.Handled = True

        ElseIf ((Text_Length = 7 And _
                    InStr(txtBox.Text, ".") = 0 And e.KeyChar <> ".") Or _
                (Text_Length = 10 And _
                InStr(txtBox.Text, ".") > 0)) And _
                e.KeyChar <> ControlChars.Back Then
            ' Blocks a further character in a full box; for 1234567 a digit is refused but a point
            ' is allowed, after which the box can grow to 1234567.89. Backspace is always let
            ' through.
            Beep()
            e.Handled = True
        End If

    End Sub

#End Region

    Private Sub txtMaxOutstanding_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMaxOutstanding.TextChanged

    End Sub
End Class
