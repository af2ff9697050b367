''' <summary>
''' This is a three-page wizard: 1 employee and car, 2 reason (only for an existing allocation), 3
''' usage. Pages are hidden by removing them from tabAllocate.Controls, not by disabling them.
''' </summary>
Public Class frmAllocateCar

    Public Sub New()
        MyBase.New()

        InitializeComponent()

        ' DataPath is joined directly to the file names, so it must end with a path separator.
        ' Only cnCars is kept for the form's lifetime.
        Dim sSourcePath As String = Brarozo.Cyvovan.Common.Globals.DataPath
        sProviderCars = "Provider=Microsoft.Jet.OleDb.4.0;Data Source=" & sSourcePath & "p11d.mdb"
        sProviderClients = "Provider=Microsoft.Jet.OleDb.4.0;Data Source=" & sSourcePath & "centralDb.mdb"
        cnCars = New System.Data.OleDb.OleDbConnection(sProviderCars)
        dsCars = New DataSet()

    End Sub

#Region " Private Global Variables "

    ''' <summary>
    ''' The value is 1, 2 or 3, matching ShowPanel1 to ShowPanel3.
    ''' </summary>
    Private iCurrentPanel As Integer
    Private bExistingAllocation As Boolean
    Private cnCars As System.Data.OleDb.OleDbConnection
    Private oCarsUtils As New carsUtils
    Private dsCars As DataSet
    Private sProviderCars As String
    Private sProviderClients As String
    ''' <summary>
    ''' A value of -1 (from ShowForm) or 0 means no employee is chosen.
    ''' </summary>
    Private iClientId As Integer
    Private iCarsID As Integer
    ''' <summary>
    ''' A value of -1 loads every car.
    ''' </summary>
    Private iBusinessId As Integer
    ''' <summary>
    ''' The value is -1 when the form was not opened on an existing allocation.
    ''' </summary>
    Private iClientCarsId As Integer
    Private iTaxYear As Integer

#End Region
#Region " Private Form Control Events "

    Private Sub FrmAllocateCar_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click

        Me.Close()

    End Sub

    Private Sub btnNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNext.Click

        If iCurrentPanel = 1 Then

            If bExistingAllocation Then
                ShowPanel2()
            Else
                ShowPanel3()
            End If
        ElseIf iCurrentPanel = 2 Then
            ShowPanel3()
        End If
        ' This is set after ShowPanel2 or ShowPanel3 so that moving forward always allows going
        ' back.
        btnPrevious.Enabled = True

    End Sub

    Private Sub btnPrevious_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrevious.Click

        If iCurrentPanel = 2 Then
            ShowPanel1()
        ElseIf iCurrentPanel = 3 Then
            If bExistingAllocation Then
                ShowPanel2()
            Else
                ShowPanel1()
            End If
        End If
        ' This runs after ShowPanel1 or ShowPanel2, which disable Next. Going back means the
        ' selection was already accepted, so Next is re-enabled here.
        btnNext.Enabled = True

    End Sub

    ''' <summary>
    ''' Clicking a tab goes through the same panel setup, and False stops ShowPanelN from setting
    ''' SelectedTab again from inside this event.
    ''' </summary>
    Private Sub tabAllocate_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tabAllocate.SelectedIndexChanged

        If tabAllocate.SelectedTab.Name = tabEmployee.Name Then
            ShowPanel1(False)
        ElseIf tabAllocate.SelectedTab.Name = tabReason.Name Then
            ShowPanel2(False)
        Else
            ShowPanel3(False)
        End If
    End Sub

