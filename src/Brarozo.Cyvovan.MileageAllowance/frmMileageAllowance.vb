Imports System.Data.OleDb
Imports Brarozo.Cyvovan.Common
Imports Brarozo.Cyvovan.Controls.Extended

Public Class frmMileageAllowance
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Row being edited: for a new record it stays outside the Mileage table until Save attaches
    ''' it, and in delete mode it is the row already marked Deleted.
    ''' </summary>
    Private drCurrent As dsAllowance.MileageRow
    Private iClientId As Integer
    Private iMileageId As Integer
    ''' <summary>
    ''' True when ShowForm got no MileageId (-1) and built a new row; Save checks it together with
    ''' the row state so the row is attached exactly once.
    ''' </summary>
    Private bNew As Boolean
    ''' <summary>
    ''' Set by edits made after loading and cleared by a successful Save; decides whether Cancel
    ''' asks about saving.
    ''' </summary>
    Private bChanged As Boolean
    Private bDelete As Boolean
    ''' <summary>
    ''' True only while ShowForm sets up the form, so handlers fired by LoadData's assignments
    ''' neither flag changes nor recalculate.
    ''' </summary>
    Private bLoading As Boolean
    ''' <summary>
    ''' Result of the latest CalculateAllowance comparison; Save writes it into the S232Claim
    ''' column.
    ''' </summary>
    Private bS232Claim As Boolean = False
    ''' <summary>
    ''' Once True, CalculateAllowance stops writing its computed figure into txtPaidEmployer; set by
    ''' a key in that box or by loading a stored payment.
    ''' </summary>
    Private bPaidEmployerChanged As Boolean = False
    ''' <summary>
    ''' Panel passed by the caller for help text; Nothing means no hints are shown.
    ''' </summary>
    Private omdiStatusbar As StatusBarPanel = Nothing

    Public Sub New(Optional ByVal c_StatusBar As StatusBarPanel = Nothing)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        PopulateCboType()

        Dim Str_Path As String = Globals.DataPath
        ' DataPath is joined straight to the file name, so it must end with a path separator.
        cnMileage.ConnectionString = "Provider=Microsoft.Jet.OleDb.4.0;Data Source=" & Str_Path & "P11d.mdb"

        ' save the status bar object passed in
        omdiStatusbar = c_StatusBar
    End Sub

    ''' <summary>
    ''' Item order matters: the selected index is stored as VehicleType, read back by LoadData, and
    ''' CalculateAllowance picks rates by index 0, 1 and anything else.
    ''' </summary>
    Private Sub PopulateCboType()
        cboType.Items.Clear()
        cboType.Items.Add("Car or Van")
        cboType.Items.Add("Motorcycle")
        cboType.Items.Add("Bicycle")
    End Sub

    ''' <summary>
    ''' A MileageID other than -1 must exist in the Mileage table, or FindByMileageId returns
    ''' Nothing and LoadData fails on it. _EmployerID fills the rates query's ClientID parameter,
    ''' while _ClientId is used only for a new row. The call blocks until the dialog closes.
    ''' </summary>
    Public Sub ShowForm(ByVal iTaxYear As Integer, Optional ByVal _MileageID As Integer = -1, Optional ByVal _ClientId As Integer = -1, Optional ByVal _Delete As Boolean = False, Optional ByVal _EmployerID As Integer = -1)
        bLoading = True
        iMileageId = _MileageID
        iClientId = _ClientId
        bDelete = _Delete
        bChanged = False

        Dim Str_Path As String = Globals.DataPath
        OleDbConnection1.ConnectionString = "Provider=Microsoft.Jet.OleDb.4.0;Data Source=" & Str_Path & "P11d.mdb"

        ' CalculateAllowance reads only the first row of this result; an empty result makes it
        ' fall back to the fixed rates.
        daMileageRates.SelectCommand.Parameters.Item("ClientID").Value = _EmployerID
        daMileageRates.SelectCommand.Parameters.Item("TaxYear").Value = iTaxYear
        daMileageRates.Fill(DsMileageRates2.MileageRates)

        ' The whole table is filled so FindByMileageId can locate the row and the adapter can
        ' later write back changes.
        daMileage.Fill(DsAllowance1.Mileage)

        If Not iMileageId = -1 Then
            bNew = False
            drCurrent = DsAllowance1.Mileage.FindByMileageId(iMileageId)
            LoadData()
            ' The row is deleted after LoadData, so the fields still show the record being
            ' removed; the deletion reaches the database only when Save runs the adapter update,
            ' so Cancel leaves it in place.
            If bDelete Then
                btnOK.Text = "&Delete"
                DsAllowance1.Mileage.FindByMileageId(iMileageId).Delete()
            End If
        Else
            bNew = True
            ' NewMileageRow builds a row with the table's schema without adding it to the table;
            ' Save does that.
            drCurrent = DsAllowance1.Mileage.NewMileageRow
            drCurrent.ClientId = iClientId
            drCurrent.TaxYear = iTaxYear
        End If

        ' Cleared before ShowDialog because ShowDialog blocks until the form closes; from here on
        ' user edits count as changes.
        bLoading = False
        Me.ShowDialog()
    End Sub

    ''' <summary>
    ''' Copies each non-null column into its control and leaves the control untouched for null
    ''' columns; because bLoading is True, these assignments do not set bChanged.
    ''' </summary>
    Private Sub LoadData()
        If Not drCurrent.Item("VehicleType") Is DBNull.Value Then
            cboType.SelectedIndex = drCurrent.VehicleType
        End If

        If Not drCurrent.Item("TotalMileage") Is DBNull.Value Then
            txtMiles.Text = drCurrent.TotalMileage
        End If

        If Not drCurrent.Item("TotalEmployerPaid") Is DBNull.Value Then
            ' A loaded payment is treated like a typed one, so recalculation keeps it rather than
            ' replacing it.
            txtPaidEmployer.Text = drCurrent.TotalEmployerPaid : bPaidEmployerChanged = True
        End If

        If Not drCurrent.Item("TaxDeducted") Is DBNull.Value Then
            txtTaxDeducted.Text = drCurrent.taxDeducted
        End If

        If Not drCurrent.Item("Passenger1BusinessMiles") Is DBNull.Value Then
            txtPassengerMiles1.Text = drCurrent.Passenger1BusinessMiles
        End If

        If Not drCurrent.Item("Passenger2BusinessMiles") Is DBNull.Value Then
            txtPassengerMiles2.Text = drCurrent.Passenger2BusinessMiles
        End If

        If Not drCurrent.Item("Passenger3BusinessMiles") Is DBNull.Value Then
            txtPassengerMiles3.Text = drCurrent.Passenger3BusinessMiles
        End If

        If Not drCurrent.Item("Passenger4BusinessMiles") Is DBNull.Value Then
            txtPassengerMiles4.Text = drCurrent.Passenger4BusinessMiles
        End If

        If Not drCurrent.Item("Passenger5BusinessMiles") Is DBNull.Value Then
            txtPassengerMiles5.Text = drCurrent.Passenger5BusinessMiles
        End If

        If Not drCurrent.Item("Passenger1ExtraPaid") Is DBNull.Value Then
            txtPassengerPaid1.Text = drCurrent.Passenger1ExtraPaid
        End If

        If Not drCurrent.Item("Passenger2ExtraPaid") Is DBNull.Value Then
            txtPassengerPaid2.Text = drCurrent.Passenger2ExtraPaid
        End If

        If Not drCurrent.Item("Passenger3ExtraPaid") Is DBNull.Value Then
            txtPassengerPaid3.Text = drCurrent.Passenger3ExtraPaid
        End If

        If Not drCurrent.Item("Passenger4ExtraPaid") Is DBNull.Value Then
            txtPassengerPaid4.Text = drCurrent.Passenger4ExtraPaid
        End If

        If Not drCurrent.Item("Passenger5ExtraPaid") Is DBNull.Value Then
            txtPassengerPaid5.Text = drCurrent.Passenger5ExtraPaid
        End If

        If Not drCurrent.Item("MileageAllowance") Is DBNull.Value Then
            txtAllowance.Text = drCurrent.MileageAllowance
        End If
    End Sub

    ''' <summary>
    ''' Returns True when type, miles and employer payment are all non-empty; only the missing type
    ''' shows a message, the other two just move focus. The text is not checked for being numeric.
    ''' </summary>
    Private Function IsValid() As Boolean
        IsValid = True
        If cboType.Text = "" Then
            MessageBox.Show("Please choose what to claim for.", "Mileage allowance", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            cboType.Focus()
            Return False
        ElseIf txtMiles.Text = "" Then
            txtMiles.Focus()
            Return False
        ElseIf txtPaidEmployer.Text = "" Then
            txtPaidEmployer.Focus()
            Return False
        End If

    End Function

    ''' <summary>
    ''' Recalculates first so txtAllowance and bS232Claim match the current entries before Save
    ''' copies them; this may also refill txtPaidEmployer if nothing was typed there. The dialog
    ''' stays open when Save returns False.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        CalculateAllowance()

        If Save() Then
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' No closes without an adapter update, so a new unattached row or a delete mark never reaches
    ''' the database; Yes closes only if Save succeeds. This path does not recalculate, so Save uses
    ''' the figures from the latest CalculateAllowance.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        If bChanged Then
            If MessageBox.Show("Save before closing?", "Mileage allowance", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
                Me.Close()
            Else
                If Save() Then
                    Me.Close()
                End If
            End If
        Else
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Returns True only when validation passed and the adapter update succeeded; in delete mode it
    ''' skips copying fields and only sends the deletion.
    ''' </summary>
    Private Function Save() As Boolean
        Save = False

        If IsValid() Then

            If Not bDelete Then
                'populate datarow
                drCurrent.VehicleType = cboType.SelectedIndex

                If Not txtMiles.Text = "" Then
                    ' Text is converted implicitly to the column type; these conversions run
                    ' before the Try below, so a value that cannot convert raises from here rather
                    ' than showing the save message.
                    drCurrent.TotalMileage = txtMiles.Text
                Else
                    drCurrent.TotalMileage = 0
                End If

                If Not txtPaidEmployer.Text = "" Then
                    drCurrent.TotalEmployerPaid = txtPaidEmployer.Text
                Else
                    drCurrent.TotalEmployerPaid = 0
                End If

                If Not txtTaxDeducted.Text = "" Then
                    drCurrent.taxDeducted = txtTaxDeducted.Text
                Else
                    drCurrent.taxDeducted = 0
                End If

                ' Totals are reset and rebuilt from the five boxes so a repeated save cannot
                ' accumulate; passenger miles 100 and 250 in boxes 1 and 2, others blank, give
                ' 350.
                drCurrent.TotalPassengerMiles = 0
                drCurrent.TotalPassengerPaid = 0

                If Not txtPassengerMiles1.Text = "" Then
                    drCurrent.Passenger1BusinessMiles = txtPassengerMiles1.Text
                    drCurrent.TotalPassengerMiles += CInt(txtPassengerMiles1.Text)
                Else
                    ' A blank box stores null rather than zero, so LoadData leaves it blank next
                    ' time.
                    drCurrent.Item("Passenger1BusinessMiles") = DBNull.Value
                End If

                If Not txtPassengerMiles2.Text = "" Then
                    drCurrent.Passenger2BusinessMiles = txtPassengerMiles2.Text
                    drCurrent.TotalPassengerMiles += CInt(txtPassengerMiles2.Text)
                Else
                    drCurrent.Item("Passenger2BusinessMiles") = DBNull.Value
                End If

                If Not txtPassengerMiles3.Text = "" Then
                    drCurrent.Passenger3BusinessMiles = txtPassengerMiles3.Text
                    drCurrent.TotalPassengerMiles += CInt(txtPassengerMiles3.Text)
                Else
                    drCurrent.Item("Passenger3BusinessMiles") = DBNull.Value
                End If

                If Not txtPassengerMiles4.Text = "" Then
                    drCurrent.Passenger4BusinessMiles = txtPassengerMiles4.Text
                    drCurrent.TotalPassengerMiles += CInt(txtPassengerMiles4.Text)
                Else
                    drCurrent.Item("Passenger4BusinessMiles") = DBNull.Value
                End If

                If Not txtPassengerMiles5.Text = "" Then
                    drCurrent.Passenger5BusinessMiles = txtPassengerMiles5.Text
                    drCurrent.TotalPassengerMiles += CInt(txtPassengerMiles5.Text)
                Else
                    drCurrent.Item("Passenger5BusinessMiles") = DBNull.Value
                End If

                If Not txtPassengerPaid1.Text = "" Then
                    drCurrent.Passenger1ExtraPaid = txtPassengerPaid1.Text
                    ' Adding text to the numeric total converts the text to a number first;
                    ' entries 12.50 and 3 give 15.5.
                    drCurrent.TotalPassengerPaid += txtPassengerPaid1.Text
                Else
                    drCurrent.Item("Passenger1ExtraPaid") = DBNull.Value
                End If

                If Not txtPassengerPaid2.Text = "" Then
                    drCurrent.Passenger2ExtraPaid = txtPassengerPaid2.Text
                    drCurrent.TotalPassengerPaid += txtPassengerPaid2.Text
                Else
                    drCurrent.Item("Passenger2ExtraPaid") = DBNull.Value
                End If

                If Not txtPassengerPaid3.Text = "" Then
                    drCurrent.Passenger3ExtraPaid = txtPassengerPaid3.Text
                    drCurrent.TotalPassengerPaid += txtPassengerPaid3.Text
                Else
                    drCurrent.Item("Passenger3ExtraPaid") = DBNull.Value
                End If

                If Not txtPassengerPaid4.Text = "" Then
                    drCurrent.Passenger4ExtraPaid = txtPassengerPaid4.Text
                    drCurrent.TotalPassengerPaid += txtPassengerPaid4.Text
                Else
                    drCurrent.Item("Passenger4ExtraPaid") = DBNull.Value
                End If

                If Not txtPassengerPaid5.Text = "" Then
                    drCurrent.Passenger5ExtraPaid = txtPassengerPaid5.Text
                    drCurrent.TotalPassengerPaid += txtPassengerPaid5.Text
                Else
                    drCurrent.Item("Passenger5ExtraPaid") = DBNull.Value
                End If

                If Not txtAllowance.Text = "" Then
                    drCurrent.MileageAllowance = txtAllowance.Text
                Else
                    drCurrent.Item("MileageAllowance") = DBNull.Value
                End If

                drCurrent.Item("S232Claim") = bS232Claim

            End If

            ' Added only now so that cancelling a new record leaves the table untouched, and only
            ' once, as a failed save leaves the row in the table for the next OK.
            If bNew And drCurrent.RowState = DataRowState.Detached Then
                DsAllowance1.Mileage.AddMileageRow(drCurrent)
            End If

            Try
                ' EndEdit commits any pending edit on the row so Update sees it; Update then sends
                ' an insert, update or delete for each changed row in the table.
                drCurrent.EndEdit()
                daMileage.Update(DsAllowance1.Mileage)
                Save = True
                bChanged = False

            Catch et As Exception
                MsgBox("Saving Mileage data failed: " & et.Message)
            End Try

        End If

    End Function

    ''' <summary>
    ''' Also runs on a combo selection change; CalculateAllowance itself does nothing while bLoading
    ''' is True.
    ''' </summary>
    Private Sub Num_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPaidEmployer.Leave, txtTaxDeducted.Leave, txtPassengerMiles1.Leave, txtPassengerMiles2.Leave, txtPassengerMiles3.Leave, txtPassengerMiles4.Leave, txtPassengerMiles5.Leave, txtPassengerPaid1.Leave, txtPassengerPaid2.Leave, txtPassengerPaid3.Leave, txtPassengerPaid4.Leave, txtPassengerPaid5.Leave, txtMiles.Leave, cboType.SelectedIndexChanged
        CalculateAllowance()
    End Sub

    ''' <summary>
    ''' Only the combo marks a change here; text boxes do it through Text_Change.
    ''' </summary>
    Private Sub cboType_Change(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboType.SelectedIndexChanged

        If Not bLoading Then
            bChanged = True
            CalculateAllowance()
        End If

    End Sub

    ''' <summary>
    ''' Uses two rate pairs, each with one rate for the first 10,000 miles and one beyond: fixed
    ''' rates (the Below variables) and rates from the table divided by 100 (the Above variables).
    ''' Allow2, from table rates, prefills the employer payment; Allow1, from fixed rates, sets the
    ''' S232 flag and the taxable excess. The result, excess plus passenger amounts, goes to
    ''' txtAllowance.
    ''' </summary>
    Private Sub CalculateAllowance()

        If Not bLoading Then
            Dim BusinessMiles As Double
            Dim Rate1Below As Double
            Dim Rate2Below As Double
            Dim Rate1Above As Double
            Dim Rate2Above As Double
            Dim Allow2 As Double
            Dim Allow1 As Double
            Dim PaidEmployer As Double
            Dim PaidPass1 As Double
            Dim PaidPass2 As Double
            Dim PaidPass3 As Double
            Dim PaidPass4 As Double
            Dim PaidPass5 As Double
            Dim TaxDeducted As Double
            Dim Amount1 As Double
            Dim Amount2 As Double

            ' With no type chosen every rate and passenger amount stays 0, so the result is just
            ' the net payment; paid 300 with no tax gives 300.
            If Not cboType.Text = "" Then

                If cboType.SelectedIndex = 0 Then

                    ' Car or van: fixed 0.45 per mile for the first 10,000 and 0.25 beyond; with
                    ' no rate row both pairs are equal.
                    Rate2Below = 0.45
                    Rate1Below = 0.25
                    If dsMileageRates2.MileageRates.Count > 0 Then
                        With CType(dsMileageRates2.MileageRates.Rows(0), dsMileageRates.MileageRatesRow)
                            Rate2Above = .CVBelow / 100.0R
                            Rate1Above = .CVAbove / 100.0R
                        End With
                    Else
                        Rate2Above = Rate2Below
                        Rate1Above = Rate1Below
                    End If

                    ' Only payments above 0.05 per passenger mile count: 200 miles paid 15 covers
                    ' 10 and counts 5, paid 8 counts 0. Amount2 is reset after each passenger
                    ' because it is reused as scratch and later for the above-10,000 figure.
                    If Not txtPassengerMiles1.Text = "" Then
                        PaidPass1 = txtPassengerMiles1.Text * 0.05
                    End If
                    If Not txtPassengerPaid1.Text = "" Then
                        Amount2 = txtPassengerPaid1.Text
                    End If
                    PaidPass1 = IIf(PaidPass1 > Amount2, 0, Amount2 - PaidPass1)
                    Amount2 = 0

                    If Not txtPassengerMiles2.Text = "" Then
                        PaidPass2 = txtPassengerMiles2.Text * 0.05
                    End If
                    If Not txtPassengerPaid2.Text = "" Then
                        Amount2 = txtPassengerPaid2.Text
                    End If
                    PaidPass2 = IIf(PaidPass2 > Amount2, 0, Amount2 - PaidPass2)
                    Amount2 = 0

                    If Not txtPassengerMiles3.Text = "" Then
                        PaidPass3 = txtPassengerMiles3.Text * 0.05
                    End If
                    If Not txtPassengerPaid3.Text = "" Then
                        Amount2 = txtPassengerPaid3.Text
                    End If
                    PaidPass3 = IIf(PaidPass3 > Amount2, 0, Amount2 - PaidPass3)
                    Amount2 = 0

                    If Not txtPassengerMiles4.Text = "" Then
                        PaidPass4 = txtPassengerMiles4.Text * 0.05
                    End If
                    If Not txtPassengerPaid4.Text = "" Then
                        Amount2 = txtPassengerPaid4.Text
                    End If
                    PaidPass4 = IIf(PaidPass4 > Amount2, 0, Amount2 - PaidPass4)
                    Amount2 = 0

                    If Not txtPassengerMiles5.Text = "" Then
                        PaidPass5 = txtPassengerMiles5.Text * 0.05
                    End If
                    If Not txtPassengerPaid5.Text = "" Then
                        Amount2 = txtPassengerPaid5.Text
                    End If
                    PaidPass5 = IIf(PaidPass5 > Amount2, 0, Amount2 - PaidPass5)
                    Amount2 = 0

                ElseIf cboType.SelectedIndex = 1 Then

                    ' Motorcycle: 0.24 for every mile unless the table gives other rates; no
                    ' passenger amounts for this or the next type.
                    Rate2Below = 0.24
                    Rate1Below = 0.24
                    If dsMileageRates2.MileageRates.Count > 0 Then
                        With CType(dsMileageRates2.MileageRates.Rows(0), dsMileageRates.MileageRatesRow)
                            Rate2Above = .MCBelow / 100.0R
                            Rate1Above = .MCAbove / 100.0R
                        End With
                    Else
                        Rate2Above = Rate2Below
                        Rate1Above = Rate1Below
                    End If
                Else

                    ' Any other index, bicycle in the list, uses 0.20 for every mile.
                    Rate2Below = 0.2
                    Rate1Below = 0.2
                    If dsMileageRates2.MileageRates.Count > 0 Then
                        With CType(dsMileageRates2.MileageRates.Rows(0), dsMileageRates.MileageRatesRow)
                            Rate2Above = .CYBelow / 100.0R
                            Rate1Above = .CYAbove / 100.0R
                        End With
                    Else
                        Rate2Above = Rate2Below
                        Rate1Above = Rate1Below
                    End If
                End If
            End If

            If Not txtMiles.Text = "" Then
                BusinessMiles = txtMiles.Text
            End If
            If Not txtPaidEmployer.Text = "" Then
                PaidEmployer = txtPaidEmployer.Text
            End If
            If Not txtTaxDeducted.Text = "" Then
                TaxDeducted = txtTaxDeducted.Text
            End If

            'Calculate allowance

            Amount2 = (BusinessMiles - 10000) * Rate1Above
            Amount1 = (BusinessMiles - 10000) * Rate1Below
            ' Parts for 10,000 miles or fewer come out negative and are clamped to 0.
            Amount2 = IIf(Amount2 < 0, 0, Amount2)
            Amount1 = IIf(Amount1 < 0, 0, Amount1)
            ' Car, 12,000 miles, no rate row: 10,000 × 0.45 = 4,500 plus 2,000 × 0.25 = 500, so
            ' Allow1 = Allow2 = 5,000; at 8,000 miles both are 3,600.
            Allow2 = IIf((BusinessMiles > 10000), 10000, BusinessMiles) * Rate2Above + Amount2
            Allow1 = IIf((BusinessMiles > 10000), 10000, BusinessMiles) * Rate2Below + Amount1

            ' Until a key is pressed in txtPaidEmployer or a stored payment is loaded, every
            ' recalculation overwrites it with Allow2. After that the figure is kept.
            If bPaidEmployerChanged = False Then
                ' Writing the box raises TextChanged, which sets bChanged when not loading;
                ' PaidEmployer still holds the figure read above, before this write.
                txtPaidEmployer.Text = Allow2
            End If

            ' A net payment below Allow1 flags the claim; one above it is the taxable excess below.
            ' Example: paid 4,000, tax deducted 0, Allow1 4,500 gives True.
            If PaidEmployer - TaxDeducted < Allow1 Then
                bS232Claim = True
            Else
                bS232Claim = False
            End If
            ' Taxable excess is the net payment above Allow1, else 0: paid 5,600, tax 0, Allow1
            ' 5,000 gives 600.
            PaidEmployer = IIf((PaidEmployer - TaxDeducted) < Allow1, 0, PaidEmployer - TaxDeducted - Allow1)

            Dim Total As Double
            Total = PaidEmployer + PaidPass1 + PaidPass2 + PaidPass3 + PaidPass4 + PaidPass5

            Dim AllowResult As Double
            AllowResult = Total

            txtAllowance.Text = AllowResult
        End If

    End Sub

    Private Sub Text_Change(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPaidEmployer.TextChanged, txtPassengerMiles1.TextChanged, txtPassengerMiles2.TextChanged, txtPassengerMiles3.TextChanged, txtPassengerMiles4.TextChanged, txtPassengerMiles5.TextChanged, txtPassengerPaid1.TextChanged, txtPassengerPaid2.TextChanged, txtPassengerPaid3.TextChanged, txtPassengerPaid4.TextChanged, txtPassengerPaid5.TextChanged, txtMiles.TextChanged
        If Not bLoading Then
            bChanged = True
        End If
    End Sub

    ''' <summary>
    ''' Limits these boxes to 7 characters without a decimal point and 10 with one, judged on the
    ''' length before the key; backspace always passes. Selections in a full box are handled first
    ''' so the typed key can replace them instead of being rejected.
    ''' </summary>
    Private Sub Multiple_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPaidEmployer.KeyPress, txtTaxDeducted.KeyPress, txtPassengerMiles1.KeyPress, txtPassengerMiles2.KeyPress, txtPassengerMiles3.KeyPress, txtPassengerMiles4.KeyPress, txtPassengerMiles5.KeyPress, txtPassengerPaid1.KeyPress, txtPassengerPaid2.KeyPress, txtPassengerPaid3.KeyPress, txtPassengerPaid4.KeyPress, txtPassengerPaid5.KeyPress
        Dim oTXT As System.Windows.Forms.TextBox = CType(sender, System.Windows.Forms.TextBox)

        ' The whole text is cleared and the key is left unhandled, so it is inserted into the now
        ' empty box.
        If oTXT.Text.Length = 10 And oTXT.SelectionLength = 10 Then
            oTXT.Text = ""
        ElseIf oTXT.Text.Length = 10 And oTXT.SelectionLength > 0 And e.KeyChar <> vbBack Then
            Dim StartPos As Integer = oTXT.SelectionStart
            Dim RemChars As Integer = oTXT.SelectionLength
            ' The key replaces the selection by hand and the caret goes after it; e.Handled stops
            ' the box inserting the key again.
            oTXT.Text = oTXT.Text.Substring(0, StartPos) + e.KeyChar.ToString + oTXT.Text.Substring(StartPos + RemChars)
            oTXT.Select(StartPos + 1, 0)
            e.Handled = True
        ElseIf ((oTXT.Text.Length = 7 And InStr(oTXT.Text, ".") = 0 And e.KeyChar <> ".") Or (oTXT.Text.Length = 10 And InStr(oTXT.Text, ".") > 0)) And e.KeyChar <> vbBack Then
            Beep()
            e.Handled = True
        End If
    End Sub

    Private Sub cboType_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboType.GotFocus

        ' display help message in status bar panel (if one passed in)
        If Not IsNothing(omdiStatusbar) Then
            omdiStatusbar.Text = "Please select the type of vehicle to claim for"
        End If

    End Sub

    Private Sub cboType_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboType.LostFocus

        ' clear the status bar text
        If Not IsNothing(omdiStatusbar) Then
            omdiStatusbar.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Sets the same string as ShowForm; Load runs inside ShowDialog, after the fills there.
    ''' </summary>
    Private Sub frmMileageAllowance_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim Str_Path As String = Globals.DataPath
        OleDbConnection1.ConnectionString = "Provider=Microsoft.Jet.OleDb.4.0;Data Source=" & Str_Path & "P11d.mdb"

    End Sub

    ''' <summary>
    ''' Any key down in the box, navigation keys included, stops the auto-fill for the rest of this
    ''' dialog.
    ''' </summary>
    Private Sub txtPaidEmployer_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPaidEmployer.KeyDown

        bPaidEmployerChanged = True

    End Sub
End Class
