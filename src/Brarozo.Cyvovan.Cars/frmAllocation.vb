' Runs a modal three-tab wizard that creates or edits one car allocation for a client: choose a
' car, choose a reason code, then enter private-use details. The entered values are written onto
' an Allocation in the car collection, which is then saved. ShowForm is the entry point: it loads
' the car and allocation when editing, builds the car table and combo lists, fills the controls
' and shows the dialog. Next and Previous move between the tabs, and Finish runs CanSave before
' Save. Change handlers chain control enablement, and replaced cars are identified by combo text
' of the form reg plus " Replaced-" plus withdrawal date, which helpers split on the dash.
Imports Brarozo.Cyvovan.Controls.Extended
Imports Brarozo.Cyvovan.ClientMaintenance

Public Class frmAllocation
    ''' <summary>
    ''' Car collection for the business; every car lookup, client car list and the final SaveCars
    ''' call go through it.
    ''' </summary>
    Private cCars As CarsCollection
    Private iBusinessId As Integer

    ''' <summary>
    ''' Allocation being edited, or the one added to cCar by Save when the form is for a new
    ''' allocation; FillControls copies its values into the controls only when it is set.
    ''' </summary>
    Private cAllocation As Allocation
    ''' <summary>
    ''' Allocation on the replaced car whose withdrawal date matches the chosen replacing entry; set
    ''' by the replacing combo handler.
    ''' </summary>
    Private cAllocationReplaced As Allocation

    ''' <summary>
    ''' Car the allocation belongs to; after loading, the reg combo handler reassigns it from the
    ''' selected row of dtCars.
    ''' </summary>
    Private cCar As Car
    Private cCarReplaced As Car

    Private sClientName As String
    Private iClientId As Integer
    Private bIsNew As Boolean

    ''' <summary>
    ''' Holds reg and id pairs whose row order must match the items of cboRegNo, because the reg
    ''' combo handler reads the car id by the combo's SelectedIndex.
    ''' </summary>
    Private dtCars As DataTable
    Private bLoading As Boolean = False

    Public Sub New(ByVal ConnectionString As String, ByVal BusinessId As Integer)
        MyBase.New()
        '
        ' This call is required by the Windows Form Designer.
        '
        InitializeComponent()
        '
        'Add any initialization after the InitializeComponent() call
        cCars = New CarsCollection(ConnectionString, BusinessId)
        iBusinessId = BusinessId
        'lets set custom tags - stop messing with the database
        rdoEarning.Tag = 4
        rdoReplacing.Tag = 2
        rdoSecondCar.Tag = 3
        rdoWithdraw.Tag = 5
        rdoNew.Tag = 1
    End Sub

    ''' <summary>
    ''' When editing, loads the car and its allocation before any control is filled, and locks the
    ''' reg combo so the car cannot change. When new, withdrawal is not offered. The wizard always
    ''' starts on the first tab with only Next enabled, and ShowDialog blocks until Cancel or a
    ''' successful Finish closes the form.
    ''' </summary>
    Public Sub ShowForm(ByVal CarId As Integer, ByVal ClientCarsId As Integer, ByVal IsNew As Boolean, ByVal ClientName As String, ByVal ClientID As Integer)
        bLoading = True
        If IsNew = False Then
            cCar = cCars.GetCar(CarId)

            If cCar IsNot Nothing Then
                cAllocation = cCar.CarAllocations.GetAllocation(ClientCarsId)
                ' For a withdrawal record, the replaced car is looked up by the reg stored on the
                ' allocation.
                If cAllocation.RecordType = 5 Then
                    cCarReplaced = cCars.GetCar(cAllocation.ReplacingRegNo)

                End If
            End If
            cboRegNo.Enabled = False
        Else
            rdoWithdraw.Enabled = False
        End If

        sClientName = ClientName
        iClientId = ClientID
        bIsNew = IsNew

        ' Must run before FillControls, because selecting a reg in the combo during filling raises
        ' the reg handler, which reads dtCars.
        CreateCarTable()

        FillControls()

        btnPrevious.Enabled = False
        btnNext.Enabled = True
        btnFinish.Enabled = False
        bLoading = False
        Me.ShowDialog()
    End Sub

    Private Sub frmAllocation_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub CreateCarTable()
        Dim dtRow As DataRow
        Dim tCar As Car

        dtCars = New DataTable
        dtCars.Columns.Add("CarReg")
        dtCars.Columns.Add("CarId")

        For Each tCar In cCars
            ' Uses the same filter as LoadCarsCBO so the table rows and combo items line up. For a
            ' new allocation only cars with no current allocation are listed; when editing, every
            ' car is listed.
            If tCar.CarAllocations.Current() Is Nothing Or bIsNew = False Then
                dtRow = dtCars.NewRow
                dtRow("CarReg") = tCar.RegNo
                dtRow("CarId") = tCar.CarsId
                dtCars.Rows.Add(dtRow)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Limits the amount boxes to seven digits before a decimal point and ten characters in all.
    ''' Example: with "1234567" typing "8" beeps and is dropped, while "." is accepted, giving
    ''' "1234567." and room for two more digits. Backspace (Chr(8)) is never blocked. If all ten
    ''' characters are selected, the text is cleared and the key is then typed into the empty box.
    ''' </summary>
    Private Sub Multiple_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtContribution.KeyPress, txtSumPrivate.KeyPress, txtAccessories.KeyPress
        'check for following circumstances
        Dim sControl As TextBox = CType(sender, TextBox)
        'full
        If sControl.Text.Length = 10 And sControl.SelectionLength = 10 Then
            'set
            sControl.Text = ""
            'seven digit with no decimal point
        ElseIf (sControl.Text.Length = 7 And ((InStr(sControl.Text, ".") = 0 And e.KeyChar <> ".")) Or (sControl.Text.Length = 10 And InStr(sControl.Text, ".") > 0)) And e.KeyChar <> Chr(8) Then
            'beep
            Beep()
            'any other time
            e.Handled = True
        End If
    End Sub

    Private Sub FillControls()
        'first tab - set employee
        txtClient.Text = sClientName
        ' Client id is an Integer, so it is shown as its digit text; CanSave later parses it back.
        txtClientId.Text = iClientId

        'load cbo
        LoadCarsCBO()
        ' The replacing list must be filled before SetReason, because reason 2 looks up an index
        ' in it. With no earlier allocation for the client there is nothing to replace, so the
        ' replacing and second-car reasons are disabled.
        If LoadReplacingCBO() = 0 Then
            rdoReplacing.Enabled = False
            rdoSecondCar.Enabled = False
        End If
        ' Combo items must exist before the stored indexes below are assigned to them.
        LoadCBO()

        If cAllocation IsNot Nothing Then
            'first tab - set reg and add star if no records exists for entry
            cboRegNo.SelectedItem = cCar.RegNo
            SetReason(cAllocation.RecordType)
            'second tab - usage
            cboMileage.SelectedIndex = cAllocation.YearlyMileage
            'third tab - reasons
            cboPrivateUse.SelectedIndex = Math.Abs(CInt(cAllocation.PrivateUse))
            cboPayForFuel.SelectedIndex = Math.Abs(CInt(cAllocation.PrivateUseFuel))
            ' Stored frequency is the combo index: 0 blank, 1 weekly, 2 monthly, 3 quarterly, 4
            ' yearly.
            cboPaymentFreq.SelectedIndex = cAllocation.PrivateFrequency
            txtContribution.Text = cAllocation.CapitalContribution
            txtSumPrivate.Text = cAllocation.PrivateUseSum
            txtAccessories.Text = cAllocation.Accessories
            txtAdditionalDays.Text = cAllocation.AdditionalDays
            'date
            If cAllocation.DateWithdrawn > Now.AddYears(-50) And cAllocation.DateWithdrawn < Date.MaxValue Then
                dtpDateWithdraw.Text = cAllocation.DateWithdrawn
            End If
            If cAllocation.DateAvailable > Now.AddYears(-50) And cAllocation.DateAvailable < Date.MaxValue Then
                txtDateAvail.Text = cAllocation.DateAvailable
            End If
            If cAllocation.DateFuelReinstated > Now.AddYears(-50) And cAllocation.DateFuelReinstated < Date.MaxValue Then
                dtpReinstated.Text = cAllocation.DateFuelReinstated
            End If
            ' A fuel withdrawal date is what allows additional days and a reinstatement date;
            ' without one those fields are disabled and blanked.
            If cAllocation.DateFuelWithdrawn > Now.AddYears(-50) And cAllocation.DateFuelWithdrawn < Date.MaxValue Then

                txtFuelWithdrawn.Text = cAllocation.DateFuelWithdrawn
                lblAdditionalDays.Enabled = True
                txtAdditionalDays.Enabled = True
                lblReinstated.Enabled = True
                dtpReinstated.Enabled = True
            Else
                lblAdditionalDays.Enabled = False
                txtAdditionalDays.Enabled = False
                txtAdditionalDays.Text = ""
                lblReinstated.Enabled = False
                dtpReinstated.Enabled = False
                dtpReinstated.Text = ""
            End If
        Else
            ' A new allocation defaults to reason 1, which also runs the radio handler to disable
            ' the replacing and withdrawal fields.
            SetReason(1)
        End If
    End Sub

    Private Sub LoadCarsCBO()
        Dim tCar As Car
        'clear combo
        cboRegNo.Items.Clear()
        'loop through collection
        For Each tCar In cCars
            If bIsNew Then
                ' The "* " prefix marks cars that have no current allocation in the new-allocation
                ' list.
                If tCar.CarAllocations.Current() Is Nothing Then cboRegNo.Items.Add("* " & tCar.RegNo)
            Else
                cboRegNo.Items.Add(tCar.RegNo)

            End If
        Next
    End Sub

    ''' <summary>
    ''' Lists every allocation the client has on any of the client's cars and returns how many
    ''' entries were added. When the client id is 0 the combo is not cleared and the count is 0.
    ''' </summary>
    Private Function LoadReplacingCBO() As Integer
        Dim iOptions As Integer = 0
        Dim tAllocation As Allocation
        Dim tCar As Car
        Dim tCarCol As CarsCollection

        ' Each entry is the plain reg when the allocation has no real withdrawal date (older than
        ' 50 years, e.g. Date.MinValue). Otherwise it is "reg Replaced-<date>", which
        ' ReplacingRegNo, ReplacingDate and the replacing handler split on "-".
        If iClientId <> 0 Then
            'clear the baby
            cboReplacing.Items.Clear()

            'load the car collection of the client - just in case
            tCarCol = cCars.GetClientCars(iClientId)

            'loop through the client cars...
            For Each tCar In tCarCol
                'and now loop through the allocations...
                For Each tAllocation In tCar.CarAllocations
                    'got to match the client id still
                    If tAllocation.ClientId = iClientId Then
                        'if the allocation is still current complete with a star
                        If tAllocation.DateWithdrawn < Now.AddYears(-50) Then
                            cboReplacing.Items.Add(tCar.RegNo)
                        Else
                            cboReplacing.Items.Add(tCar.RegNo & " Replaced-" & tAllocation.DateWithdrawn)
                        End If

                        iOptions = iOptions + 1
                    End If
                Next
            Next
        End If

        Return iOptions
    End Function

    ''' <summary>
    ''' The order of items is significant because indexes, not text, are stored on the allocation
    ''' (frequency, private use and mileage band).
    ''' </summary>
    Private Sub LoadCBO()
        'load the payment frequency
        cboPaymentFreq.Items.Clear()
        cboPaymentFreq.Items.Add("")
        cboPaymentFreq.Items.Add("Weekly")
        cboPaymentFreq.Items.Add("Monthly")
        cboPaymentFreq.Items.Add("Quarterly")
        cboPaymentFreq.Items.Add("Yearly")
        cboPaymentFreq.SelectedIndex = 0

        'fuel use
        cboPrivateUse.Items.Clear()
        cboPrivateUse.Items.Add("No")
        cboPrivateUse.Items.Add("Yes")
        cboPrivateUse.SelectedIndex = 0

        'pay for fuel
        cboPayForFuel.Items.Clear()
        cboPayForFuel.Items.Add("No")
        ' No default selection here, so the index stays -1 unless FillControls sets it; Save then
        ' stores False because -1 is not 1.
        cboPayForFuel.Items.Add("Yes")

        'mileage rates
        cboMileage.Items.Clear()
        cboMileage.Items.Add("Less then 2,500")
        cboMileage.Items.Add("2,500 to 17,999")
        cboMileage.Items.Add("18,000 or more")
        cboMileage.SelectedIndex = 0

    End Sub

    ''' <summary>
    ''' Reason is a record type code matching the radio tags; any unknown code falls back to "new".
    ''' Checking a radio raises the shared radio handler, which sets which replacing and withdrawal
    ''' fields are enabled.
    ''' </summary>
    Private Sub SetReason(ByVal Reason As Integer)
        Select Case Reason
            Case 4
                rdoEarning.Checked = True
            Case 2
                rdoReplacing.Checked = True
                ' Only reached from FillControls when cAllocation is set; it reselects the
                ' replaced car's combo entry, or leaves no selection (-1) when none matches.
                cboReplacing.SelectedIndex = ReplacingRegIndex(cAllocation.ReplacingRegNo, cAllocation.ReplacedId)
            Case 3
                rdoSecondCar.Checked = True
            Case 5
                rdoWithdraw.Checked = True
            Case 1
                rdoNew.Checked = True
            Case Else
                rdoNew.Checked = True
        End Select
    End Sub

    ''' <summary>
    ''' Tests the text by assigning it to an Integer inside Try. A failed conversion shows a message
    ''' naming the field and returns False; IsCDec and IsCDate follow the same pattern for Decimal
    ''' and Date.
    ''' </summary>
    Private Function IsCInt(ByVal Value As String, ByVal Name As String) As Boolean
        Dim bOkay As Boolean = True

        Try
            Dim iTest As Integer = Value
        Catch
            MsgBox("Please enter a proper " & Name)
            bOkay = False
        End Try

        Return bOkay
    End Function

    Private Function IsCDec(ByVal Value As String, ByVal Name As String) As Boolean
        Dim bOkay As Boolean = True

        Try
            Dim iTest As Decimal = Value
        Catch
            MsgBox("Please enter a proper " & Name)
            bOkay = False
        End Try

        Return bOkay
    End Function

    Private Function IsCDate(ByVal Value As String, ByVal Name As String) As Boolean
        Dim bOkay As Boolean = True

        Try
            Dim iTest As Date = Value
        Catch
            MsgBox("Please enter a proper " & Name)
            bOkay = False
        End Try

        Return bOkay
    End Function

    ''' <summary>
    ''' Checks fields in order and stops at the first failure, so the user sees at most one message.
    ''' Blank amounts and days are allowed through OrElse without parsing. Only full success reaches
    ''' the Return True; any other path ends the function, giving the Boolean default False.
    ''' </summary>
    Private Function CanSave() As Boolean
        Dim bOkay As Boolean = False

        If IsCInt(txtClientId.Text, "Client ID") Then

            If (txtContribution.Text = "" OrElse IsCDec(txtContribution.Text, "Capital Contribution")) AndAlso (txtSumPrivate.Text = "" OrElse IsCDec(txtSumPrivate.Text, "Private Use Sum")) AndAlso (txtAccessories.Text = "" OrElse IsCDec(txtAccessories.Text, "Accessories")) AndAlso (txtAdditionalDays.Text = "" OrElse IsCInt(txtAdditionalDays.Text, "Additional Days")) Then
                'dates
                If IsCDate(dtpDateWithdraw.Value, "Date Withdrawn") AndAlso IsCDate(dtpReplaced.Value, "Date Replaced") Then
                    If txtFuelWithdrawn.Text = "" OrElse IsCDate(txtFuelWithdrawn.Text, "Date Replaced") Then
                        bOkay = True
                        Return bOkay
                    End If
                End If
            End If
        End If
    End Function

    ''' <summary>
    ''' Copies the controls onto cAllocation, adding a new one to the selected car first when the
    ''' form is for a new allocation. Blank amount boxes leave the stored amounts unchanged, while
    ''' blank dates are stored as Date.MinValue, which FillControls skips later. The changes are
    ''' saved with one SaveCars call at the end.
    ''' </summary>
    Private Sub Save()
        If bIsNew Then cAllocation = cCar.CarAllocations.Add(New Allocation)

        If txtContribution.Text <> "" Then cAllocation.CapitalContribution = CDec(txtContribution.Text)
        cAllocation.CarsId = cCar.CarsId
        cAllocation.ClientId = CInt(txtClientId.Text)
        If txtDateAvail.Text <> "" Then
            cAllocation.DateAvailable = txtDateAvail.Text
        Else
            cAllocation.DateAvailable = Date.MinValue
        End If
        If txtFuelWithdrawn.Text <> "" Then
            cAllocation.DateFuelWithdrawn = txtFuelWithdrawn.Text
        Else
            cAllocation.DateFuelWithdrawn = Date.MinValue
        End If
        If dtpDateWithdraw.Text <> "" Then
            cAllocation.DateWithdrawn = dtpDateWithdraw.Text
        Else
            cAllocation.DateWithdrawn = Date.MinValue
        End If
        If dtpReinstated.Text <> "" Then
            cAllocation.DateFuelReinstated = dtpReinstated.Text
        Else
            cAllocation.DateFuelReinstated = Date.MinValue
        End If
        cAllocation.PrivateFrequency = cboPaymentFreq.SelectedIndex
        cAllocation.PrivateUse = CBool(cboPrivateUse.SelectedIndex)
        ' When fuel payment is disabled (no private use) the flag is forced to False whatever the
        ' combo still shows.
        If cboPayForFuel.Enabled Then
            cAllocation.PrivateUseFuel = (cboPayForFuel.SelectedIndex = 1)
        Else
            cAllocation.PrivateUseFuel = False
        End If
        If txtSumPrivate.Text <> "" Then cAllocation.PrivateUseSum = CDec(txtSumPrivate.Text)
        If txtAdditionalDays.Text <> "" Then cAllocation.AdditionalDays = CInt(txtAdditionalDays.Text)
        If txtAccessories.Text <> "" Then cAllocation.Accessories = CDec(txtAccessories.Text)
        ' With nothing selected, ReplacingRegNo fails to split and returns a single space.
        cAllocation.ReplacingRegNo = ReplacingRegNo(cboReplacing.SelectedItem)
        cAllocation.YearlyMileage = cboMileage.SelectedIndex
        'reason
        If rdoEarning.Checked = True Then
            cAllocation.RecordType = 4
        ElseIf rdoReplacing.Checked = True Then
            cAllocation.RecordType = 2
            ' Only a new replacing allocation marks the old allocation as withdrawn; this runs
            ' before SaveCars, so both changes are pending when the save starts.
            If bIsNew = True Then
                UpdateReplacedCar()
            End If
        ElseIf rdoSecondCar.Checked = True Then
            cAllocation.RecordType = 3
        ElseIf rdoWithdraw.Checked = True Then
            cAllocation.RecordType = 5
        Else
            cAllocation.RecordType = 1
        End If
        'now save
        cCars.SaveCars()

    End Sub

    ''' <summary>
    ''' Finds the client's allocation on the car chosen in the replacing combo. It gives that
    ''' allocation the replaced date and record type 5. An entry with no date matches the first
    ''' allocation still current (withdrawal date older than 50 years); a dated entry matches the
    ''' allocation whose withdrawal date equals that date. Only the first match is changed.
    ''' </summary>
    Private Function UpdateReplacedCar() As Integer
        Dim cRepCar As Car
        Dim cRepAllocation As Allocation
        Dim cRepClientCol As Allocations
        Dim sCarReg As String
        Dim sCarDate As String

        sCarReg = ReplacingRegNo(cboReplacing.SelectedItem)
        sCarDate = ReplacingDate(cboReplacing.SelectedItem)

        cRepCar = cCars.GetCar(sCarReg)

        If cRepCar IsNot Nothing Then
            cRepClientCol = cRepCar.CarAllocations.GetClientAllocation(iClientId)

            For Each cRepAllocation In cRepClientCol
                If (sCarDate = "" And cRepAllocation.DateWithdrawn < Now.AddYears(-50)) Then
                    'set the date withdrawn on the record we are replacing
                    cRepAllocation.DateWithdrawn = dtpReplaced.Text
                    cRepAllocation.RecordType = 5
                    Exit For
                ElseIf sCarDate <> "" AndAlso cRepAllocation.DateWithdrawn = sCarDate Then
                    'set the date withdrawn on the record we are replacing
                    cRepAllocation.DateWithdrawn = dtpReplaced.Text
                    cRepAllocation.RecordType = 5
                    Exit For
                End If
            Next
        End If
    End Function

    ''' <summary>
    ''' Guards leaving the reason tab: a new replacing allocation needs both a car to replace and a
    ''' replacement date, and focus moves to the first missing one.
    ''' </summary>
    Private Function CanLeaveReason() As Boolean
        'if we are replacing make sure user selects car and date car was replaced
        Dim bOkay As Boolean = True

        If rdoReplacing.Checked = True And bIsNew Then
            If cboReplacing.Text = "" Then
                MessageBox.Show("Please select a car to replace.", "Cars", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                cboReplacing.Focus()
                bOkay = False
            ElseIf dtpReplaced.Text = "" Then
                MessageBox.Show("Please select a date the car was replaced.", "Cars", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                dtpReplaced.Focus()
                bOkay = False
            End If
        End If

        Return bOkay
    End Function

    ''' <summary>
    ''' Steps forward through the tabs: employee, then reason, then usage. Finish is enabled only on
    ''' the usage tab.
    ''' </summary>
    Private Sub btnNext_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNext.Click
        Dim iCtrlName As String = tabAllocate.SelectedTab.Name

        Select Case iCtrlName
            Case tpEmployee.Name
                'first tab - check and move on
                If bIsNew = True And cboRegNo.SelectedItem = "" Then
                    MessageBox.Show("Please select a car from the drop down list.", "Cars", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Else
                    tabAllocate.SelectedTab = tpReason
                    btnPrevious.Enabled = True
                    btnNext.Enabled = True
                    btnFinish.Enabled = False
                End If
            Case tpReason.Name
                If CanLeaveReason() Then
                    tabAllocate.SelectedTab = tpUsage
                    btnNext.Enabled = False
                    btnFinish.Enabled = True
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Mirrors btnNext_Click, moving back one tab and restoring the button states for that tab.
    ''' </summary>
    Private Sub btnBack_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrevious.Click
        Dim iCtrlName As String = tabAllocate.SelectedTab.Name

        Select Case iCtrlName
            Case tpReason.Name
                tabAllocate.SelectedTab = tpEmployee
                btnPrevious.Enabled = False
                btnNext.Enabled = True
                btnFinish.Enabled = False
            Case tpUsage.Name
                tabAllocate.SelectedTab = tpReason
                btnNext.Enabled = True
                btnPrevious.Enabled = True
                btnFinish.Enabled = False
        End Select
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The form closes only after validation passes and the save has run; on failure it stays open
    ''' with the message already shown.
    ''' </summary>
    Private Sub btnFinish_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFinish.Click
        If CanSave() Then
            Me.Save()
            Me.Close()
        End If
    End Sub

