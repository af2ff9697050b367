' Edits, adds and deletes one benefit record for a client and tax year in a Jet database, holding
' the rows in a typed dataset. ShowForm loads a record by reference, or starts a detached new row
' when the reference is -1, and then opens the form modally. LoadDataSet is a second path: it
' loads every row of a client and uses the iEdit value that Edit or Delete stored earlier.
' Changing the type ID reloads the sub-benefits, changes which inputs are shown and recalculates
' the total. On Update, Save copies the boxes into drCurrent, or DeleteRecord marks it deleted,
' and the adapter writes the change before the form closes.
Imports Brarozo.Cyvovan.Common
Imports Brarozo.Cyvovan.ClientMaintenance
Imports System.Data.OleDb

Public Class Records
    Inherits System.Windows.Forms.Form

#Region " Variables and constructor "
    '********************************************************************************
    'Form leve variable declarations
    '********************************************************************************
    Private m_bDelete As Boolean = False
    ''' <summary>
    ''' True while drCurrent is a new row that is not yet in the General table; Save adds the row to
    ''' the table and resets this flag.
    ''' </summary>
    Private bAddNew As Boolean = False
    ''' <summary>
    ''' Record position chosen through Edit or Delete; -1 makes LoadDataSet start a new record
    ''' instead of finding one.
    ''' </summary>
    Private iEdit As Int16 = -1
    ''' <summary>
    ''' Tax year given to the constructor; it picks the S198 checkbox caption and is passed to the
    ''' benefit type picker and to new rows.
    ''' </summary>
    Private m_TaxYear As Integer
    ''' <summary>
    ''' The row that LoadFields reads, Save writes and DeleteRecord deletes; ShowForm sets it either
    ''' from the table or as a new detached row.
    ''' </summary>
    Private drCurrent As dsBenefitRecords.GeneralRow
    ''' <summary>
    ''' Client whose rows FillDataSet loads and whose ID NewRecord stamps on added rows.
    ''' </summary>
    Private intClientId As Integer
    ''' <summary>
    ''' Optional status bar panel for field hints; when it is Nothing, UpdateStatus and ClearStatus
    ''' do nothing.
    ''' </summary>
    Private omdiStatusbar As System.Windows.Forms.StatusBarPanel = Nothing
    '********************************************************************************
    'Constructor
    '********************************************************************************
    Public Sub New(ByVal TaxYear As Integer, Optional ByVal c_StatusBar As System.Windows.Forms.StatusBarPanel = Nothing)
        ' The controls must exist before any field, including the status bar reference, is used.
        Me.InitializeComponent()
        m_TaxYear = TaxYear

        Me.omdiStatusbar = c_StatusBar

    End Sub

#End Region

#Region " Displaying the form "
    '#########################################################################################
    'showform
    '
    '#########################################################################################
    Public Sub ShowForm(ByVal iBenefitRef As Integer, ByVal strEmployee As String, ByVal iClientId As Integer, ByVal iTaxYear As Integer, ByVal bDelete As Boolean)
        Dim strDataPath As String

        ' The connection is pointed at the database file in the shared data folder each time the
        ' form is shown, before either adapter fills.
        strDataPath = Globals.DataPath

        OleDbConnectionBenefits.ConnectionString = "Provider=Microsoft.Jet.OleDb.4.0;Data Source=" & strDataPath & "P11d.mdb"

        ' The General adapter is filtered by the Reference parameter, so for an existing record
        ' only that one row is loaded.
        daGeneralBenefits.SelectCommand.Parameters("Reference").Value = iBenefitRef
        daGeneralBenefits.Fill(DsBenefitRecords.General)
        ' Benefit descriptions are loaded so that GetBenefitType can look up a description by ID
        ' without opening the picker.
        daBenefitDescription.Fill(DsBenefitRecords.BenefitDescription)
        intClientId = iClientId
        ' In delete mode the same button deletes, and the caption change shows this to the user.
        If bDelete Then
            btnUpdate.Text = "&Delete"
            m_bDelete = True
        End If

        ' A reference of -1 means a new record; any other value must match a loaded row, or
        ' FindByReference returns Nothing.
        If iBenefitRef <> -1 Then
            'We are editing
            bAddNew = False
            drCurrent = DsBenefitRecords.General.FindByReference(iBenefitRef)
            LoadFields()
        Else
            'This is a new record
            bAddNew = True
            ' NewGeneralRow creates a row that is not yet in the table; Save adds it with
            ' AddGeneralRow only after the fields have been copied in.
            drCurrent = DsBenefitRecords.General.NewGeneralRow()
            txtEmployee.Text = strEmployee
            drCurrent.ClientID = iClientId
            drCurrent.TaxYear = iTaxYear

        End If
        ' The form is modal, so ShowForm returns only after btnUpdate_Click or btnExit_Click has
        ' closed it.
        Me.ShowDialog()
    End Sub

    ''' <summary>
    ''' Copies drCurrent into the controls, checking each nullable column first, because reading a
    ''' null typed column throws an exception.
    ''' </summary>
    Private Sub LoadFields()
        Dim iClientId As Integer
        Dim strFirstName As String
        Dim strSurname As String
        Dim strTitle As String

        With drCurrent
            If Not .IsAmountGoodNull Then
                txtAmountGood.Text = .AmountGood.ToString
            End If
            If Not .IsBenefitDescriptionNull Then
                txtTypeDescription.Text = .BenefitDescription.ToString
            End If
            If Not .IsBenefitIDNull Then
                txtTypeID.Text = .BenefitID.ToString
                ' Setting txtTypeID.Text has already fired txtTypeID_TextChanged, which laid out
                ' the controls for this type before the description is looked up.
                If txtTypeID.Text <> 2 Or txtTypeID.Text <> 24 Or txtTypeID.Text <> 16 Then
                    Me.GetBenefitType()
                End If
            End If
            If Not .IsClientIDNull Then
                ' The employee name is built from three client fields in the form "Title FirstName
                ' Surname", so the box shows the stored client and not the name that was passed
                ' in.
                Dim objClient As New objClientMaintenance()
                iClientId = .ClientID

                objClient.GetClientField(iClientId, "Title", strTitle)
                objClient.GetClientField(iClientId, "FirstName", strFirstName)
                objClient.GetClientField(iClientId, "Surname", strSurname)
                txtEmployee.Text = strTitle & " " & strFirstName & " " & strSurname
            End If

            If Not .IsCostNull Then
                txtCost.Text = .Cost.ToString
            End If

            If Not .IsFuelChargeNull Then
                txtFuelCharge.Text = .FuelCharge.ToString
            End If

            If Not .IsDescriptionTextNull Then
                txtNotes.Text = .DescriptionText.ToString
            End If


            ' The sub-benefit list is filled by txtTypeID_TextChanged when BenefitID is set above,
            ' so it may already hold rows here.
            If Not .IsSubBenefitIdNull() Then
                If Me.DsBenefitRecords.SubBenefit.Count <> 0 Then
                    Me.BindingContext(DsBenefitRecords.SubBenefit).Position = .SubBenefitId
                End If
            End If

            If Not .IsTotalNull Then
                txtTotal.Text = .Total.ToString
            End If

            ' A null flag is shown as unchecked, the same as False; the two flags below follow the
            ' same rule.
            If Not .IsTradingNull Then
                If .Trading = True Then
                    chkTrading.Checked = True
                Else
                    chkTrading.Checked = False
                End If
            Else
                chkTrading.Checked = False
            End If

            If Not .IsYesNoNull Then
                If .YesNo = True Then
                    chkClass1A.Checked = True
                Else
                    chkClass1A.Checked = False
                End If
            Else
                chkClass1A.Checked = False
            End If

            If Not .IsS198ClaimNull Then
                If .S198Claim = True Then
                    chkS198Claim.Checked = True
                Else
                    chkS198Claim.Checked = False
                End If
            Else
                chkS198Claim.Checked = False
            End If


        End With


    End Sub

#End Region

#Region " Displaying the form (clientmaint) "
    '#########################################################################################
    'loaddataset
    '
    '#########################################################################################
    Private Sub LoadDataSet()
        Dim dataset As New dsBenefitRecords
        FillDataSet(dataset)
        DsBenefitRecords.Clear()
        DsBenefitRecords.Merge(CType(dataset, System.Data.DataSet))

        ' iEdit is set beforehand by Edit or Delete; GetBenefitType(False) shows the record's
        ' description without clearing its amounts.
        If iEdit >= 0 Then
            Me.EditRecord(iEdit)
            GetBenefitType(False)
        Else
            ' With no record chosen, a new row is added through the binding manager.
            bAddNew = True
            Me.NewRecord()
        End If
        SetChkClass1A()
        SetChkTrading()
    End Sub

    Public Sub SetClientId(ByVal strEmployee As String, ByVal ClientName As String)
        txtEmployee.Text = strEmployee
    End Sub

    '#########################################################################################
    'fill dataset
    '
    '#########################################################################################
    Private Sub FillDataSet(ByVal dataSet As dsBenefitRecords)
        ' Constraints are off while the tables fill so partial loads do not raise constraint
        ' errors; Finally turns them back on whether or not the fill succeeds.
        dataSet.EnforceConstraints = False
        Try
            Dim strDataPath As String

            strDataPath = Globals.DataPath

            OleDbConnectionBenefits.ConnectionString = "Provider=Microsoft.Jet.OleDb.4.0;Data Source=" & strDataPath & "P11d.mdb"
            ' The connection is opened here so both fills share one open connection; the Close in
            ' Finally also runs when a fill fails.
            OleDbConnectionBenefits.Open()
            dataSet.General.Clear()
            dataSet.BenefitDescription.Clear()

            ' This path filters General by the ClientID parameter, while ShowForm filters it by
            ' Reference.
            Me.daGeneralBenefits.SelectCommand.Parameters("ClientID").Value = intClientId
            daGeneralBenefits.Fill(dataSet)
            daBenefitDescription.Fill(dataSet.BenefitDescription)
            OleDbConnectionBenefits.Close()
        Catch ex As Exception
            Throw ex
        Finally
            dataSet.EnforceConstraints = True
            OleDbConnectionBenefits.Close()
        End Try


    End Sub

#End Region

#Region " Navigating "

    Private Sub Form1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The checkbox caption depends on the tax year: from 2006 onward it reads "s336 Claim",
        ' before that "s198 Claim". The stored column is S198Claim in both cases.
        If m_TaxYear >= 2006 Then
            chkS198Claim.Text = "s336 Claim"
        Else
            chkS198Claim.Text = "s198 Claim"
        End If

    End Sub

    '#########################################################################################
    'grid current cell changed
    '
    '#########################################################################################
    Private Sub grdRecords_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdRecords.CurrentCellChanged
        ' Keeps the binding manager's current General row in step with the row selected in the
        ' grid.
        BindingContext(DsBenefitRecords, "General").Position = grdRecords.CurrentRowIndex()
    End Sub

    '#########################################################################################
    'Select a benefit type
    '
    '#########################################################################################
    Private Sub btnType_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnType.Click
        ' Opens the type picker modally; a type is copied into the description and ID boxes only
        ' if the user selected one.
        Dim benefit As New Brarozo.Cyvovan.General.BenefitTypes(m_TaxYear)
        benefit.ShowDialog()
        If benefit.bTypeSelected Then
            benefit.GetBenefitType(txtTypeDescription.Text, txtTypeID.Text)
            ' Type 19 hides the cost box, so its cost is set to zero here.
            If txtTypeID.Text = "19" Then
                txtCost.Text = "0"
            End If
        End If
        benefit.Dispose()

    End Sub

#End Region

#Region " Add/Update/Delete "
    '************************************************************************************
    'Clear all fields
    '************************************************************************************
    Private Sub ClearAllFields()
        txtTypeDescription.Text = ""
        txtTypeID.Text = ""
        txtAmountGood.Text = ""
        txtCost.Text = ""
        txtNotes.Text = ""
        txtTotal.Text = ""
        chkClass1A.Checked = False
        chkS198Claim.Checked = False
        chkTrading.Checked = False
        btnType.Focus()
    End Sub
    '************************************************************************************
    'Clear the fields to add a new benefit (following code checked 05/04/04)
    '************************************************************************************
    Private Sub ClearFields()
        txtAmountGood.Text = ""
        txtCost.Text = ""
        txtNotes.Text = ""
        txtTotal.Text = ""
        txtFuelCharge.Text = ""
        chkClass1A.Checked = False
        chkS198Claim.Checked = False
        chkTrading.Checked = False

    End Sub
    '#########################################################################################
    'Update the current value (following code checked 05/04/04)
    '
    '#########################################################################################
    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate.Click
        Try
            ' Delete mode skips the type check. Saving needs a type ID (an empty box shows its NullText, "0").
            If m_bDelete Or txtTypeID.Text <> txtTypeID.NullText Then
                If m_bDelete Then
                    Me.DeleteRecord()
                Else
                    Me.Save()
                End If
                'Force current record to complete edit
                BindingContext(DsBenefitRecords.General).EndCurrentEdit()

                ' Sends the dataset's pending inserts, updates and deletes to the database through
                ' the adapter. An exception stops the form from closing and its message is shown
                ' instead.
                Dim iReturn As Integer = Me.daGeneralBenefits.Update(DsBenefitRecords)
                Me.Close()
            Else
                MessageBox.Show("Please add a type for this receipt")
                txtTypeID.Focus()
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    '#########################################################################################
    'An add requires a new record and clear down the various textboxes
    '
    '#########################################################################################
    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        ' Clears delete mode, so the next Update saves instead of deleting; NewRecord then refuses
        ' unless a type has been entered.
        bAddNew = False
        m_bDelete = False
        Me.NewRecord()
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Marks drCurrent deleted in the dataset only; the database changes when btnUpdate_Click runs
    ''' the adapter update.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        m_bDelete = True
        Me.DeleteRecord()
    End Sub

    '#########################################################################################
    'Delete record
    '
    '#########################################################################################
    Private Sub DeleteRecord()
        drCurrent.Delete()
    End Sub