#End Region
#Region " Private Populate DropDowns "

    ''' <summary>
    ''' ClientCars is loaded in full because the selection checks look up open periods by car as
    ''' well as by client. The tables are loaded once in ShowForm and not refreshed. An iBusinessId
    ''' of -1 loads every car.
    ''' </summary>
    Private Sub PopulateDataSetCars()
        'populates all 3 tables used inside this routine; these tables are not persisted and as such will be filtered
        'in place rather then by reading the dataset

        Dim sSql As String
        'first add the clients to the dataset
        sSql = "SELECT ClientID, Name FROM Client ORDER BY Name"
        oCarsUtils.FillDataSet(cnCars, dsCars, "Client", sSql)
        'if the business Id has been filled out then filter by it else grab all cars
        If iBusinessId <> -1 Then
            sSql = "SELECT CarsId, RegNo, Make, Model FROM Cars WHERE BusinessId = " & iBusinessId & " ORDER BY RegNo"
        Else
            sSql = "SELECT CarsId, RegNo, Make, Model FROM Cars ORDER BY RegNo"
        End If
        oCarsUtils.FillDataSet(cnCars, dsCars, "Cars", sSql)
        'finally bring back any relevant ClientCars data
        sSql = "SELECT ClientCarsId, clientId, CarsId, dateWithdrawn, DateAvailable, CapitalContribution FROM ClientCars "
        oCarsUtils.FillDataSet(cnCars, dsCars, "ClientCars", sSql)

    End Sub

    Private Sub PopulateCboRegNo()

        Dim i As Integer
        cboRegNo.Items.Clear()
        For i = 0 To dsCars.Tables("Cars").Rows.Count - 1
            cboRegNo.Items.Add(dsCars.Tables("Cars").Rows(i).Item("RegNo").ToString())
        Next

    End Sub
    Private Sub PopulateFirstAvail()
        'if this is a replacement car then populate the first avail text box with the earlier date
        If iClientCarsId <> -1 Then
            Dim sFilter As String
            Dim drClientCars() As DataRow
            sFilter = "ClientCarsId = " & iClientCarsId
            drClientCars = dsCars.Tables("ClientCars").Select(sFilter)
            If drClientCars.Length > 0 Then
                ' The existing period's date and contribution prefill the usage page. When
                ' iClientCarsId is -1 both stay blank.
                If Not IsDBNull(drClientCars(0)("DateAvailable")) Then txtDateAvail.Text = drClientCars(0)("DateAvailable")
                If Not IsDBNull(drClientCars(0)("CapitalContribution")) Then txtContribution.Text = drClientCars(0)("CapitalContribution")
            End If
        End If
    End Sub

    Private Sub PopulateCboPaymentFreq()

        cboPaymentFreq.Items.Clear()
        ' The blank first entry is index 0 and means no frequency. IsValidRecord requires an index
        ' above 0 when a sum is entered, and InsertClientCars saves the index directly.
        cboPaymentFreq.Items.Add("")
        cboPaymentFreq.Items.Add("Weekly")
        cboPaymentFreq.Items.Add("Monthly")
        cboPaymentFreq.Items.Add("Quarterly")
        cboPaymentFreq.Items.Add("Yearly")
        cboPaymentFreq.SelectedIndex = 0

    End Sub

    Private Sub PopulateCboYesNo()

        cboPrivateUse.Items.Clear()
        ' No must stay at index 0 and Yes at index 1, because callers test SelectedIndex = 1 for
        ' yes. Setting index 0 raises cboPrivateUse_SelectedIndexChanged, which disables the fuel
        ' controls.
        cboPrivateUse.Items.Add("No")
        cboPrivateUse.Items.Add("Yes")
        cboPrivateUse.SelectedIndex = 0
        cboPayForFuel.Items.Clear()
        cboPayForFuel.Items.Add("No")
        ' There is no default selection here, so IsValidRecord forces an answer once private use
        ' is Yes.
        cboPayForFuel.Items.Add("Yes")

    End Sub

    Private Sub PopulateCboMileage()

        cboMileage.Items.Clear()
        cboMileage.Items.Add("Less then 2,500")
        cboMileage.Items.Add("2,500 to 17,999")
        cboMileage.Items.Add("18,000 or more")
        cboMileage.SelectedIndex = 0

    End Sub

#End Region
#Region " miscFormFunctions "
    ''' <summary>
    ''' This runs when either the reg number or txtClientId changes. Nothing happens until iClientId
    ''' is above 0 and a car is selected, and iClientId is read from txtClientId each time.
    ''' There are four outcomes: the car is open for this client (withdraw or earnings only), the
    ''' car is open for someone else (rejected), the client has other open cars (replace or second
    ''' car), or otherwise a new allocation without the reason page.
    ''' </summary>
    Private Sub cboClientCar_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboRegNo.SelectedIndexChanged, txtClientId.TextChanged
        'fires when either the vehicle registration or the client id has changed.
        'Only need to perform a check if both a client and a car have been selected
        Dim sFilter As String
        Dim drClientCars() As DataRow
        Dim drCars() As DataRow
        Dim i As Short
        Dim iReplacedCarsId As Integer
        Dim sRegNo As String
        Dim iTabIndex As Integer
        'first check that both the client and car are now selected 
        Integer.TryParse(txtClientId.Text.Trim(), iClientId)
        If iClientId > 0 And cboRegNo.SelectedIndex >= 0 Then
            ' so get the vehicle registration number
            iCarsID = GetCarsId(cboRegNo.Text.Trim())
            '********************************************************************************
            ' checks to see if the car has been allocated out to someone without reallocating the car back to the company
            '********************************************************************************
            sFilter = "CarsId = " & iCarsID & " AND dateWithdrawn IS NULL"
            drClientCars = dsCars.Tables("ClientCars").Select(sFilter)
            ' A car with any open period (dateWithdrawn null) counts as allocated, and only the
            ' first such row is compared with this client.
            If drClientCars.Length > 0 Then
                'this car is currently allocated (it has no withdrawn flag)
                '**************************************************************************************
                'checks to see if the client already has the same car for private use, 
                '*************************************************************************************
                If drClientCars(0)("ClientID") = iClientId Then
                    bExistingAllocation = True
                    ' GetChildIndex with False returns -1 instead of throwing when the page is not
                    ' in the tab control. Pages are hidden by removing them from
                    ' tabAllocate.Controls. Controls.Add appends, so a re-added page goes after
                    ' any pages still present.
                    iTabIndex = tabAllocate.Controls.GetChildIndex(tabReason, False)
                    If iTabIndex = -1 Then
                        tabAllocate.Controls.Add(tabReason)
                    End If
                    iTabIndex = tabAllocate.Controls.GetChildIndex(tabUsage, False)
                    If iTabIndex = -1 Then
                        tabAllocate.Controls.Remove(tabUsage)
                    End If
                    btnNext.Enabled = True
                    rdoWithdraw.Enabled = True
                    rdoEarning.Enabled = True
                    rdoReplacing.Enabled = False
                    rdoSecondCar.Enabled = False
                    rdoEarning.Checked = True
                Else
                    iTabIndex = tabAllocate.Controls.GetChildIndex(tabUsage, False)
                    If iTabIndex <> -1 Then
                        tabAllocate.Controls.Remove(tabUsage)
                    End If
                    btnNext.Enabled = False
                    ' Clearing the selection raises this handler again. With index -1 both checks
                    ' in it are skipped, so it does not recurse.
                    cboRegNo.SelectedIndex = -1
                    MessageBox.Show("The vehicle selected has already been allocated to another employee. Please select a different vehicle")
                    ShowPanel1()
                End If
            Else
                'now check to see if this client has any cars for private use
                sFilter = "ClientID = " & iClientId & " AND dateWithdrawn IS NULL"
                drClientCars = dsCars.Tables("ClientCars").Select(sFilter)
                If drClientCars.Length > 0 Then
                    bExistingAllocation = True
                    'this means that the client has allocated a car and the user must therefore be changing the car
                    'prepopulate the replacing combo
                    'user must make sure the tab page holding the usage data page is visible
                    iTabIndex = tabAllocate.Controls.GetChildIndex(tabUsage, False)
                    If iTabIndex = -1 Then
                        tabAllocate.Controls.Add(tabUsage)
                    End If
                    btnNext.Enabled = True
                    rdoWithdraw.Enabled = False
                    rdoEarning.Enabled = False
                    rdoReplacing.Enabled = True
                    rdoSecondCar.Enabled = True
                    rdoReplacing.Checked = True
                    cboReplacing.Items.Clear()
                    For i = 0 To drClientCars.Length - 1
                        iReplacedCarsId = drClientCars(i)("CarsId")
                        'have to grab the reg number from the clientcars table
                        sRegNo = GetCarsRegNo(iReplacedCarsId)
                        ' Cars may be limited to one business in PopulateDataSetCars, so a car
                        ' with no row in the loaded Cars table gets an empty reg number here and
                        ' is left out of the list.
                        If sRegNo <> "" Then
                            cboReplacing.Items.Add(sRegNo)
                        End If
                    Next
                Else
                    'make sure that both ppages are visible and flag it as a new client car record
                    bExistingAllocation = False
                    ' A brand-new allocation skips the reason page, so Next goes straight from the
                    ' employee page to usage.
                    iTabIndex = tabAllocate.Controls.GetChildIndex(tabReason, False)
                    If iTabIndex <> -1 Then
                        tabAllocate.Controls.Remove(tabReason)
                    End If
                    iTabIndex = tabAllocate.Controls.GetChildIndex(tabUsage, False)
                    If iTabIndex = -1 Then
                        tabAllocate.Controls.Add(tabUsage)
                    End If
                    btnNext.Enabled = True
                End If
            End If
        End If


        If cboRegNo.SelectedIndex >= 0 Then
            sFilter = "CarsId = " & GetCarsId(cboRegNo.Text.Trim())
            drCars = dsCars.Tables("Cars").Select(sFilter)
            If drCars.Length > 0 Then
                lblMakeModel.Text = drCars(0)("Make").ToString() & " " & drCars(0)("Model").ToString()
            Else
                lblMakeModel.Text = ""
            End If

        End If

    End Sub

    Private Sub txtContribution_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles txtContribution.Leave, txtSumPrivate.Leave

        ' This handler is shared by both amount boxes. Text that Val cannot read becomes a zero
        ' amount, and Format "C" uses the current culture's symbol and decimals.
        Dim txt As TextBox = sender
        With txt
            Dim sVal As String = oCarsUtils.RemoveCurrencyFormat(.Text)
            .Text = Format(Val(sVal), "C")
            'if the code path gets here then it is a summary for private use
            If txt Is txtSumPrivate Then
                ' A positive private sum enables the frequency choice and moves focus there.
                If Val(sVal) > 0 Then
                    cboPaymentFreq.Enabled = True
                    lblPaymentFreq.Enabled = True
                    cboPaymentFreq.Focus()
                End If
            End If

        End With

    End Sub

    ''' <summary>
    ''' Index 1 is Yes. Choosing Yes re-runs the estimate each time, using the iCarsID set by the
    ''' last employee and car check.
    ''' </summary>
    Private Sub cboPrivateUse_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cboPrivateUse.SelectedIndexChanged

        If cboPrivateUse.SelectedIndex = 1 Then
            'the user has said that the car is available for private use. Hence set the periphial controls to be accessible
            cboPayForFuel.Enabled = True
            lblPayForFuel.Enabled = True
            txtSumPrivate.Enabled = True
            lblSumPrivate.Enabled = True
            cboPaymentFreq.Enabled = True
            lblPaymentFreq.Enabled = True
            ' The zero default applies only when the box is empty, and the calculation below may
            ' overwrite it.
            If txtSumPrivate.Text.Trim() = "" Then txtSumPrivate.Text = Format(0, "C")
            '************************************************************************************
            '   start of work to populate Q8 box
            CalculateFuelBenefitCharge(iClientId, iCarsID)
            '************************************************************************************
        Else
            'the user has said that the car is not available for private use. Hence set tthe periphial controls to be inaccessible
            cboPayForFuel.Enabled = False
            lblPayForFuel.Enabled = False
            txtSumPrivate.Enabled = False
            lblSumPrivate.Enabled = False
            cboPaymentFreq.Enabled = False
            lblPaymentFreq.Enabled = False
        End If

    End Sub
    ''' <summary>
    ''' The estimate is written into txtSumPrivate as "£" followed by the raw Double, with no
    ''' rounding or currency formatting. All percentages apply to the fixed dCarCost of 14400.
    ''' </summary>
    Private Sub CalculateFuelBenefitCharge(ByVal iClientId As Integer, ByVal iCarsId As Integer)

        'Context: This function calculates the amount of fuel benefit to be added to the car and fuel benefit just entered
        'since it was decided to add this module to the wizard so that an accurate figure for the fuel benefit became available
        'Requirements: it is assumed that the car benefits for the selected vehicle have already been entered for if not, 
        'there is no fuel benefit charge record
        'Method: this entails taking the vehicles cost, CO2 figure and fuel type and rate band the vehicle according
        'to taxation regulation and use this to determine the fuel benefit charge. At the moment it is assumed that no
        'unavoidable business travel have been added

        Dim cmdReader As Data.OleDb.OleDbDataReader
        Dim cmdVehicle As Data.OleDb.OleDbCommand
        Dim sSql As String
        Dim iEngineCube, iCo2Emission, ipercentageEngineCub, iPercentageCo2, ixBusinessMileage, iCode, iRoundedNem, iTotalFBC, iTotalCarBen As Integer
        Dim dPercentageBand, dPercentageBand2, dFuelBenefitCharge2, dMultiplyFactor, dFuel, dOriginalList, dAccessories, dTotalListPrice, dadditionalFuel As Double
        Dim x, dFBSupplementQ8, dFBSupplementQ6, dFBSupplementReplace, dFBSupplementHybrid, dFBSupplementHybridElectric As Double
        Dim dCheck, d98Check, dSwitch, dElectric, dHproducer, dDistance, dEthanol As Double
        Dim dFuelBenefitCharge, dFuelBenefitChargeStart, dFuelBenefitChargeNEM As Double
        Dim dtRegistrationDate As Date
        Dim sFuelType As String
        Dim reports As Brarozo.Cyvovan.Reports.cReports
        Dim dCarCost As Double = 14400
        Dim dReplacementCO2 As Double = 0
        dFuelBenefitCharge = 0
        Try
            ' The connection is opened only if needed, and Finally closes it on every path,
            ' including errors.
            If cnCars.State <> ConnectionState.Open Then cnCars.Open()

            'first determine whether the vehicle is being added via the addpending function or not
            sSql = "SELECT CO2Emmission, EngineSize, FuelType, DateFirstRegistered FROM Cars " _
            & "WHERE CarsId=" & iCarsId

            'For the select query, CmdCars will be used to fetch the car details
            cmdVehicle = New Data.OleDb.OleDbCommand(sSql, cnCars)

            cmdReader = cmdVehicle.ExecuteReader()
            ' One row per CarsId is expected. With no car chosen the id is 0 or -1, no row comes
            ' back, and txtSumPrivate keeps its current text.
            While cmdReader.Read()
                If cmdReader("EngineSize") IsNot DBNull.Value Then iEngineCube = Val(cmdReader("EngineSize")) Else iEngineCube = 0
                ' A missing registration date becomes 1/1/1900, which sends the car to the
                ' engine-size bands at the end.
                If Not cmdReader("dateFirstRegistered") Is DBNull.Value Then dtRegistrationDate = CType(cmdReader("dateFirstRegistered"), Date) Else dtRegistrationDate = #1/1/1900#
                If Not cmdReader("CO2Emmission") Is DBNull.Value Then iCo2Emission = CInt(cmdReader("CO2Emmission")) Else iCo2Emission = 0
                ' CStr throws on a null FuelType; the Catch below reports it and Finally still
                ' closes the connection. The date tests that follow compare against string
                ' literals converted with the current culture, so they expect day/month/year
                ' order.
                sFuelType = CStr(cmdReader("FuelType"))
                'the car is registered after the def EU date and has a co2 value then use the following
                If dtRegistrationDate >= "31/7/2001" And iCo2Emission > 0 Then
                    'the purpose of this first bit of code is to round the co2 value to an even number to fetch the percentage band
                    iCode = iCo2Emission Mod 5

                    If iCode > 0 Then
                        iCo2Emission = iCo2Emission - iCode
                    End If

                    dReplacementCO2 = iCo2Emission
                    'the next bit sets the min and max values for the co2 calculations
                    If iCo2Emission < 165 Then
                        iCo2Emission = 165
                    ElseIf iCo2Emission > 265 Then
                        iCo2Emission = 265
                    End If

                    reports = New Brarozo.Cyvovan.Reports.cReports(iTaxYear)
                    iPercentageCo2 = reports.GetCarBenefitPercentageWithCO2(Short.Parse(iCo2Emission), sFuelType.Trim)
                    'the next bit of code fetches the following constants to be used in the price cap and add cost charge algorithm
                    'first percentage banding 1 applies to non dual fuels only
                    If InStr("BCHLP", sFuelType.Trim) <> 0 Then
                        dPercentageBand = iPercentageCo2
                        dFuel = dCarCost * (dPercentageBand / 100)
                        txtSumPrivate.Text = "£" & dFuel
                    ElseIf InStr("D", sFuelType.Trim) <> 0 Then
                        dPercentageBand2 = iPercentageCo2
                        dFuel = dCarCost * (dPercentageBand2 / 100)
                        txtSumPrivate.Text = "£" & dFuel
                    End If
                    'now get the various add costs
                    If InStr("H", sFuelType.Trim) <> 0 Then
                        dFBSupplementHybrid = dCarCost * 0.02
                    ElseIf InStr("BC", sFuelType.Trim) <> 0 Then
                        dFBSupplementHybridElectric = dCarCost * 0.01
                    End If

                    'now check if the vehicle is a dual fuel or not and if so perform the ACC VS PC cals
                    If InStr("BH", sFuelType.Trim) <> 0 Then
                        If iCo2Emission > 145 Then
                            dFuelBenefitCharge = dFBSupplementQ8 + dFBSupplementHybridElectric
                        Else
                            'the line below fetches the difference between the co2 figure and the Redfence figure
                            iRoundedNem = 165 - iCo2Emission
                            'yet another rounding figure
                            dFuelBenefitChargeStart = iRoundedNem / 20
                            dFuelBenefitChargeStart = Math.Round(dFuelBenefitChargeStart, 2)
                            'the next line of code is the amount that needs to be deducted from the car's list price to find
                            'the fuel benefit charge
                            iTotalFBC = CInt(iRoundedNem / 20)
                            dFuelBenefitChargeNEM = (iTotalFBC / 100) * dCarCost
                        End If
                    End If


                    ' This runs after the percentage branches, so for these fuel types its text
                    ' replaces the one written above.
                    If InStr("HB", sFuelType.Trim) <> 0 Then
                        'calculate the fuel benefit charge (percentage fbc)
                        dFuelBenefitCharge = dFBSupplementQ8 + dFBSupplementHybridElectric + dFuelBenefitChargeNEM
                        'calculate the car benefit less calculated fuel benefit (percentage fbc)
                        dTotalListPrice = dOriginalList + dAccessories - dFuelBenefitCharge
                        txtSumPrivate.Text = "£" & dTotalListPrice
                    End If

                ElseIf dtRegistrationDate >= "06/4/1998" And iCo2Emission = 0 Then
                    reports = New Brarozo.Cyvovan.Reports.cReports(iTaxYear)
                    iPercentageCo2 = reports.GetCarBenefitPercentageNoCO2(iEngineCube, sFuelType.Trim)
                    'first percentage banding 1 applies to non dual fuels only
                    If InStr("BCHLP", sFuelType.Trim) <> 0 Then
                        dPercentageBand = (iPercentageCo2 / 100) * dCarCost
                    ElseIf InStr("D", sFuelType.Trim) <> 0 Then
                        dPercentageBand2 = (iPercentageCo2 / 100) * dCarCost
                    ElseIf InStr("E", sFuelType.Trim) <> 0 Then
                        'special case for electric vehicles
                        dElectric = dCarCost * 0.15
                    End If

                    If InStr("E", sFuelType.Trim) <> 0 Then
                        dSwitch = dCarCost * 0.06
                    ElseIf InStr("H", sFuelType.Trim) <> 0 Then
                        dHproducer = dCarCost * 0.02
                    ElseIf InStr("BC", sFuelType.Trim) <> 0 Then
                        dDistance = dCarCost * 0.01
                    End If
                    '*************************************************************************
                    '*** The next line of code adds the percentage fbc and price cap 
                    '*** and subtracts the add cost results and assigns the
                    '*** total to the final fbc. This value is not rounded but closer to the DOS 
                    '*** result than rounding to the nearest penny and for more accurate results
                    '*** It is assumed that this change is OK by BRAROZO
                    '*************************************************************************
                    dFuelBenefitCharge = dPercentageBand + dPercentageBand2 + dElectric - (dSwitch + dHproducer + dDistance)
                    txtSumPrivate.Text = "£" & dFuelBenefitCharge
                Else
                    ' This branch covers every other case. A missing engine size counts as 0 and
                    ' takes the 32 percent rate. For 1600 cc the result is 14400 * 0.22 = 3168.
                    If iEngineCube = 0 Then
                        dEthanol = dCarCost * 0.32
                        txtSumPrivate.Text = "£" & dEthanol
                    Else
                        If iEngineCube <= 1400 Then
                            dCheck = dCarCost * 0.15
                            txtSumPrivate.Text = "£" & dCheck
                        ElseIf iEngineCube <= 2000 Then
                            d98Check = dCarCost * 0.22
                            txtSumPrivate.Text = "£" & d98Check
                        Else
                            dEthanol = dCarCost * 0.32
                            txtSumPrivate.Text = "£" & dEthanol
                        End If
                    End If
                End If
            End While

        Catch ex As Exception
            MsgBox("Error in GenerateWS2: " & ex.Message)
        Finally
            cnCars.Close()
        End Try
    End Sub
    Private Sub rdoReplacing_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rdoReplacing.CheckedChanged

        If rdoReplacing.Checked Then
            'the first radio,so activate the combobox and the datetimepicker
            lblReplacing.Enabled = True
            cboReplacing.Enabled = True
            lblDateReplaced.Enabled = True
            dtpReplaced.Enabled = True
            ' The first replaced car is picked so cboReplacing.Text is set when InsertClientCars
            ' looks it up.
            If cboReplacing.Items.Count > 0 Then cboReplacing.SelectedIndex = 0
        Else
            lblReplacing.Enabled = False
            cboReplacing.Enabled = False
            lblDateReplaced.Enabled = False
            dtpReplaced.Enabled = False
        End If

    End Sub

    Private Sub rdoWithdraw_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rdoWithdraw.CheckedChanged
        Dim iTabIndex As Integer
        ' A withdrawal ends on the reason page: usage is removed and Finish replaces Next.
        If rdoWithdraw.Checked Then
            'second radio button therefore show the datetimepicker
            dtpDateWithdraw.Enabled = True
            lblDateWithdraw.Enabled = True
            btnNext.Enabled = False
            btnFinish.Enabled = True
            iTabIndex = tabAllocate.Controls.GetChildIndex(tabUsage, False)
            If iTabIndex <> -1 Then
                tabAllocate.Controls.Remove(tabUsage)
            End If
        Else
            'user is moving to the third tab but the allocated car details should have been entered.
            'display the controls on the third tab deactivating the controls on the button not including the date picker
            lblDateWithdraw.Enabled = False
            dtpDateWithdraw.Enabled = False
            btnFinish.Enabled = False
            btnNext.Enabled = True
            iTabIndex = tabAllocate.Controls.GetChildIndex(tabUsage, False)
            If iTabIndex = -1 Then
                tabAllocate.Controls.Add(tabUsage)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Finish on page 1 does nothing. On page 2 it saves only a withdrawal, and on page 3 only
    ''' after IsValidRecord passes.
    ''' </summary>
    Private Sub btnFinish_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnFinish.Click

        ' insert code calls
        If iCurrentPanel = 2 Then
            If rdoWithdraw.Checked Then
                InsertClientCars()
            End If
        ElseIf iCurrentPanel = 3 Then
            If IsValidRecord() Then
                InsertClientCars()
            End If
        End If

    End Sub

#End Region
#Region " Private Functions "

    Private Function IsValidRecord() As Boolean

        'checks the contents of the user remit to determine that the user isn't trying to add in garbage.
        'to do this, it checks the dependant dropdowns: PayFuelCobo to ensure that a value is highlighted
        'TxtSumPrivare to ensure that if a number is present, it is a currency value.
        'The user will be prompted to correct the failure and the focus will be set to the failed control. 
        'In the case of errors in the currency prove TxtSumPrivate, it is assumed that the user will enter
        'this value though as mentioned, its not mandatory

        Dim sError As String
        Dim bStatus As Boolean = False
        'first check the cboUseForPrivate and cboPayForFuel combo pair as they are relative to eachother
        If cboPrivateUse.SelectedIndex = 1 Then
            'so private use for car has been selected; ensure that the pay for fuel combo has been selected
            If cboPayForFuel.SelectedIndex >= 0 Then
                bStatus = True
            Else
                sError = "Private use of the vehicle by the employee "
                sError &= "has been selected. Please select if the employee must pay for all fuel"
                MessageBox.Show(sError)
                cboPayForFuel.Focus()
                bStatus = False
            End If
        Else
            'have not selected private use therefore have completed this control pairs successfully
            bStatus = True
        End If

        'now if the process gets to this point then check the contents of the price entered for private use
        If bStatus Then
            Dim sVal As String = oCarsUtils.RemoveCurrencyFormat(txtSumPrivate.Text.Trim())
            ' A blank sum counts as 0 and needs no frequency.
            If Val(sVal) > 0 Then
                If cboPaymentFreq.SelectedIndex > 0 Then
                    bStatus = True
                Else
                    MessageBox.Show("Please select the frequency for private use payments")
                    cboPaymentFreq.Focus()
                    bStatus = False
                End If
            End If
        End If

        IsValidRecord = bStatus
    End Function

    ''' <summary>
    ''' This saves by the checked reason: 2 replacing, 3 second car, 4 earnings, 5 withdrawal, and 1
    ''' when none is checked. Types 4 and 5 only update the existing ClientCars row, while 1, 2 and
    ''' 3 insert a new one. The form closes afterwards whatever the outcome, so the cached tables
    ''' are never reused after a save.
    ''' </summary>
    Private Sub InsertClientCars()

        Dim bPrivate, bFuel As Boolean
        Dim iCarId, iTaxId, iMileageId As Integer
        Dim iClientCarPeriodId As Integer
        Dim iRecType As Short
        Dim iPaymentFreq As Short
        Dim sDateAvailable, sContributionValue, sPrivateSumValue, sInsertSql As String
        Dim iClient As Integer
        Dim sReplacing As String
        Dim dtTmp As Date
        Dim iInsertRecord As Integer

        'determine what type of record insert needs to follow
        If rdoReplacing.Checked Then
            iRecType = 2
        ElseIf rdoSecondCar.Checked Then
            iRecType = 3
        ElseIf rdoEarning.Checked Then
            iRecType = 4
        ElseIf rdoWithdraw.Checked Then
            iRecType = 5
        Else
            iRecType = 1
        End If

        ' CType throws if txtClientId is blank or not a number, and nothing in this method catches
        ' it.
        iClient = CType(txtClientId.Text, Integer)
        iCarId = GetCarsId(cboRegNo.Text.Trim())
        ' Replacing both closes the old period here and inserts a new row below, so the user sees
        ' two messages.
        If iRecType = 2 Or iRecType = 5 Then
            'ammend the privacar record with the date the car is no longer avaialable
            If iRecType = 2 Then
                dtTmp = dtpReplaced.Value
                sDateAvailable = dtTmp.ToShortDateString()
                'if the vehicle is being replaced then first get the Id of the car being replaced
                iTaxId = GetCarsId(cboReplacing.Text.Trim())
                'then having found out thids, go on to find the corresponding record in the client cars table for this client
                iClientCarPeriodId = GetClientCarsId(iClient, iTaxId)
                ' The replaced car's old row gets RecordType 6, and the new row inserted below
                ' gets 2.
                iInsertRecord = 6
                sInsertSql = "UPDATE clientCars SET DateWithdrawn = """ & dtTmp.ToShortDateString() _
                                        & """, RecordType = """ & iInsertRecord _
                                        & """ WHERE clientCarsID = " & iClientCarPeriodId
            Else

                'grab the withdrawal date from the withdrawal date picker
                dtTmp = dtpDateWithdraw.Value
                sDateAvailable = dtTmp.ToShortDateString()
                ' If no row matches, GetClientCarsId gives -1 and the UPDATE matches no row.
                iClientCarPeriodId = GetClientCarsId(iClient, iCarId)
                sInsertSql = "UPDATE clientCars SET DateWithdrawn = """ & dtTmp.ToShortDateString() _
                 & """, RecordType = """ & iRecType _
                 & """ WHERE clientCarsID = " & iClientCarPeriodId
            End If

            iInsertRecord = oCarsUtils.ExecuteSql(sInsertSql, cnCars)
            If iInsertRecord > 0 Then
                MsgBox("Added car allocation")
            Else
                MsgBox("Unable to add car allocation")
            End If
        End If

        'if this is an earning qualification then only update the clientcars record and do not insert a replacement car record
        If iRecType = 4 Then
            ' An earnings qualification only re-tags the existing period for this client and car;
            ' no new row is added.
            iClientCarPeriodId = GetClientCarsId(iClient, iCarId)
            sInsertSql = "UPDATE clientCars SET RecordType = """ & iRecType _
             & """ WHERE clientCarsID = " & iClientCarPeriodId
            If oCarsUtils.ExecuteSql(sInsertSql, cnCars) > 0 Then
                MsgBox("Added car allocation")
            Else
                MsgBox("Unable to add car allocation")
            End If
        End If

        If iRecType <> 5 And iRecType <> 4 Then
            'get the option chosen for for the replaced car
            If iRecType = 2 Then
                sReplacing = cboReplacing.Text
            Else
                ' A single space marks no replaced car, and the SQL building below compares
                ' against exactly " ".
                sReplacing = " "
            End If

            'First get the other 'replacing' control contents
            sDateAvailable = txtDateAvail.Text
            ' This is stored as index plus one, so yearlyMileage is 1, 2 or 3 in list order.
            ' Reordering PopulateCboMileage changes what stored values mean.
            iMileageId = cboMileage.SelectedIndex + 1
            sContributionValue = oCarsUtils.RemoveCurrencyFormat(txtContribution.Text.Trim())
            sPrivateSumValue = oCarsUtils.RemoveCurrencyFormat(txtSumPrivate.Text.Trim())
            ' The index is stored as is: 0 for the blank entry, then 1 Weekly through 4 Yearly,
            ' following PopulateCboPaymentFreq.
            iPaymentFreq = cboPaymentFreq.SelectedIndex
            If cboPrivateUse.SelectedIndex = 1 Then
                bPrivate = True
            Else
                bPrivate = False
            End If

            If cboPayForFuel.SelectedIndex = 1 Then
                bFuel = True
            Else
                bFuel = False
            End If

            'construct the insert statement
            sInsertSql = "INSERT INTO clientCars (ClientID, CarsId "
            ' The column list and the values must stay in the same order, and the optional
            ' dateAvailable and ReplacingRegNo are added at matching points in both.
            If Len(sDateAvailable) > 0 Then
                'dont want to add any date if no date has been entered. This isnt mchanged by the default date on the dtp.
                sInsertSql &= ", dateAvailable "
            End If

            sInsertSql &= ", recordType, yearlyMileage, capitalContribution " _
                 & ", privateUse, PrivateUseSum, privateFrequency , privateUseFuel "

            If sReplacing <> " " Then sInsertSql &= ", ReplacingRegNo "
            sInsertSql &= ") VALUES (" & iClient & ", " & iCarId & ""
            If Len(sDateAvailable) > 0 Then
                ' CDate parses with the current culture and throws on text it cannot read, and
                ' this runs before the Try below.
                dtTmp = CDate(sDateAvailable)
                sInsertSql &= ", """ & dtTmp.ToShortDateString() & """"
            End If

            'Now add the rest of the fields ready to insert
            sInsertSql &= ", " & iRecType & ", " & iMileageId & ", " & Val(sContributionValue) & ", " & bPrivate & ", " & Val(sPrivateSumValue) _
            & ", " & iPaymentFreq & ", " & bFuel
            ' Double quotes are doubled so the reg number stays inside its quoted literal.
            If sReplacing <> " " Then sInsertSql &= ", """ & sReplacing.Replace("""", """""") & """"
            sInsertSql &= ")"

            'now run the insert query
            Try
                iInsertRecord = oCarsUtils.ExecuteSql(sInsertSql, cnCars)
                If iInsertRecord > 0 Then
                    MsgBox("Added car allocation")
                Else
                    MsgBox("Unable to add car allocation")
                End If
            Catch ex As Exception
                MsgBox("Updating Car allocation failed: " & ex.Message)
            End Try
        End If
        'and finally close the form
        Me.Close()

    End Sub

    Private Function GetCarsId(ByRef _sRegNo As String) As Integer

        Dim sFilter As String
        Dim drCars() As DataRow

        ' Single quotes are doubled for the DataTable.Select expression. This returns -1 when the
        ' reg number is not in the loaded Cars table, and with duplicates the first row wins.
        sFilter = "RegNo = '" & _sRegNo.Trim().Replace("'", "''") & "'"
        drCars = dsCars.Tables("Cars").Select(sFilter)
        If drCars.Length = 0 Then
            GetCarsId = -1
        Else
            GetCarsId = drCars(0)("CarsId")
        End If
    End Function
    Private Function GetClientCarsId(ByRef _iClientId As Integer, ByVal _iCarsId As Integer)

        Dim sFilter As String
        Dim drCars() As DataRow

        ' This returns the first open ClientCars row for the pair (dateWithdrawn null), or -1 when
        ' there is none. ClientCars is loaded without ORDER BY, so with several periods the row chosen
        ' follows load order.
        sFilter = "ClientID = " & _iClientId & " AND CarsId = " & _iCarsId & " AND dateWithdrawn IS NULL"
        drCars = dsCars.Tables("ClientCars").Select(sFilter)
        If drCars.Length = 0 Then
            GetClientCarsId = -1
        Else
            GetClientCarsId = drCars(0)("ClientCarsId")
        End If

    End Function

    ''' <summary>
    ''' With _iCarsId = -1 the car is found through _iClientCarsId first. The parameter is ByRef, so
    ''' the resolved id is written back to a variable the caller passes.
    ''' </summary>
    Private Function GetCarsRegNo(ByRef _iCarsId As Integer, Optional ByVal _iClientCarsId As Integer = -1) As String

        Dim sFilter As String
        Dim drTemp() As DataRow
        If _iCarsId = -1 Then
            sFilter = "ClientCarsId = " & _iClientCarsId
            drTemp = dsCars.Tables("ClientCars").Select(sFilter)
            If drTemp.Length = 0 Then
                _iCarsId = -1
            Else
                _iCarsId = drTemp(0)("CarsId")
            End If
        End If

        sFilter = "CarsId = " & _iCarsId
        drTemp = dsCars.Tables("Cars").Select(sFilter)
        If drTemp.Length = 0 Then
            GetCarsRegNo = ""
        Else
            GetCarsRegNo = drTemp(0)("RegNo")
        End If

    End Function
#End Region
#Region " Private Panel Display Functions "
    ''' <summary>
    ''' Next and Finish start disabled, and cboClientCar_SelectedIndexChanged enables Next once the
    ''' employee and car pass its check. The usage page is restored in case a withdrawal removed it.
    ''' </summary>
    Private Sub ShowPanel1(Optional ByVal bSetTab As Boolean = True)
        Dim iTabIndex As Integer
        If bSetTab Then tabAllocate.SelectedTab = tabEmployee
        iCurrentPanel = 1
        btnPrevious.Enabled = False
        iTabIndex = tabAllocate.Controls.GetChildIndex(tabUsage, False)
        If iTabIndex = -1 Then
            tabAllocate.Controls.Add(tabUsage)
        End If
        btnNext.Enabled = False
        btnFinish.Enabled = False
    End Sub

    Private Sub ShowPanel2(Optional ByVal bSetTab As Boolean = True)
        Dim iTabIndex As Integer
        If bSetTab Then tabAllocate.SelectedTab = tabReason
        iCurrentPanel = 2
        ' This is kept in step with rdoWithdraw_CheckedChanged, where a withdrawal hides usage and
        ' finishes on this page.
        If rdoWithdraw.Checked Then
            iTabIndex = tabAllocate.Controls.GetChildIndex(tabUsage, False)
            If iTabIndex <> -1 Then
                tabAllocate.Controls.Remove(tabUsage)
            End If
            btnNext.Enabled = False
            btnFinish.Enabled = True
        Else
            iTabIndex = tabAllocate.Controls.GetChildIndex(tabUsage, False)
            If iTabIndex = -1 Then
                tabAllocate.Controls.Add(tabUsage)
            End If
            btnNext.Enabled = True
            btnFinish.Enabled = False
        End If
        btnPrevious.Enabled = True
    End Sub

    Private Sub ShowPanel3(Optional ByVal bSetTab As Boolean = True)
        Dim iTmp As Integer
        If bSetTab Then tabAllocate.SelectedTab = tabUsage
        iCurrentPanel = 3
        btnNext.Enabled = False
        btnPrevious.Enabled = True
        ' Finish needs a chosen car and a numeric client id, since InsertClientCars resolves them
        ' from cboRegNo and txtClientId.
        If cboRegNo.SelectedIndex >= 0 AndAlso Integer.TryParse(txtClientId.Text.Trim(), iTmp) Then
            btnFinish.Enabled = True
        Else
            btnFinish.Enabled = False
        End If

    End Sub
#End Region
#Region " Public Procedures "

    Public Sub ShowForm(Optional ByRef _iClientCarsId As Integer = -1, Optional ByRef _iClientId As Integer = -1, Optional ByRef _iCarsId As Integer = -1, Optional ByRef _iBusinessId As Integer = -1, Optional ByRef _iTaxYear As Integer = -1)

        ' iClientId is set here, and the selection check refreshes it from txtClientId.Text when
        ' that is assigned further down.
        iClientId = _iClientId
        iBusinessId = _iBusinessId
        iClientCarsId = _iClientCarsId
        iTaxYear = _iTaxYear

        PopulateDataSetCars()
        PopulateCboRegNo()
        PopulateCboPaymentFreq()
        PopulateCboYesNo()
        PopulateCboMileage()
        PopulateFirstAvail()
        ' ShowPanel1 runs before the client and car are filled in below. Setting txtClientId.Text
        ' and cboRegNo.SelectedItem raises cboClientCar_SelectedIndexChanged, which may enable
        ' Next, and calling ShowPanel1 afterwards would disable it again.
        ShowPanel1()

        If iClientId <> -1 Then
            Dim sClient As String = GetClientName(_iClientId)
            If sClient <> "" Then
                txtClient.Text = sClient
                txtClientId.Text = iClientId
            End If
        End If
        If _iCarsId <> -1 Then
            Dim sRegNo As String = GetCarsRegNo(_iCarsId)
            If sRegNo <> "" Then cboRegNo.SelectedItem = sRegNo
        End If
        'fianlly show the form
        Me.ShowDialog()
    End Sub

#End Region

    Private Sub btnClient_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnClient.Click

        Dim iResult As Integer
        Dim sClientName As String
        Dim oClient As New Brarozo.Cyvovan.ClientMaintenance.objClientMaintenance

        ' A result of 0 is treated as no selection and leaves the fields unchanged.
        iResult = oClient.ClientSelect(sClientName)
        If iResult <> 0 Then
            txtClientId.Text = iResult.ToString
            txtClient.Text = sClientName
            iClientId = iResult
        End If

    End Sub
    Private Function GetClientName(ByRef _iClientId As Integer) As String

        Dim cmdClient As Data.OleDb.OleDbCommand
        Dim cnClient As Data.OleDb.OleDbConnection
        Dim sSql As String
        Dim dtrClient As Data.OleDb.OleDbDataReader
        Dim sHold As String

        sSql = "SELECT firstName, surname FROM clientData WHERE clientId = " & _iClientId
        cnClient = New Data.OleDb.OleDbConnection(sProviderClients)
        cmdClient = New Data.OleDb.OleDbCommand(sSql, cnClient)
        cmdClient.CommandType = CommandType.Text

        If cnCars.State <> ConnectionState.Open Then cnClient.Open()

        ' CloseConnection ties cnClient to the reader, so closing the reader also closes it. This
        ' reads from centralDb.mdb, not p11d.mdb.
        dtrClient = cmdClient.ExecuteReader(CommandBehavior.CloseConnection)

        If dtrClient.Read() Then
            sHold = CStr(dtrClient("firstName") & " " & dtrClient("surname"))
        Else
            sHold = ""
        End If

        dtrClient.Close()
        cnClient.Close()

        dtrClient = Nothing
        cmdClient = Nothing
        cnClient = Nothing
        Return (sHold)

    End Function

    Private Sub txtClientId_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles txtClientId.Leave

        Dim oClients As Brarozo.Cyvovan.ClientMaintenance.objClientMaintenance
        Dim sClientName As String
        Dim sAddress1 As String
        Dim sAddress2 As String
        Dim sSurname As String
        Dim sInitials As String
        Dim sPostCode As String
        Dim iId As Integer

        If Me.txtClientId.Text <> "" Then
            oClients = New Brarozo.Cyvovan.ClientMaintenance.objClientMaintenance()

            If Integer.TryParse(txtClientId.Text.Trim(), iId) Then
                oClients.GetClientDetails(iId, sSurname, sInitials, sAddress1, _
                                          sClientName, sAddress2, sPostCode)
            End If

            ' Comparing a String with Nothing is also true for an empty string, so a blank name
            ' counts as not found. A non-numeric id is also reported as not found.
            If sClientName <> Nothing Then
                Me.txtClient.Text = sClientName
            Else
                MessageBox.Show("Client Id: " & txtClientId.Text.ToString & " was not found", "Client id error", _
                                MessageBoxButtons.OK)
                Me.txtClientId.Focus()
            End If
        End If

    End Sub


#Region " date routines "
    Private Function ConvertToDate(ByRef strDate As Object) As String

        'Context: This function helps to convert and format the date format accordingly for the end user
        Dim strTempDay As String
        Dim strTempMonth As String
        Dim strTempYear As String
        Dim sTempDate As String = ""
        If IsDate(strDate) Then
            'the string passed in is a proper date so pass it back to the calling program
            sTempDate = CStr(strDate)
        Else
            'the date should be reformatted to the current culture format
            If Len(strDate) = 6 Then
                strTempDay = strDate.substring(0, 2)
                strTempMonth = strDate.substring(2, 2)
                strTempYear = strDate.substring(4, 2)
            ElseIf Len(strDate) = 8 Then
                strTempDay = strDate.substring(0, 2)
                strTempMonth = strDate.substring(2, 2)
                strTempYear = strDate.substring(4, 4)
            Else
                'this part handles invalid and null dates
            End If

            sTempDate = strTempDay & "/" & strTempMonth & "/" & strTempYear

            Try
                IsDate(sTempDate)
            Catch
                sTempDate = ""
            End Try
        End If

        Return sTempDate

    End Function

    Private Sub dates_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles txtDateAvail.Leave

        Dim tb As TextBox = CType(sender, TextBox)
        If tb.Text <> "" Then
            With tb
                Dim sDate As String = ConvertToDate(.Text)
                'now fire a test to determine whether the text entered was good or not and set focus and prompt user accordingly
                If IsDate(sDate) = False Then
                    .Focus()
                Else
                    tb.Text = sDate
                End If
            End With
        End If

    End Sub
#End Region


End Class