#Region " Button Mouse Events "
    Private Sub MultipleButtons_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.MouseEnter _
    , btnNext.MouseEnter, btnPrevious.MouseEnter, btnFinish.MouseEnter
        ' The sender is late-bound, so this works for any handled control that has a BackColor.
        sender.BackColor = Color.LightSteelBlue
    End Sub

    Private Sub MultipleButtons_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.MouseLeave _
    , btnNext.MouseLeave, btnPrevious.MouseLeave, btnFinish.MouseLeave
        sender.BackColor = Color.Silver
    End Sub

#End Region

    ''' <summary>
    ''' Shared by all five reason radios and keyed on the tag code. It runs only for the radio
    ''' becoming checked, not the one being unchecked. Replacing fields are cleared and disabled for
    ''' every reason except 2, and the withdrawal date is enabled only for reason 5.
    ''' </summary>
    Private Sub rdoReplacing_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdoEarning.CheckedChanged, rdoReplacing.CheckedChanged, rdoSecondCar.CheckedChanged _
    , rdoWithdraw.CheckedChanged, rdoNew.CheckedChanged
        Dim tRadioButton As RadioButton
        Dim iSelection As Object

        tRadioButton = CType(sender, RadioButton)
        If tRadioButton.Checked = True Then
            iSelection = tRadioButton.Tag

            Select Case iSelection
                Case 4 '"The employee has started to earn at the rate of £8,500 a year or more or has become a director"
                    'disable the tings
                    cboReplacing.Enabled = False
                    cboReplacing.Text = ""
                    lblReplacing.Enabled = False
                    dtpReplaced.Enabled = False
                    dtpReplaced.Text = ""
                    lblDateReplaced.Enabled = False

                    dtpDateWithdraw.Enabled = False
                    lblDateWithdraw.Enabled = False
                Case 2 ' "Replacing car provided with another car"
                    ' When editing a replacing allocation, the replacing fields keep whatever
                    ' state they already had, so the stored replaced car cannot be changed.
                    If bIsNew Then
                        cboReplacing.Enabled = True
                        lblReplacing.Enabled = True
                        dtpReplaced.Enabled = True
                        lblDateReplaced.Enabled = True
                    End If

                    dtpDateWithdraw.Enabled = False
                    lblDateWithdraw.Enabled = False
                Case 3 ' "Providing employee second or further car"
                    cboReplacing.Enabled = False
                    cboReplacing.Text = ""
                    lblReplacing.Enabled = False
                    dtpReplaced.Enabled = False
                    dtpReplaced.Text = ""
                    lblDateReplaced.Enabled = False

                    dtpDateWithdraw.Enabled = False
                    lblDateWithdraw.Enabled = False
                Case 5 'Withdrawing car and not replacing
                    cboReplacing.Enabled = False
                    cboReplacing.Text = ""
                    lblReplacing.Enabled = False
                    dtpReplaced.Enabled = False
                    dtpReplaced.Text = ""
                    lblDateReplaced.Enabled = False

                    dtpDateWithdraw.Enabled = True
                    lblDateWithdraw.Enabled = True
                Case 1
                    'first and only car
                    cboReplacing.Enabled = False
                    cboReplacing.Text = ""
                    lblReplacing.Enabled = False
                    dtpReplaced.Enabled = False
                    dtpReplaced.Text = ""
                    lblDateReplaced.Enabled = False

                    dtpDateWithdraw.Enabled = False
                    lblDateWithdraw.Enabled = False
            End Select


        End If
    End Sub

    Private Sub cboPrivateUse_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboPrivateUse.SelectedIndexChanged
        ' Index 1 ("Yes") times -1 gives -1, which CBool turns into True; index 0 gives False.
        SetPrivateUseOptions(CBool(sender.SelectedIndex * -1))
    End Sub

    ''' <summary>
    ''' Turning private use on clears the fuel withdrawn box, which raises its handler and disables
    ''' additional days and reinstatement. Disabling cboPayForFuel raises its EnabledChanged
    ''' handler, which disables the mileage band.
    ''' </summary>
    Private Sub SetPrivateUseOptions(ByVal PrivateUse As Boolean)
        lblPayForFuel.Enabled = PrivateUse
        cboPayForFuel.Enabled = PrivateUse

        If PrivateUse Then txtFuelWithdrawn.Text = ""
        txtFuelWithdrawn.Enabled = PrivateUse
        lblFuelWithdrawn.Enabled = PrivateUse
    End Sub

    ''' <summary>
    ''' Also handles EnabledChanged, so the mileage band follows the fuel combo whenever private use
    ''' is switched. Mileage is enabled only when the combo is enabled and "Yes" (index 1) is
    ''' selected.
    ''' </summary>
    Private Sub cboPayForFuel_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboPayForFuel.EnabledChanged, cboPayForFuel.SelectedIndexChanged
        If cboPayForFuel.Enabled Then
            SetPrivatePayOptions(sender.SelectedIndex = 1)
        Else
            SetPrivatePayOptions(False)
        End If
    End Sub

    Private Sub SetPrivatePayOptions(ByVal PrivateFuel As Boolean)
        lblMileage.Enabled = PrivateFuel
        cboMileage.Enabled = PrivateFuel
    End Sub

    ''' <summary>
    ''' Handles text, enabled, leave and validated events so the dependent fields always follow
    ''' whether a fuel withdrawal date is entered. Blanking the date clears additional days and the
    ''' reinstatement date as well as disabling them.
    ''' </summary>
    Private Sub txtFuelWithdrawn_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFuelWithdrawn.TextChanged, txtFuelWithdrawn.EnabledChanged, txtFuelWithdrawn.Leave, txtFuelWithdrawn.Validated
        If txtFuelWithdrawn.Text = "" Then
            lblAdditionalDays.Enabled = False
            txtAdditionalDays.Enabled = False
            txtAdditionalDays.Text = ""

            lblReinstated.Enabled = False
            dtpReinstated.Enabled = False
            dtpReinstated.Text = ""
        Else
            lblAdditionalDays.Enabled = True
            txtAdditionalDays.Enabled = True
            lblReinstated.Enabled = True
            dtpReinstated.Enabled = True
        End If

    End Sub

    Private Sub cboRegNo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboRegNo.SelectedIndexChanged
        Dim iCarId As Integer

        ' SelectedIndex is -1 after the list is cleared or nothing is chosen, and dtCars cannot be
        ' indexed then.
        If cboRegNo.SelectedIndex > -1 Then
            'pickup of the veh id - via dta table
            iCarId = CInt(dtCars.Rows(cboRegNo.SelectedIndex)("CarId"))
            'get the car and set the text of the labal for marketing
            cCar = cCars.GetCar(iCarId)
            If cCar IsNot Nothing Then lblMakeModel.Text = cCar.Make & " - " & cCar.Model
        End If
    End Sub

    ''' <summary>
    ''' Only dated entries ("reg Replaced-&lt;date&gt;") identify a past allocation. The text after
    ''' the dash is matched against the replaced car's withdrawal dates, and the match is shown in
    ''' dtpReplaced, whose change handler copies it into the availability box. Plain reg entries
    ''' change nothing here.
    ''' </summary>
    Private Sub cboReplacing_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboReplacing.SelectedIndexChanged
        Dim tAllocation As Allocation
        Dim sCarInfo As String = Convert.ToString(cboReplacing.SelectedItem)
        Dim sRegNo As String = ReplacingRegNo(sCarInfo)
        Dim sDateWithdrawn As String

        If sCarInfo.IndexOf(" Replaced-") <> -1 Then
            'there is a car there - get the id and them loop ttr -
            sDateWithdrawn = sCarInfo.Split("-")(1)
            cCarReplaced = cCars.GetCar(sRegNo)
            If cCarReplaced IsNot Nothing Then
                For Each tAllocation In cCarReplaced.CarAllocations
                    If tAllocation.DateWithdrawn = sDateWithdrawn Then
                        cAllocationReplaced = tAllocation
                        dtpReplaced.Text = cAllocationReplaced.DateWithdrawn
                        Exit For
                    End If
                Next
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns the reg part of a combo entry. Example: "AB1 Replaced-&lt;date&gt;" splits to "AB1
    ''' Replaced", loses "Replaced" and is trimmed to "AB1"; a plain "AB1" comes back unchanged.
    ''' Nothing (no selection) fails in the late-bound Split, and a single space is returned.
    ''' </summary>
    Private Function ReplacingRegNo(ByVal sCarInfo As Object) As String
        Dim sCarId As String
        Try
            sCarId = sCarInfo.Split("-")(0).Replace("Replaced", "").Trim
        Catch
            sCarId = " "
        End Try

        Return sCarId
    End Function

    ''' <summary>
    ''' Returns the text after the first dash, or "" when the entry has no dash (index 1 out of
    ''' range) or is Nothing.
    ''' </summary>
    Private Function ReplacingDate(ByVal sCarInfo As Object) As String
        Dim sCarDate As String

        Try
            sCarDate = sCarInfo.Split("-")(1)
        Catch
            sCarDate = ""
        End Try

        Return sCarDate
    End Function

    ''' <summary>
    ''' Finds the combo entry for a stored replaced reg. When the allocation id is found on that
    ''' car, the exact "reg Replaced-date" entry is required; otherwise the first entry whose reg
    ''' matches is taken. The local cCar shadows the field, so the form's selected car is not
    ''' touched.
    ''' </summary>
    Private Function ReplacingRegIndex(ByVal sCarReg As String, ByVal iAllocationid As Integer) As Integer
        'find index of selected through the reg and allocation id
        Dim iIndex As Integer = -1
        Dim bFound As Boolean = False
        Dim cCar As Car
        Dim tAlloc As Allocation

        'first get the car object which relates and then the allocation object
        cCar = cCars.GetCar(sCarReg)
        If cCar IsNot Nothing Then
            tAlloc = cCar.CarAllocations.GetAllocation(iAllocationid)


            If tAlloc IsNot Nothing Then
                'if we have an allocation it is related to the car and we are replacing so look for its entry
                For iIndex = 0 To cboReplacing.Items.Count - 1

                    If cboReplacing.Items(iIndex) = sCarReg & " Replaced-" & tAlloc.DateWithdrawn Then
                        bFound = True
                        Exit For
                    End If
                Next
            Else
                If sCarReg <> "" Then
                    For iIndex = 0 To cboReplacing.Items.Count - 1
                        If ReplacingRegNo(cboReplacing.Items(iIndex)) = sCarReg Then
                            bFound = True
                            Exit For
                        End If
                    Next
                End If
            End If

            ' A For loop that finishes without Exit For leaves iIndex at Items.Count, which is not
            ' a valid index, so it is reset to -1 when nothing matched.
            If bFound = False Then iIndex = -1
        End If

        Return iIndex
    End Function

    Private Sub dtpReplaced_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpReplaced.ValueChanged
        ' The replacement date becomes the date the new car was available, which Save stores as
        ' DateAvailable.
        txtDateAvail.Text = dtpReplaced.Value
    End Sub

    Private Sub txtContribution_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtContribution.TextChanged

    End Sub

    Private Sub txtSumPrivate_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSumPrivate.TextChanged

    End Sub

    Private Sub txtAccessories_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAccessories.TextChanged

    End Sub

    Private Sub tpEmployee_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tpEmployee.Click

    End Sub
End Class