#End Region

#Region " Miscellaneous "
    '#########################################################################################
    'calculate total (following code checked 05/04/04)
    '
    '#########################################################################################
    Private Sub CalculateTotal()
        ' Empty or non-numeric boxes count as 0.
        Dim dTotal As Double
        Dim dCost As Double
        Dim dMadeGood As Double
        Dim dFuelCharge As Double

        If IsNumeric(txtCost.Text) Then
            dCost = CType(txtCost.Text, Double)
        End If


        If IsNumeric(txtAmountGood.Text) Then
            dMadeGood = CType(txtAmountGood.Text, Double)
        End If

        If IsNumeric(txtFuelCharge.Text) Then
            dFuelCharge = CType(txtFuelCharge.Text, Double)
        End If
        ' The type is compared as text, so an empty type ID falls to the default case.
        Select Case txtTypeID.Text
            'expenses disallowed
            Case "3"
                'cost + tax
                dTotal = dCost + dMadeGood
            Case "19"
                'tax only
                dTotal = dMadeGood
            Case "25"
                'cost + fuel charge
                dTotal = dCost + dFuelCharge
            Case Else
                'cost - amount made good
                dTotal = dCost - dMadeGood
        End Select
        txtTotal.Text = dTotal.ToString

    End Sub


    '#########################################################################################
    'Tax type changed (following code checked 05/04/04)
    '
    '#########################################################################################
    Private Sub txtTypeID_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTypeID.TextChanged

        ' Refreshes the sub-benefit list and the layout of the form for the type now in the box,
        ' then recalculates the total.
        Dim iBenefitID As Integer

        'make sure we don't get caught in a loop due to lost focus situation
        If txtTypeID.Text <> "" Then
            ' Sub-benefits are loaded again for each type, filtered by the BenefitID parameter, so
            ' only options for the current type are listed.
            DsBenefitRecords.SubBenefit.Clear()

            If IsNumeric(txtTypeID.Text) Then
                iBenefitID = CType(txtTypeID.Text, Integer)
                daSubBenefits.SelectCommand.Parameters("BenefitID").Value = iBenefitID
                daSubBenefits.Fill(DsBenefitRecords.SubBenefit)
            Else
                ' Clearing non-numeric text fires this handler again with an empty box, and the
                ' outer check then stops it.
                txtTypeID.Clear()
            End If

            'we only want the subbenefit dropdown displayed if there are sub benefits
            If DsBenefitRecords.SubBenefit.Count = 0 Then
                comboSubBenefit.Visible = False
                labelOfType.Visible = False
            Else
                comboSubBenefit.Visible = True
                labelOfType.Visible = True
                ' The combo shows the first sub-benefit; Mono leaves its index at -1 when the list
                ' is refilled, which would store none.
                If comboSubBenefit.Items.Count > 0 Then comboSubBenefit.SelectedIndex = 0
            End If

            'default fields
            txtCost.Visible = True
            lblCost.Text = "Cost"
            lblMadeGood.Text = "Made Good"
            lblMinus.Text = "-"

            'hide fuel charge
            lblFuelCharge.Visible = False
            txtFuelCharge.Visible = False

            ' Types not listed keep the visibility they had before and only get the default labels
            ' set above.
            Select Case txtTypeID.Text
                Case "1", "8", "9", "10", "11", "14", "17", "18", "21", "23"
                    txtTypeDescription.Visible = True
                    chkTrading.Visible = False

                    'Amount made good is visible
                    txtAmountGood.Visible = True
                    lblMadeGood.Visible = True

                    'Total is visible
                    txtTotal.Visible = True
                    lblTotal.Visible = True

                    'Description is read only
                    txtTypeDescription.ReadOnly = True

                    chkClass1A.Visible = False

                    lblCost.Visible = True
                    lblEquals.Visible = True
                    lblMinus.Visible = True

                ' In this group the description box is editable, so a free-text description can be
                ' stored.
                Case "2", "4", "16", "24", "26"
                    'Contributions to annuity schemes and life assurance (2) 
                    'Money purchase schemes (4)
                    txtAmountGood.Visible = True
                    txtTotal.Visible = True
                    txtTypeDescription.Visible = True
                    chkTrading.Visible = False
                    txtTypeDescription.ReadOnly = False
                    chkClass1A.Visible = False


                    lblCost.Visible = True
                    lblMadeGood.Visible = True
                    lblTotal.Visible = True
                    lblEquals.Visible = True
                    lblMinus.Visible = True

                Case "5", "6", "7", "12", "13"
                    'Class 1A reimbursed (5)
                    'Additional vouchers/credits (6)
                    'Living accommodation (7) 
                    'Assessable additional payments (12)
                    'Readily convertible assets (13) 
                    txtAmountGood.Visible = True
                    txtTotal.Visible = True
                    txtTypeDescription.Visible = True
                    chkTrading.Visible = False
                    txtTypeDescription.ReadOnly = True
                    chkClass1A.Text = "Class 1A"
                    chkClass1A.Visible = True

                    lblCost.Visible = True
                    lblMadeGood.Visible = True
                    lblTotal.Visible = True
                    lblEquals.Visible = True
                    lblMinus.Visible = True

                Case "3"
                    'Expenses disallowed (3)
                    txtAmountGood.Visible = True
                    txtTotal.Visible = True
                    txtTypeDescription.Visible = True
                    chkTrading.Visible = False
                    txtTypeDescription.ReadOnly = True
                    chkClass1A.Visible = False
                    lblCost.Text = "Cost"
                    lblMadeGood.Text = "Tax"

                    lblCost.Visible = True
                    lblMadeGood.Visible = True
                    lblTotal.Visible = True
                    lblEquals.Visible = True
                    lblMinus.Visible = True

                    ' Changing the sign label to "+" matches CalculateTotal, which adds the tax to
                    ' the cost for type 3.
                    lblMinus.Text = "+"

                Case "20"
                    'Payments to third parties (20)
                    txtAmountGood.Visible = False
                    txtTotal.Visible = False
                    ' Type 20 hides all amounts and shows "N/A" in the total box; Save stores zero
                    ' for its cost, made-good amount and total.
                    txtTotal.Text = "N/A"
                    txtTypeDescription.Visible = True
                    chkTrading.Visible = False
                    txtTypeDescription.ReadOnly = True
                    chkClass1A.Visible = False
                    txtCost.Visible = False


                    lblCost.Visible = False
                    lblMadeGood.Visible = False
                    lblTotal.Visible = False
                    lblEquals.Visible = False
                    lblMinus.Visible = False

                Case "19"
                    'Excess mileage allowance (19)
                    txtAmountGood.Visible = True
                    txtTotal.Visible = False
                    ' Type 19 keeps only the tax box; the total box holds "N/A", while
                    ' CalculateTotal sets the total to the tax alone.
                    txtTotal.Text = "N/A"
                    txtTypeDescription.Visible = True
                    chkTrading.Visible = False
                    txtTypeDescription.ReadOnly = True
                    chkClass1A.Visible = False
                    txtCost.Visible = False
                    lblMadeGood.Text = "Tax"

                    lblCost.Visible = False
                    lblMadeGood.Visible = True
                    lblTotal.Visible = False
                    lblEquals.Visible = False
                    lblMinus.Visible = False

                Case "25"
                    'Fuel Benefit
                    txtAmountGood.Visible = False
                    txtTotal.Visible = False

                    txtTypeDescription.Visible = True
                    chkTrading.Visible = False
                    txtTypeDescription.ReadOnly = True
                    chkClass1A.Visible = False
                    txtCost.Visible = True
                    lblCost.Visible = True
                    lblMadeGood.Visible = False
                    lblTotal.Visible = False
                    lblEquals.Visible = False
                    lblMinus.Visible = False

                    ' The fuel charge box is moved to fixed coordinates so it shows in the space
                    ' of the hidden made-good box.
                    lblFuelCharge.Left = 312
                    lblFuelCharge.Top = 112
                    lblFuelCharge.Visible = True
                    txtFuelCharge.Left = 312
                    txtFuelCharge.Top = 128
                    txtFuelCharge.Visible = True
                Case "15"
                    txtAmountGood.Visible = True
                    txtTotal.Visible = True
                    'Green energy vehicles
                    txtTypeDescription.ReadOnly = True
                    ' Type 15 hides the description box and its label and shows the trading
                    ' checkbox, which no other listed type does; chkClass1A gets a different
                    ' caption for this type.
                    txtTypeDescription.Visible = False
                    lblTypeDescription.Visible = False
                    chkTrading.Visible = True
                    chkClass1A.Text = "Any expense disallowed"
                    chkClass1A.Visible = True
                    txtCost.Visible = True

                    lblCost.Visible = True
                    lblMadeGood.Visible = True
                    lblTotal.Visible = True
                    lblEquals.Visible = True
                    lblMinus.Visible = True


                Case "22"
                    txtAmountGood.Visible = True
                    txtTotal.Visible = True
                    txtTypeDescription.Visible = True
                    chkTrading.Visible = False
                    'gratuitous loan
                    txtTypeDescription.ReadOnly = False
                    chkClass1A.Text = "Class 1A"
                    chkClass1A.Visible = True

                    lblCost.Visible = True
                    lblMadeGood.Visible = True
                    lblTotal.Visible = True
                    lblEquals.Visible = True
                    lblMinus.Visible = True


            End Select
            ' The total is recalculated so it follows the new type's formula at once.
            CalculateTotal()
        End If
    End Sub


    Private Sub Multiple_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTypeID.Leave
        CalculateTotal()
    End Sub

    ''' <summary>
    ''' Trading does not enter the formula; the handler only refreshes the total.
    ''' </summary>
    Private Sub chkTrading_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkTrading.CheckStateChanged
        CalculateTotal()
    End Sub

    Private Sub Multiple_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTotal.TextChanged, txtTypeID.TextChanged, txtNotes.TextChanged, txtCost.TextChanged, txtAmountGood.TextChanged
        Dim strText As String

        Dim tb As TextBox = CType(sender, TextBox)
        strText = tb.Text
    End Sub

    ''' <summary>
    ''' Limits the amount boxes to 10 characters, with at most 7 digits before a decimal point. For
    ''' example, "1234567" blocks "8" with a beep but accepts ".", after which the box can reach
    ''' "1234567.89". Backspace is never blocked.
    ''' </summary>
    Private Sub Multiple_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCost.KeyPress, txtAmountGood.KeyPress, txtFuelCharge.KeyPress
        Dim iStart As Integer
        Dim iLen As Integer

        Dim txt As TextBox = CType(sender, TextBox)

        ' When all 10 characters are selected, the box is emptied and the key is not handled, so
        ' the typed character becomes the new content.
        If txt.Text.Length = 10 And txt.SelectionLength = 10 Then
            txt.Text = ""
        ElseIf txt.Text.Length = 10 And txt.SelectionLength > 0 And e.KeyChar <> Chr(8) Then
            iStart = txt.SelectionStart
            iLen = txt.SelectionLength
            ' A partial selection in a full box is replaced by hand with the typed character, and
            ' the caret goes after it. Without this the length limit would block typing over the
            ' selection.
            txt.Text = txt.Text.Substring(0, iStart) + e.KeyChar.ToString + txt.Text.Substring(iStart + iLen)
            txt.Select(iStart + 1, 0)
            e.Handled = True
        ElseIf (((((txt.Text.Length = 7) And (InStr(txt.Text, ".") = 0)) And (e.KeyChar <> ".")) Or ((txt.Text.Length = 10) And (InStr(txt.Text, ".") > 0))) And (e.KeyChar <> Chr(8))) Then
            Beep()
            e.Handled = True
        End If
    End Sub

    Private Sub SetReadOnly(ByVal bool As Boolean)
        txtAmountGood.ReadOnly = bool
        txtCost.ReadOnly = bool
        txtNotes.ReadOnly = bool
    End Sub

    Private Sub NewRecord()
        ' A new row is only started in add mode or when the current record has a type, so a record
        ' with no type is not left behind.
        If bAddNew = True Or txtTypeID.Text <> txtTypeID.NullText Then

            ' Ending the current edit first commits the values of the row being left before AddNew
            ' moves to the new one.
            BindingContext(DsBenefitRecords, "General").EndCurrentEdit()
            BindingContext(DsBenefitRecords, "General").AddNew()

            '******************************************************************************
            'Clear all fields 
            '******************************************************************************
            Me.ClearAllFields()
            Dim drv As DataRowView
            ' The added row is only reachable through the binding manager's current view, so the
            ' client and tax year are set through it.
            drv = Me.BindingContext(DsBenefitRecords, "General").Current
            drv.Row("ClientID") = intClientId
            drv.Row("TaxYear") = m_TaxYear
            Me.btnType.Focus()
        Else
            MessageBox.Show("Please add a type for this receipt")
            txtTypeID.Focus()
        End If

    End Sub
    ''' <summary>
    ''' Moves the binding position to the row whose Reference equals iReference, comparing the
    ''' values as text. If no row matches, position 0 is used.
    ''' </summary>
    Private Sub EditRecord(ByVal iReference As Int16)
        '******************************************************************************
        'Find and update the record to be edited
        '******************************************************************************
        Dim iCount As Int16
        Dim intLoop As Int16
        intLoop = 0

        iCount = Me.BindingContext(DsBenefitRecords, "General").Count()

        For intLoop = 0 To iCount - 1

            If CType(iReference, String) = DsBenefitRecords.Tables("General").Rows(intLoop).Item("Reference") Then
                Me.BindingContext(DsBenefitRecords, "General").Position = intLoop
                Exit Sub
            End If
        Next
        Me.BindingContext(DsBenefitRecords, "General").Position = 0
    End Sub
