Imports System.Data.OleDb
Imports System.Reflection
Imports Brarozo.Cyvovan.Common
Imports Brarozo.Cyvovan.Reports

''' <summary>Faults the comments told of, each run on data the program keeps.</summary>
Public Class FaultsTests
    Implements IDisposable

    ''' <summary>
    ''' Field initialisers run before the constructor body, so these keep the folder and DataPath
    ''' from before the test changes them, for Dispose to put back.
    ''' </summary>
    Private ReadOnly oldDir As String = Environment.CurrentDirectory
    Private ReadOnly oldDataPath As String = Globals.DataPath
    ''' <summary>
    ''' Texts of the message boxes the timer answered. A test that expects one asserts it and clears
    ''' the list, because Dispose fails on any that are left.
    ''' </summary>
    Private ReadOnly messages As New List(Of String)
    ''' <summary>
    ''' Ticks only while a message loop runs, such as inside a modal dialog or a message box, so it
    ''' can answer boxes shown during a blocking call.
    ''' </summary>
    Private ReadOnly closer As New Timer With {.Interval = 300}
    ''' <summary>
    ''' The exception a dialog's steps threw, which Dispose rethrows.
    ''' </summary>
    Private failure As Exception
    ''' <summary>
    ''' The data source is a bare file name, so it resolves against the current directory the
    ''' constructor sets.
    ''' </summary>
    Private Const P11d As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=P11d.mdb"

    ''' <summary>As CarsReportsTests: a new current folder with the P11d.mdb the program makes and
    ''' a CentralDb.mdb holding business 1 and its employees 2, 3 and 40000; message boxes are
    ''' noted and answered with their first button.</summary>
    Public Sub New()
        ' xUnit makes a new instance for each test, so each test runs in a fresh, uniquely named
        ' temp folder.
        Dim dir As String = IO.Path.Combine(IO.Path.GetTempPath(), "faults-" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(dir)
        Environment.CurrentDirectory = dir
        ' With DataPath empty, file names built from it resolve in the new current folder.
        Globals.DataPath = ""
        Globals.ConfigPath = dir
        ' The schema script is read from the source tree three folders above the test binaries and
        ' run through SQLite under the .mdb name. The business row gives no ClientId, and the
        ' three employees point at EmployerId 1.
        Using cn As New Mono.Data.Sqlite.SqliteConnection("Data Source=CentralDb.mdb"), cmd As New Mono.Data.Sqlite.SqliteCommand(IO.File.ReadAllText(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../src/Brarozo.Cyvovan.Common/CentralDb.sql")) &
            "INSERT INTO ClientData (ClientType, BusName, TaxDistrict, PAYEReference, AccountsOffice) VALUES ('0', 'Acme Ltd', '123', 'AB456', '123PA00012345');" &
            "INSERT INTO ClientData (ClientId, EmployerId, ClientType, FirstName, Surname, Male, NINO) VALUES (2, 1, '1', 'Ann', 'Smith', 'False', 'AB123456C'), (3, 1, '1', 'Cy', 'Brown', 'True', 'AB123456D'), (40000, 1, '1', 'Bob', 'Jones', 'True', 'AB123456E')", cn)
            cn.Open()
            cmd.ExecuteNonQuery()
        End Using
        AddHandler closer.Tick, Sub()
                                    ' OpenForms is copied first because clicking a button closes
                                    ' the box, which would change the collection mid-loop. A form
                                    ' counts as a message box when its type is nested in
                                    ' MessageBox; its text is read from the private field
                                    ' msgbox_text before its first button is clicked.
                                    For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray()
                                        If f.GetType().DeclaringType Is GetType(MessageBox) Then messages.Add(CStr(f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f))) : f.Controls.OfType(Of Button).First().PerformClick()
                                    Next
                                End Sub
        ' Started before DoUpgrade so that any box the upgrade shows is noted and answered rather
        ' than left waiting.
        closer.Start()
        Using parent As New Form
            ' Builds P11d.mdb in the current folder. A False result makes the constructor throw,
            ' so the test fails before it starts.
            Assert.True(New Database().DoUpgrade(parent, True, "P11d.mdb"))
        End Using
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The timer goes first, so nothing is clicked while the settings are restored.
        closer.Dispose()
        Environment.CurrentDirectory = oldDir
        Globals.DataPath = oldDataPath
        ' A step's exception is rethrown before the message check, so its own cause is the one
        ' reported.
        If failure IsNot Nothing Then Throw failure
        Assert.Empty(messages)
    End Sub

    ''' <summary>Adds a row through OleDb, as the program writes: pairs of column and value.</summary>
    Private Shared Sub Insert(table As String, ParamArray pairs As Object())
        ' Even indexes are column names and odd ones are their values, so an odd count throws. The
        ' ? placeholders are positional and bound in the order the parameters are added. For
        ' example, Insert("vans", "registration", "VAN1", "firstRegistered", d) runs INSERT INTO
        ' [vans] ([registration], [firstRegistered]) VALUES (?, ?).
        Using cn As New OleDbConnection(P11d), cmd As New OleDbCommand("", cn)
            Dim cols As New List(Of String)
            For i As Integer = 0 To pairs.Length - 1 Step 2
                cols.Add(CStr(pairs(i)))
                cmd.Parameters.AddWithValue("p" & i, pairs(i + 1))
            Next
            cmd.CommandText = "INSERT INTO [" & table & "] ([" & String.Join("], [", cols) & "]) VALUES (" & String.Join(", ", cols.Select(Function(c) "?")) & ")"
            cn.Open()
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    Private Shared Function Rows(query As String) As DataRowCollection
        Dim table As New DataTable()
        ' Fill opens and closes the connection itself.
        Using da As New OleDbDataAdapter(query, P11d)
            da.Fill(table)
        End Using
        Return table.Rows
    End Function

    ''' <summary>A 20,000 petrol car of 150 g/km, registered 2001, allocated to the employee with
    ''' the fuel dates given; frmAllocation saves an empty date as Date.MinValue.</summary>
    Private Shared Sub Car(clientId As Integer, regNo As String, privateUse As Boolean, fuelWithdrawn As Date, fuelReinstated As Date)
        Insert("Cars", "BusinessId", 1, "RegNo", regNo, "Make", "Ford", "DateFirstRegistered", #1/1/2001#, "FuelType", "P", "EngineSize", 1600, "CO2Emmission", 150, "PriceNew", 20000, "PriceAccessories", 0)
        ' The allocation links to MAX(CarsId), so it relies on the car just inserted having the
        ' highest id. The fuel private-use flag is always the opposite of the car's.
        Insert("ClientCars", "ClientId", clientId, "CarsId", CInt(Rows("SELECT MAX(CarsId) AS Id FROM Cars")(0)("Id")), "RecordType", 1, "CapitalContribution", 0, "PrivateUseSum", 0, "PrivateFrequency", 0, "Accessories", 0, "AdditionalDays", 0,
               "PrivateUse", privateUse, "PrivateUseFuel", Not privateUse, "DateAvailable", Date.MinValue, "DateWithdrawn", Date.MinValue, "DateFuelWithdrawn", fuelWithdrawn, "DateFuelReinstated", fuelReinstated)
    End Sub

    Private Shared Function Ctl(form As Form, name As String) As Control
        ' Searches all descendants and takes the first match; a missing name throws.
        Return form.Controls.Find(name, True)(0)
    End Function

    ''' <summary>Runs the user's steps once the dialog shows; a dialog still open after them is
    ''' cancelled (Mono leaves frmAccommodation open on Close here), and what the steps threw
    ''' fails the test at its end.</summary>
    Private Sub OnShown(form As Form, steps As Action)
        ' Exceptions are caught here because they would otherwise be raised inside the dialog's
        ' message loop. Setting DialogResult on a modal form closes it, so ShowForm returns.
        AddHandler form.Shown, Sub()
                                   Try
                                       steps()
                                   Catch ex As Exception
                                       failure = ex
                                   End Try
                                   If form.Visible Then form.DialogResult = DialogResult.Cancel
                               End Sub
    End Sub

    ''' <summary>Types into a box (or a date picker's text box) and leaves it.</summary>
    Private Shared Sub Type(form As Form, name As String, text As String)
        Dim box As Control = Ctl(form, name)
        ' A date picker is typed into through its inner DateTextBox.
        If TypeOf box Is Controls.Extended.DateTimePicker Then box = CType(box, Controls.Extended.DateTimePicker).DateTextBox
        box.Text = text
        ' OnLeave is protected, so it is raised by reflection; only Leave is raised here, not
        ' Validating.
        GetType(Control).GetMethod("OnLeave", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(box, {EventArgs.Empty})
    End Sub

    <Fact>
    Public Sub AHomeUnder75000TakesNoAdditionalChargeFromTheRecordBefore()
        Insert("AccommodationRecords", "ClientID", 2, "TaxYear", 2013, "AnnualValue", 1000, "AccommodationCost", 200000, "Expenses", 300)
        ' A second record for the same client and year, under 75,000 and with no expenses. It must
        ' not pick up the first record's additional charge or expenses flag.
        Insert("AccommodationRecords", "ClientID", 2, "TaxYear", 2013, "AnnualValue", 1000, "AccommodationCost", 50000)
        Assert.True(New cReports(2013).GenerateWS1(2, 2013))
        ' 1,000 plus 4% of the 125,000 above 75,000; the cheaper home has no additional charge,
        ' and no expenses.
        Assert.Equal({6000D, 0D}, Rows("SELECT RCalc FROM WS1 ORDER BY CostAccom DESC").Cast(Of DataRow).Select(Function(r) CDec(r("RCalc"))).ToArray())
        ' Ordering by CostAccom DESC puts the 200,000 home first, so each array follows the order
        ' in which the records were inserted.
        Assert.Equal({True, False}, Rows("SELECT bExpenses FROM WS1 ORDER BY CostAccom DESC").Cast(Of DataRow).Select(Function(r) CBool(r(0))).ToArray())
    End Sub

    <Fact>
    Public Sub FuelReinstatedWithinTheYearBefore2005BearsTheFullFuelCharge()
        ' Both fuel dates, the withdrawal and then the reinstatement, fall inside the 2004 tax
        ' year.
        Car(2, "A1", True, #10/6/2003#, #1/6/2004#)
        Assert.True(New cReports(2004).GenerateWS2(2, 2004))
        Dim ws2 As DataRow = Rows("SELECT * FROM WS2")(0)
        ' 17% of the 14,400 multiplier, none of it taken off for the withdrawal.
        Assert.Equal(2448D, CDec(ws2("9V")))
        Assert.Equal(2448D, CDec(ws2("9Z")))
    End Sub

    <Fact>
    Public Sub ACarWithoutPrivateUseShowsNoFuelWithdrawalOfTheCarBefore()
        Car(2, "A1", True, #10/6/2005#, Date.MinValue)
        ' The second car has no private use and blank fuel dates. Its WS2 row must show MinValue
        ' rather than the first car's withdrawal.
        Car(2, "B2", False, Date.MinValue, Date.MinValue)
        Assert.True(New cReports(2006).GenerateWS2(2, 2006))
        ' Ordering by ws2Id gives the first car's row and then the second's.
        Dim dates = Rows("SELECT DateFuelWithdrawn FROM WS2 ORDER BY ws2Id")
        Assert.Equal(#10/6/2005#, CDate(dates(0)(0)))
        Assert.Equal(Date.MinValue, CDate(dates(1)(0)))
        ' The P11D keeps the first car's withdrawal, the latest in the year.
        Assert.True(New cP11d(2006).GenerateP11d(2, 2006))
        Assert.Equal(#10/6/2005#, CDate(Rows("SELECT DateFuelWithdrawn FROM P11d")(0)(0)))
    End Sub

    <Fact>
    Public Sub AnAllocationSavedWithNoDateShowsNoAvailableDateOnTheP46Car()
        Car(2, "A1", False, Date.MinValue, Date.MinValue)
        Assert.True(New cP11d(2013).GenerateP46Cars(2, CInt(Rows("SELECT CarsId FROM Cars")(0)(0)), 2013, False))
        ' The Date.MinValue saved as DateMadeAvailable must come out as blank text; Trim drops any
        ' padding.
        Assert.Equal("", CStr(Rows("SELECT DateMadeAvailable FROM P46Cars")(0)(0)).Trim())
    End Sub

    <Fact>
    Public Sub AProvidedThenWithdrawnCarWritesEachP46CarWithItsOwnType()
        Car(2, "A1", False, Date.MinValue, Date.MinValue)
        ' A second allocation of the same car, with RecordType 5 and a withdrawal date. CarsId 1
        ' is the car just inserted, the first in a fresh file.
        Insert("ClientCars", "ClientId", 2, "CarsId", 1, "RecordType", 5, "DateWithdrawn", #1/31/2013#)
        Assert.True(New cP11d(2013).GenerateP46Cars(2, 1, 2013, False))
        Dim p46 = Rows("SELECT providedCar, withdrawnCar, priceCar FROM P46Cars ORDER BY withdrawnCar DESC")
        ' The provided row carries the car's price and the withdrawn row carries none, and each is
        ' flagged only as its own type.
        Assert.Equal({True, False, 20000D}, {CBool(p46(0)(0)), CBool(p46(0)(1)), CDec(p46(0)(2))})
        Assert.Equal({False, True, 0D}, {CBool(p46(1)(0)), CBool(p46(1)(1)), CDec(p46(1)(2))})
    End Sub

    <Fact>
    Public Sub ASharedVanUsedAllYearIsChargedInFull()
        Insert("vans", "registration", "VAN1", "firstRegistered", #1/1/2005#)
        ' With no dateUsedTo, the shared use runs through the whole year.
        Insert("clientsVans", "clientsId", 2, "vansId", 1, "dateUsedFrom", #1/1/2010#, "exclusiveUse", False, "contributionShared", 0)
        Assert.True(New cReports(2013).GenerateWS3(2, 2013))
        Assert.Equal(500D, CDec(Rows("SELECT CalcJ FROM WS3")(0)(0)))
    End Sub

    ''' <summary>Under a UK culture: a shared van used until December and off the road for 51
    ''' days in April and May, an exclusive van whose use another employee's covers, and a van
    ''' given back before the year, which is left out.</summary>
    <Fact>
    Public Sub VanDaysCountSharingEndedInTheYearUnavailabilityAndAnotherEmployeesUse()
        Dim culture = Threading.Thread.CurrentThread.CurrentCulture
        ' The thread's culture is switched for the report and given back in Finally, so a failing
        ' assert does not leave later tests on en-GB.
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-GB")
        Try
            Insert("vans", "registration", "VAN1", "firstRegistered", #1/1/2005#)
            Insert("vans", "registration", "VAN2", "firstRegistered", #1/1/2005#)
            Insert("clientsVans", "clientsId", 2, "vansId", 1, "dateUsedFrom", #1/1/2010#, "dateUsedTo", #12/31/2012#, "exclusiveUse", False, "contributionShared", 0)
            Insert("vansUnavailable", "vansId", 1, "unavailableFrom", #4/10/2012#, "unavailableTo", #5/31/2012#)
            Insert("clientsVans", "clientsId", 2, "vansId", 2, "dateUsedFrom", #6/1/2012#, "dateUsedTo", #12/1/2012#, "exclusiveUse", True, "contributionPrivate", 0)
            ' Employee 3 uses van 2 over a span that covers employee 2's exclusive use.
            Insert("clientsVans", "clientsId", 3, "vansId", 2, "dateUsedFrom", #4/1/2012#, "dateUsedTo", #12/31/2012#, "exclusiveUse", True, "contributionPrivate", 0)
            ' This use ends before the 2013 tax year begins, so it yields no WS3 row; two rows
            ' remain, one per van.
            Insert("clientsVans", "clientsId", 2, "vansId", 2, "dateUsedFrom", #1/1/2010#, "dateUsedTo", #1/1/2012#, "exclusiveUse", True, "contributionPrivate", 0)
            Assert.True(New cReports(2013).GenerateWS3(2, 2013))
            ' Rows are read in the order WS3 returns them. The second row's SharedDays3 equals the
            ' 51 days van 1 spent off the road.
            Dim ws3 = Rows("SELECT Days3, SharedDays2, SharedDays3 FROM WS3")
            Assert.Equal(2, ws3.Count)
            Assert.Equal(269, CInt(ws3(0)(0)))
            Assert.Equal({95, 51}, {CInt(ws3(1)(1)), CInt(ws3(1)(2))})
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = culture
        End Try
    End Sub

    <Fact>
    Public Sub ALoanFromAnEarlierYearCountsOnlyItsMonthsInThisYear()
        ' A single rate spans the whole tax year the report covers.
        Insert("InterestRate", "InterestRate", 5, "DateFrom", #4/6/2004#, "DateTo", #4/5/2005#)
        ' The loan was made in an earlier year and discharged within this one, so only the span
        ' from the start of the tax year to the discharge counts.
        Insert("Loans", "ClientID", 2, "TaxYear", 2005, "OutstandingMade", 10000, "OutstandingDischarged", 10000, "MaximumOutstanding", 10000, "InterestPaid", 0, "DateMade", #4/6/2000#, "DateDischarged", #10/5/2004#, "JointBorrowers", 1)
        Assert.True(New cReports(2005).GenerateWS4(2, 2005))
        ' 6 April to 5 October 2004: six whole tax months.
        Assert.Equal(6D, CDec(Rows("SELECT Loan1G FROM WS4")(0)(0)))
    End Sub

    <Fact>
    Public Sub TheP11dbOf2003TakesTheAccountsOfficeReferenceAndEmployeesOfAnyId()
        Car(40000, "A1", False, Date.MinValue, Date.MinValue)
        Insert("TaxRates", "TaxRate", "Class_1a_NIC", "Rate", 11.8)
        Using parent As New Form
            ' The report gets business 1 and the client table. The accounts office reference must
            ' come from the business row.
            Assert.True(New cP11d(2003).GenerateP11db(parent, 1, New ClientMaintenance.objClientMaintenance().GetClientTable(3, 1), 2003))
        End Using
        Assert.Equal("123PA00012345", Rows("SELECT AccountsOfficeRef FROM P11db")(0)(0))
        Assert.True(CDec(Rows("SELECT c1CashEquiv FROM P11d WHERE ClientId = 40000")(0)(0)) > 0)
    End Sub

    <Fact>
    Public Sub AnEmployeeWithFewLoansKeepsThemOnTheP11dAfterOneWithMany()
        ' Employee 2 gets three loans (6,000, 7,000 and 8,000) and employee 3 gets one of 9,000,
        ' all for the 2005 tax year.
        For Each made In {6000, 7000, 8000, 9000}
            Insert("Loans", "ClientID", If(made = 9000, 3, 2), "TaxYear", 2005, "OutstandingMade", made, "OutstandingDischarged", made, "MaximumOutstanding", made, "InterestPaid", 0, "JointBorrowers", 1)
        Next
        Insert("InterestRate", "InterestRate", 5, "DateFrom", #4/6/2004#, "DateTo", #4/5/2005#)
        ' One cP11d serves both employees in turn, and PrintWs4 is read after each call to see
        ' what it holds for that employee.
        Dim report As New cP11d(2005)
        ' This call's result is not asserted; only its effect on PrintWs4 is checked.
        report.GenerateP11d(2, 2005, True)
        Assert.True(report.PrintWs4)
        Assert.True(report.GenerateP11d(3, 2005, True))
        Assert.False(report.PrintWs4)
        ' Employee 3's lone loan must still reach that employee's P11d row.
        Assert.Equal(9000D, CDec(Rows("SELECT l1AmmtLoanMade FROM P11d WHERE ClientId = 3")(0)(0)))
    End Sub

    <Fact>
    Public Sub AnS198ClaimOfAnotherYearIsNotClaimedThisYear()
        ' The claim belongs to the 2004 tax year while the report is for 2005, so nothing is
        ' claimed and no S198Claim row is written.
        Insert("General", "ClientID", 2, "BenefitID", 1, "TaxYear", 2004, "S198Claim", True)
        Assert.False(New cP11d(2005).GenerateS198S336Claim(1, New ClientMaintenance.objClientMaintenance().GetClientTable(3, 1)))
        Assert.Equal(0, Rows("SELECT * FROM S198Claim").Count)
    End Sub

    <Fact>
    Public Sub TheAccommodationChargeCountsOnlyTheDaysInTheYearAndNoNegativeAdditionalCharge()
        Dim form As New Accommodation.frmAccommodation(2013)
        OnShown(form, Sub()
                          ' A stay that ended before the tax year bears no charge.
                          Type(form, "txtFromDate", "01/01/2010")
                          Type(form, "txtToDate", "01/01/2012")
                          Type(form, "txtAccommodationCost", "200000")
                          ' Each Type raises Leave before the form's figures are read back. The
                          ' cost is above 75,000, yet the charge is zero.
                          Assert.Equal(0D, CDec(Ctl(form, "txtCashEquivilent").Text))
                          ' 6 April to 10 October 2012 is 188 of 365 days of a 3,650 annual value.
                          Type(form, "txtToDate", "10/10/2012")
                          Type(form, "txtAnnualValue", "3650")
                          Assert.Equal(1880D, CDec(Ctl(form, "txtProRataValue").Text))
                          ' Payments that bring the cost under 75,000 leave the basic charge whole.
                          Type(form, "txtEmployeePayments", "150000")
                          Assert.Equal(1880D, CDec(Ctl(form, "txtCashEquivilent").Text))
                      End Sub)
        ' ShowForm blocks while the dialog shows. The steps run from its Shown event, and an
        ' assert failing there is held in failure until Dispose.
        form.ShowForm(-1, "Ann Smith", 2, 2013, False)
    End Sub

    <Fact>
    Public Sub AnEditedMileageRecordKeepsItsPaymentAndAnOverpaymentIsNoS232Claim()
        Insert("Mileage", "ClientId", 2, "VehicleType", 0, "TotalMileage", 8000, "TotalEmployerPaid", 5000, "taxDeducted", 0, "TaxYear", 2005, "S232Claim", False, "MileageAllowance", 1400)
        Dim form As New MileageAllowance.frmMileageAllowance()
        ' OK is clicked with nothing changed, so the saved row must keep the stored payment and
        ' allowance.
        OnShown(form, Sub() CType(Ctl(form, "btnOK"), Button).PerformClick())
        form.ShowForm(2005, CInt(Rows("SELECT MileageId FROM Mileage")(0)(0)), 2, False, 1)
        Dim row As DataRow = Rows("SELECT * FROM Mileage")(0)
        ' 5,000 paid for 8,000 miles allowed at 45p (3,600): 1,400 taxable, nothing to claim.
        Assert.Equal({5000D, 1400D}, {CDec(row("TotalEmployerPaid")), CDec(row("MileageAllowance"))})
        Assert.False(CBool(row("S232Claim")))
    End Sub

    <Fact>
    Public Sub ANewMileageRecordThatFailsToSaveIsSavedOnceByTheNextOK()
        Dim form As New MileageAllowance.frmMileageAllowance()
        OnShown(form, Sub()
                          ' Picks the first vehicle type and types the miles for a new record.
                          CType(Ctl(form, "cboType"), ComboBox).SelectedIndex = 0
                          Type(form, "txtMiles", "8000")
                          ' The table refuses the row, as a locked table does, then takes it.
                          Using cn As New Mono.Data.Sqlite.SqliteConnection("Data Source=P11d.mdb"), cmd As New Mono.Data.Sqlite.SqliteCommand("CREATE TRIGGER Locked BEFORE INSERT ON Mileage BEGIN SELECT RAISE(ABORT, 'locked'); END", cn)
                              cn.Open()
                              cmd.ExecuteNonQuery()
                              ' The refused save shows a message box. The timer answers it inside
                              ' the click, so the box is already noted when PerformClick returns.
                              CType(Ctl(form, "btnOK"), Button).PerformClick()
                              Assert.Single(messages)
                              ' Cleared so that Dispose's empty check passes.
                              messages.Clear()
                              cmd.CommandText = "DROP TRIGGER Locked"
                              cmd.ExecuteNonQuery()
                          End Using
                          ' With the trigger gone, this OK must write the record exactly once.
                          CType(Ctl(form, "btnOK"), Button).PerformClick()
                      End Sub)
        form.ShowForm(2005, -1, 2, False, 1)
        ' A single 8,000 row shows that the refused attempt left nothing behind and that the
        ' second attempt did not write twice.
        Assert.Equal({8000D}, Rows("SELECT TotalMileage FROM Mileage").Cast(Of DataRow).Select(Function(r) CDec(r(0))).ToArray())
    End Sub

    <Fact>
    Public Sub Worksheet6TakesNoAmountFromTheMileageRecordBefore()
        Insert("Mileage", "ClientId", 2, "VehicleType", 0, "TotalMileage", 8000, "TotalEmployerPaid", 5000, "taxDeducted", 400, "TotalPassengerPaid", 0, "TotalPassengerMiles", 0, "TaxYear", 2013)
        ' The second record gives no taxDeducted and no passenger columns. Its WS6 row must show
        ' 0, not the 400 of the first.
        Insert("Mileage", "ClientId", 2, "VehicleType", 1, "TotalMileage", 1000, "TotalEmployerPaid", 240, "TaxYear", 2013)
        Assert.True(New cReports(2013).GenerateWS6(2, 2013))
        ' Ordering by typeOfVehicle puts the rows as 0 then 1, the order in which they were
        ' inserted.
        Assert.Equal({400D, 0D}, Rows("SELECT taxDeduct FROM WS6 ORDER BY typeOfVehicle").Cast(Of DataRow).Select(Function(r) CDec(r(0))).ToArray())
    End Sub

    <Fact>
    Public Sub ARelocationEditThatFailsToSaveStaysOpenAndACorrectedCostClearsItsError()
        Insert("Relocation", "ClientId", 2, "TaxYear", 2005, "CostAccommodation", 0, "CostEmployee", 0, "CostEmployer", 100, "GrossExpense", 100, "QualifyingExpenses", 100)
        Dim form As New Relocation.frmRelocation()
        ' The form's ErrorProvider is read by reflection from its non-public property
        ' epPaymentByEmployee, before the form shows.
        Dim errors = CType(GetType(Relocation.frmRelocation).GetProperty("epPaymentByEmployee", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(form), ErrorProvider)
        OnShown(form, Sub()
                          ' 500 is marked as an error on the box, and 50 clears the mark.
                          Type(form, "txtCostEmployee", "500")
                          Assert.NotEqual("", errors.GetError(Ctl(form, "txtCostEmployee")))
                          Type(form, "txtCostEmployee", "50")
                          Assert.Equal("", errors.GetError(Ctl(form, "txtCostEmployee")))
                          ' Another change to the stored row makes the update fail.
                          Using cn As New OleDbConnection(P11d), cmd As New OleDbCommand("UPDATE Relocation SET CostEmployer = 200", cn)
                              cn.Open()
                              cmd.ExecuteNonQuery()
                          End Using
                          ' The save must fail with one message box and leave the form open.
                          CType(Ctl(form, "btnSave"), Button).PerformClick()
                          Assert.Single(messages)
                          messages.Clear()
                          Assert.True(form.Visible)
                      End Sub)
        ' Opens the record inserted above, by its Reference.
        form.ShowForm(CInt(Rows("SELECT Reference FROM Relocation")(0)(0)), "Ann Smith", 2, 2005, False)
    End Sub

    <Fact>
    Public Sub TheUnlicensedGracePeriodEndsAWeekAfterFirstUse()
        ' The counts file as the program writes it, holding a first use 30 days back (ClientsTests
        ' runs the silent check; this is the one the program shows).
        FileOpen(1, "counts3.dat", OpenMode.Binary, OpenAccess.Default, OpenShare.Default, 10)
        FilePutObject(1, Today.AddDays(-30).ToShortDateString(), 1)
        FileClose(1)
        ' Thirty days is past the week allowed, so the check returns False.
        Assert.False(New CCentralLicences.CLicencing(3).NoLicenceGracePeriod())
    End Sub

End Class