#End Region

#Region " Getting benefit type "
    '#########################################################################################
    'edit
    '
    '#########################################################################################
    Public Sub Edit(ByVal edit As Int16)
        iEdit = edit
    End Sub
    '#########################################################################################
    'delete
    '
    '#########################################################################################
    Public Sub Delete(ByVal BenefitId As Int16)
        iEdit = BenefitId
        m_bDelete = True
    End Sub

    Private Sub txtTypeID_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTypeID.Leave
        Me.GetBenefitType()

    End Sub

    '************************************************************************************
    'Get a tax description
    '************************************************************************************
    Private Sub GetBenefitType(Optional ByVal bClearFields As Boolean = True)
        Dim drCurrent As DataRow
        If txtTypeID.Text <> "" Then
            ' Converting to Char takes the first character only, so "1x" counts as starting with a
            ' digit; the key filter on the box normally keeps it to digits.
            If Char.IsDigit(CType(txtTypeID.Text, Char)) Then
                Dim iBenefitID As Integer = CType(txtTypeID.Text, Integer)

                ' If the record already holds this type, nothing changes, so leaving the box again
                ' does not clear the amounts.
                If Not Me.drCurrent.Item("BenefitId") Is System.DBNull.Value Then
                    If Me.drCurrent.Item("BenefitId") = iBenefitID Then

                        Exit Sub

                    End If
                End If

                ' For type 20 no lookup is done, so the local row stays Nothing and the picker
                ' branch below runs.
                If iBenefitID <> 20 Then
                    '20 is a special case. When its been selected just display benefit type Nothing
                    drCurrent = DsBenefitRecords.BenefitDescription.FindByID(iBenefitID)
                End If
                If Not drCurrent Is Nothing Then
                    txtTypeDescription.Text = drCurrent("Description")
                    ' bClearFields is True by default, so picking a different type clears the
                    ' amounts; LoadDataSet passes False to keep a loaded record's values.
                    If bClearFields Then
                        Me.ClearFields()
                    End If
                Else
                    Dim benefit As New Brarozo.Cyvovan.General.BenefitTypes(m_TaxYear)
                    benefit.ShowDialog()
                    If benefit.bTypeSelected Then
                        benefit.GetBenefitType(txtTypeDescription.Text, txtTypeID.Text)
                    End If
                    benefit.Dispose()
                End If
            Else
                Dim benefit As New Brarozo.Cyvovan.General.BenefitTypes(m_TaxYear)
                benefit.ShowDialog()
                If benefit.bTypeSelected Then
                    benefit.GetBenefitType(txtTypeDescription.Text, txtTypeID.Text)
                End If
                benefit.Dispose()

            End If
        End If

    End Sub

#End Region

#Region " Miscellaneous "
    ''' <summary>
    ''' Recalculates when an amount box is left with text in it; an empty box leaves the total as it
    ''' is.
    ''' </summary>
    Private Sub Num_leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAmountGood.Leave, txtCost.Leave, txtTotal.Leave
        Dim txt As TextBox = CType(sender, TextBox)

        If txt.Text <> "" Then
            Me.CalculateTotal()
        End If

    End Sub

    Private Sub Check_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkS198Claim.CheckStateChanged, chkS198Claim.Leave

    End Sub
    Private Sub SetChkClass1A()

    End Sub
    Private Sub SetChkTrading()
    End Sub

#End Region

#Region " Save "
    ''' <summary>
    ''' Copies the form into drCurrent, writing DBNull for each empty box, and for a new record adds
    ''' the row to the table. The total is recalculated first, so the stored total matches the
    ''' amounts.
    ''' </summary>
    Private Sub Save()

        Dim sString As String
        Dim sTotal As String

        Me.CalculateTotal()

        With drCurrent

            sString = txtAmountGood.Text
            If sString <> "" Then

                sTotal = txtTypeID.Text

                ' The type is compared with a number through implicit conversion. Type 20 stores
                ' zero however much was typed, and type 25 stores the fuel charge in AmountGood.
                If sTotal = 20 Then
                    .AmountGood = 0
                ElseIf txtTypeID.Text = "25" Then
                    .AmountGood = CType(txtFuelCharge.Text, Decimal)
                Else
                    .AmountGood = CType(sString, Decimal)
                End If

            Else
                .Item("AmountGood") = DBNull.Value
            End If

            sString = txtTypeDescription.Text
            If sString <> "" Then
                .BenefitDescription = txtTypeDescription.Text
            Else
                .Item("BenefitDescription") = DBNull.Value
            End If

            sString = txtTypeID.Text
            If sString <> "" Then
                .BenefitID = CType(txtTypeID.Text, Integer)
            Else
                .Item("BenefitID") = DBNull.Value
            End If

            sString = txtCost.Text

            If sString <> "" Then

                sTotal = txtTypeID.Text


                If sTotal = 20 Then
                    .Cost = 0
                Else
                    .Cost = CType(sString, Decimal)
                End If

            Else
                .Item("Cost") = DBNull.Value
            End If

            sString = txtNotes.Text
            If sString <> "" Then
                .DescriptionText = txtNotes.Text
            Else
                .Item("DescriptionText") = DBNull.Value
            End If

            sString = txtTotal.Text
            If sString <> "" Then
                sTotal = txtTypeID.Text

                If sTotal = 20 Then
                    .Total = 0
                Else
                    .Total = CType(sString, Decimal)
                End If
            Else
                .Item("Total") = DBNull.Value
            End If

            ' The stored sub-benefit is the combo's index position, not a key from the sub-benefit
            ' rows; LoadFields uses it as a binding position when it restores the record.
            If Me.comboSubBenefit.SelectedIndex <> -1 Then
                .SubBenefitId = Me.comboSubBenefit.SelectedIndex
            Else
                .Item("SubBenefitId") = DBNull.Value
            End If

            If chkTrading.Checked = True Then
                .Trading = True
            Else
                .Trading = False
            End If

            If chkClass1A.Checked = True Then
                .YesNo = True
            Else
                .YesNo = False
            End If

            If chkS198Claim.Checked = True Then
                .S198Claim = True
            Else
                .S198Claim = False

            End If

            sString = txtFuelCharge.Text

            If sString <> "" Then
                sTotal = txtTypeID.Text


                ' Only type 25 keeps the typed fuel charge; every other type stores zero when the
                ' box has text.
                If sTotal <> 25 Then
                    .FuelCharge = 0
                Else
                    .FuelCharge = CType(sString, Decimal)
                End If

            Else
                .Item("FuelCharge") = DBNull.Value
            End If
        End With

        ' The row is added only once, since the flag is reset; when the same record is saved
        ' again, the row already in the table is updated.
        If bAddNew Then
            DsBenefitRecords.General.AddGeneralRow(drCurrent)
            bAddNew = False
        End If

    End Sub
#End Region

#Region " Status bar "
    ''' <summary>
    ''' Shows a hint for the focused control, chosen by the sender's name, which is read through
    ''' late binding; ClearStatus empties the text when the control loses focus.
    ''' </summary>
    Private Sub UpdateStatus(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkS198Claim.Enter, chkClass1A.Enter, txtAmountGood.Enter, txtTypeID.Enter, txtNotes.Enter, txtCost.Enter, txtFuelCharge.Enter, txtTypeDescription.Enter
        If Not IsNothing(omdiStatusbar) Then
            Dim ctlName As String
            ctlName = sender.name.ToString
            Select Case ctlName
                Case "txtTypeID"
                    omdiStatusbar.Text = "Please select/enter a benefit type"
                Case "txtNotes"
                    omdiStatusbar.Text = "Enter any notes here"
                Case "txtCost"
                    omdiStatusbar.Text = "Enter cost of benefit"
                Case "txtAmountGood"
                    omdiStatusbar.Text = "Enter amount made good"
                Case "txtFuelCharge"
                    omdiStatusbar.Text = "Enter fuel charge"
                Case "chkClass1A"
                    omdiStatusbar.Text = "Is this benefit liable for Class 1A?"
                Case "chkS198Claim"
                    omdiStatusbar.Text = "Is this benefit S198 Claim?"
                Case "txtTypeDescription"
                    omdiStatusbar.Text = "Description of benefit"
            End Select
        End If
    End Sub

    Private Sub ClearStatus(ByVal sender As Object, ByVal e As System.EventArgs) Handles comboSubBenefit.Enter, chkS198Claim.Leave, chkClass1A.Leave, txtAmountGood.Leave, txtNotes.Leave, txtCost.Leave, txtTypeID.Leave, txtFuelCharge.Leave, txtTypeDescription.Leave
        If Not IsNothing(omdiStatusbar) Then omdiStatusbar.Text = ""
    End Sub
#End Region

#Region " Validation "

    Private Sub txtTypeID_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTypeID.KeyPress
        ' Only digits and backspace (character code 8) reach the type box; other keys are
        ' swallowed because Handled is set.
        If Not (IsNumeric(e.KeyChar) Or Asc(e.KeyChar) = 8) Then
            e.Handled = True
        End If
    End Sub

    Private Sub txtTypeID_CausesValidationChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTypeID.CausesValidationChanged

    End Sub

#End Region

End Class
