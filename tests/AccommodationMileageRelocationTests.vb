Imports System.ComponentModel
Imports System.Globalization
Imports System.Reflection
Imports System.Threading
Imports Mono.Data.Sqlite
Imports Brarozo.Cyvovan.Accommodation
Imports Brarozo.Cyvovan.MileageAllowance
Imports Brarozo.Cyvovan.Relocation

''' <summary>
''' xUnit makes a new instance for each test and disposes it afterwards, so the constructor and
''' Dispose bracket every test with its own database folder and culture.
''' </summary>
Public Class AccommodationMileageRelocationTests
    Implements IDisposable

    Private Const Flags As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Instance
    Private ReadOnly dataPath As String
    ''' <summary>
    ''' Both old values are read by field initializers, which run before the constructor body
    ''' changes them, so Dispose can put them back.
    ''' </summary>
    Private ReadOnly oldDataPath As String = Brarozo.Cyvovan.Common.Globals.DataPath
    Private ReadOnly oldCulture As CultureInfo = Thread.CurrentThread.CurrentCulture

    ' Each test gets its own P11d.mdb with the tables these editors use, as DataFile.XSD and the
    ' upgrade make them; dates are typed day-first, as on the UK machines the program is for.
    Public Sub New()
        Thread.CurrentThread.CurrentCulture = New CultureInfo("en-GB")
        ' The N format gives 32 hex digits with no hyphens; the trailing slash is needed because
        ' Sql joins the folder and "P11d.mdb" by plain concatenation.
        dataPath = IO.Path.Combine(IO.Path.GetTempPath(), "amr" & Guid.NewGuid().ToString("N")) & "/"
        IO.Directory.CreateDirectory(dataPath)
        ' One non-SELECT call runs all five CREATE TABLE statements at once; SQLite creates the
        ' file on first open and accepts type names such as CURRENCY and YESNO as given.
        Sql("CREATE TABLE AccommodationRecords (Reference INTEGER PRIMARY KEY AUTOINCREMENT, ClientID INT, TaxYear INTEGER, Description TEXT, PropertyAddress TEXT, FromDate DATETIME, ToDate DATETIME, AccommodationCost CURRENCY, AnnualValue CURRENCY, CashEquivalent CURRENCY, EmployerRentPaid CURRENCY, MadeGood CURRENCY, PaymentsMadeToCost CURRENCY, RentpaidByEmployee CURRENCY, FurnitureBen CURRENCY, FurnitureVal CURRENCY, Heating CURRENCY, Lighting CURRENCY, Other CURRENCY, OtherDescription TEXT, Repairs CURRENCY, Expenses CURRENCY, FullTaxYear CURRENCY, RateableValue CURRENCY);" &
            "CREATE TABLE InterestRate (DateFrom DATETIME, DateTo DATETIME, InterestRate DOUBLE);" &
            "CREATE TABLE Mileage (MileageId INTEGER PRIMARY KEY AUTOINCREMENT, ClientId INTEGER, TaxYear INTEGER, VehicleType INTEGER, TotalMileage INTEGER, TotalEmployerPaid CURRENCY, taxDeducted CURRENCY, MileageAllowance CURRENCY, S232Claim YESNO, TotalPassengerMiles INTEGER, TotalPassengerPaid CURRENCY, Passenger1BusinessMiles INTEGER, Passenger1ExtraPaid CURRENCY, Passenger2BusinessMiles INTEGER, Passenger2ExtraPaid CURRENCY, Passenger3BusinessMiles INTEGER, Passenger3ExtraPaid CURRENCY, Passenger4BusinessMiles INTEGER, Passenger4ExtraPaid CURRENCY, Passenger5BusinessMiles INTEGER, Passenger5ExtraPaid CURRENCY);" &
            "CREATE TABLE MileageRates (ClientID INTEGER PRIMARY KEY, CVBelow INTEGER, CVAbove INTEGER, MCBelow INTEGER, MCAbove INTEGER, CYBelow INTEGER, CYAbove INTEGER, TaxYear INTEGER);" &
            "CREATE TABLE Relocation (Reference INTEGER PRIMARY KEY AUTOINCREMENT, ClientId INTEGER, TaxYear INTEGER, GrossExpense CURRENCY, CostEmployer CURRENCY, CostEmployee CURRENCY, CostAccommodation CURRENCY, QualifyingExpenses CURRENCY)")
        ' The editors under test find the file through this global; Sql uses the dataPath field
        ' instead, so it does not depend on this setting.
        Brarozo.Cyvovan.Common.Globals.DataPath = dataPath
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Brarozo.Cyvovan.Common.Globals.DataPath = oldDataPath
        Thread.CurrentThread.CurrentCulture = oldCulture
        IO.Directory.Delete(dataPath, True)
    End Sub

    ' The first row's cells joined with "|", numbers written plainly (8750, True as 1).
    Private Function Sql(text As String) As String
        Using cn As New SqliteConnection("Data Source=" & dataPath & "P11d.mdb"), cmd As New SqliteCommand(text, cn)
            cn.Open()
            ' StartsWith is case-sensitive, so only an upper-case SELECT returns data; any other
            ' text returns the affected-row count as a string.
            If Not text.StartsWith("SELECT") Then Return cmd.ExecuteNonQuery().ToString()
            Using r = cmd.ExecuteReader()
                ' Only the first row is read, so each query here yields one row; COUNT(*) gives
                ' one even on an empty table.
                r.Read()
                ' Strings pass unchanged and any other value goes through Double and the invariant
                ' culture, so a CURRENCY 8750.00 reads "8750" and the en-GB culture cannot change
                ' the decimal point.
                Return String.Join("|", Enumerable.Range(0, r.FieldCount).Select(Function(i) If(TypeOf r(i) Is String, r(i), Convert.ToDouble(r(i)).ToString(CultureInfo.InvariantCulture))))
            End Using
        End Using
    End Function

    Private Shared Function Box(form As Form, name As String) As Control
        ' Find with True also searches nested containers; the first match is used, and a name that
        ' is not found throws on the (0) index.
        Return form.Controls.Find(name, True)(0)
    End Function

    ' As the user does: a key, the text, then tabbing out of the box.
    Private Shared Sub Type(form As Form, name As String, text As String)
        Dim c = Box(form, name)
        ' OnKeyDown is protected, so it is reached by reflection with Flags; the 0 key stands for
        ' any keystroke and raises the box's KeyDown handlers before the text changes.
        GetType(Control).GetMethod("OnKeyDown", Flags).Invoke(c, {New KeyEventArgs(Keys.D0)})
        CObj(c).Text = text ' late bound, so the Controls.Extended DateTimePicker takes its own Text
        ' Leave then Validating is the order WinForms raises them when focus leaves a box; the
        ' CancelEventArgs is not read afterwards, so a validation that cancels does not stop the
        ' test.
        GetType(Control).GetMethod("OnLeave", Flags).Invoke(c, {EventArgs.Empty})
        GetType(Control).GetMethod("OnValidating", Flags).Invoke(c, {New CancelEventArgs()})
    End Sub

    Private Shared Sub Click(form As Form, name As String)
        CType(Box(form, name), Button).PerformClick()
    End Sub

    ' Runs the editor's own ShowForm; act works on the shown dialog. A dialog still open after
    ' act (or a message box that stays up) is closed and fails the test.
    Private Shared Sub Run(form As Form, show As Action, act As Action(Of Form))
        ' Holds the first failure only: later code uses If(failure, ...) so an exception from act
        ' is not replaced by the timeout or "still open".
        Dim failure As Exception = Nothing
        ' A WinForms timer ticks on this thread's message loop, the one the shown dialog runs, so
        ' after 4 seconds it can still end a dialog that never closes.
        Dim watchdog As New Windows.Forms.Timer With {.Interval = 4000}
        AddHandler watchdog.Tick, Sub()
                                      watchdog.Stop()
                                      ' The message lists each open form's title and the text of
                                      ' its top-level controls, which shows which dialog or
                                      ' message box stayed up.
                                      failure = If(failure, New TimeoutException(String.Join(", ", Application.OpenForms.Cast(Of Form).Select(Function(o) o.Text & ": " & String.Join(" ", o.Controls.Cast(Of Control).Select(Function(c) c.Text))))))
                                      ' ToList copies the open forms first, since closing one
                                      ' removes it from Application.OpenForms during the loop.
                                      For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                          f.Close()
                                          ' A form still visible after Close, such as one whose
                                          ' closing was cancelled, is disposed to force it down.
                                          If f.Visible Then f.Dispose()
                                      Next
                                  End Sub
        ' Shown is raised when the dialog first appears, so act runs inside the dialog's own
        ' message loop with its controls loaded.
        AddHandler form.Shown, Sub()
                                   Try
                                       act(form)
                                   Catch ex As Exception
                                       ' Catching here keeps the exception out of the message
                                       ' loop; it is rethrown once show returns.
                                       failure = ex
                                   End Try
                                   ' Tests that save expect the dialog to close itself, and tests
                                   ' that only read values close it with d.Close(), so a dialog
                                   ' still visible here counts as a failure.
                                   If form.Visible Then
                                       failure = If(failure, New InvalidOperationException("still open"))
                                       form.Close()
                                   End If
                               End Sub
        watchdog.Start()
        show()
        ' Disposing stops the timer, so it cannot tick during a later test.
        watchdog.Dispose()
        ' ExceptionDispatchInfo rethrows with the original stack trace, so an assertion that fails
        ' inside act reports where it failed.
        If failure IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(failure).Throw()
    End Sub

    <Fact>
    Public Sub AccommodationIsAddedEditedAndDeleted()
        Dim f As New frmAccommodation(2003)
        ' A reference of -1 opens an empty record; the save stores the client 7 and year 2003
        ' passed here.
        Run(f, Sub() f.ShowForm(-1, "Mr A Tenant", 7, 2003, False),
            Sub(d)
                Type(d, "txtDescription", "Flat")
                Type(d, "txtAnnualValue", "3000")
                Type(d, "txtAmountMadeGood", "500")
                Type(d, "txtAccommodationCost", "175000")
                Click(d, "btnSave")
            End Sub)
        ' Basic 3,000 - 500, plus 6.25% of the 100,000 over 75,000 for the full year.
        Assert.Equal("Flat|8750|7|2003", Sql("SELECT Description, CashEquivalent, ClientID, TaxYear FROM AccommodationRecords"))
        ' The AUTOINCREMENT key is read back so the same row can be reopened for the edit and the
        ' delete.
        Dim ref = CInt(Sql("SELECT Reference FROM AccommodationRecords"))

        f = New frmAccommodation(2003)
        Run(f, Sub() f.ShowForm(ref, "Mr A Tenant", 7, 2003, False),
            Sub(d)
                Type(d, "txtAmountMadeGood", "1000")
                Click(d, "btnSave")
            End Sub)
        ' Making good 1,000 instead of 500: 3,000 - 1,000 + 6,250 = 8,250.
        Assert.Equal("8250", Sql("SELECT CashEquivalent FROM AccommodationRecords"))

        f = New frmAccommodation(2003)
        ' With True as the last argument, clicking Save removes the row.
        Run(f, Sub() f.ShowForm(ref, "Mr A Tenant", 7, 2003, True), Sub(d) Click(d, "btnSave"))
        Assert.Equal("0", Sql("SELECT COUNT(*) FROM AccommodationRecords"))
    End Sub

    <Fact>
    Public Sub AccommodationForPartOfTheYearProRatesBothCharges()
        Dim f As New frmAccommodation(2003)
        Run(f, Sub() f.ShowForm(-1, "Mr A Tenant", 7, 2003, False),
            Sub(d)
                ' Day-first under en-GB: 6 October 2002 to 5 April 2003.
                Type(d, "txtFromDate", "06/10/2002")
                Type(d, "txtToDate", "05/04/2003")
                Type(d, "txtAnnualValue", "3650")
                Type(d, "txtAccommodationCost", "175000")
                ' 182 of 365 days: 1,820 basic plus 6,250 x 182 / 365.
                Assert.Equal("4936.44", Box(d, "txtCashEquivilent").Text)
                ' Closed without saving; otherwise Run would fail the test as still open.
                d.Close()
            End Sub)
    End Sub

    <Fact>
    Public Sub MileageAllowanceIsAddedEditedAndDeleted()
        Dim f As New frmMileageAllowance(Nothing)
        Run(f, Sub() f.ShowForm(2003, -1, 7, False, 3),
            Sub(d)
                ' Index 0 is the vehicle charged at 45p and 25p and is stored as VehicleType 0;
                ' index 1 is the motorcycle rate used in a later test.
                CType(Box(d, "cboType"), ComboBox).SelectedIndex = 0
                Type(d, "txtMiles", "12000")
                Type(d, "txtPaidEmployer", "6000")
                Click(d, "btnOK")
            End Sub)
        ' 10,000 miles at 45p and 2,000 at 25p allow 5,000, so 1,000 of the 6,000 is taxable.
        Assert.Equal("0|12000|6000|1000|0|7|2003", Sql("SELECT VehicleType, TotalMileage, TotalEmployerPaid, MileageAllowance, S232Claim, ClientId, TaxYear FROM Mileage"))
        Dim id = CInt(Sql("SELECT MileageId FROM Mileage"))

        f = New frmMileageAllowance(Nothing)
        Run(f, Sub() f.ShowForm(2003, id, 7, False, 3),
            Sub(d)
                Type(d, "txtPaidEmployer", "6500")
                Click(d, "btnOK")
            End Sub)
        ' 6,500 paid less the same 5,000 allowed.
        Assert.Equal("1500", Sql("SELECT MileageAllowance FROM Mileage"))

        f = New frmMileageAllowance(Nothing)
        Run(f, Sub() f.ShowForm(2003, id, 7, True, -1), Sub(d) Click(d, "btnOK"))
        Assert.Equal("0", Sql("SELECT COUNT(*) FROM Mileage"))
    End Sub

    <Fact>
    Public Sub MileageUsesTheEmployersRatesForThePaymentAndTheStatutoryRatesForTheTax()
        ' Employer rates in pence for ClientID 3, the last ShowForm argument below: 40p below and
        ' 25p above 10,000 car miles.
        Sql("INSERT INTO MileageRates (ClientID, CVBelow, CVAbove, MCBelow, MCAbove, CYBelow, CYAbove, TaxYear) VALUES (3, 40, 25, 20, 20, 10, 10, 2003)")
        Dim f As New frmMileageAllowance(Nothing)
        Run(f, Sub() f.ShowForm(2003, -1, 7, False, 3),
            Sub(d)
                CType(Box(d, "cboType"), ComboBox).SelectedIndex = 0
                ' Set directly, without leaving the box; CalculateAllowance is private, so it is
                ' invoked by reflection to fill the employer's payment from these rates.
                Box(d, "txtMiles").Text = "12000"
                GetType(frmMileageAllowance).GetMethod("CalculateAllowance", Flags).Invoke(d, Nothing)
                ' The employer pays 10,000 x 40p + 2,000 x 25p = 4,500, below the 5,000 allowed.
                Assert.Equal("4500.00", Box(d, "txtPaidEmployer").Text)
                ' A payment below the allowance leaves 0.00, not a negative figure.
                Assert.Equal("0.00", Box(d, "txtAllowance").Text)
                Type(d, "txtPaidEmployer", "5600")
                Assert.Equal("600.00", Box(d, "txtAllowance").Text)
                ' Changing the vehicle type recalculates the allowance without any typing.
                CType(Box(d, "cboType"), ComboBox).SelectedIndex = 1
                ' A motorcycle is allowed 24p a mile: 5,600 less 12,000 x 24p.
                Assert.Equal("2720.00", Box(d, "txtAllowance").Text)
                d.Close()
            End Sub)
    End Sub

    <Fact>
    Public Sub RelocationIsAddedEditedAndDeleted()
        Dim f As New frmRelocation(Nothing)
        Run(f, Sub() f.ShowForm(-1, "Mr A Mover", 7, 2003, False),
            Sub(d)
                Type(d, "txtGrossExpense", "5000")
                Type(d, "txtCostEmployer", "4000")
                Type(d, "txtCostEmployee", "1000")
                Type(d, "txtQualBenefits", "3000")
                Click(d, "btnSave")
            End Sub)
        ' The four amounts are stored as typed, with the client and year from ShowForm.
        Assert.Equal("5000|4000|1000|3000|7|2003", Sql("SELECT GrossExpense, CostEmployer, CostEmployee, QualifyingExpenses, ClientId, TaxYear FROM Relocation"))
        Dim ref = CInt(Sql("SELECT Reference FROM Relocation"))

        f = New frmRelocation(Nothing)
        Run(f, Sub() f.ShowForm(ref, "Mr A Mover", 7, 2003, False),
            Sub(d)
                Type(d, "txtCostEmployee", "1500")
                Click(d, "btnSave")
            End Sub)
        Assert.Equal("1500", Sql("SELECT CostEmployee FROM Relocation"))

        f = New frmRelocation(Nothing)
        Run(f, Sub() f.ShowForm(ref, "Mr A Mover", 7, 2003, True), Sub(d) Click(d, "btnSave"))
        Assert.Equal("0", Sql("SELECT COUNT(*) FROM Relocation"))
    End Sub

    <Fact>
    Public Sub RelocationFlagsAnEmployeeCostAboveTheEmployerCost()
        Dim f As New frmRelocation(Nothing)
        Run(f, Sub() f.ShowForm(-1, "Mr A Mover", 7, 2003, False),
            Sub(d)
                ' The error provider is read by reflection because it is not public.
                Dim errors = CType(GetType(frmRelocation).GetProperty("epPaymentByEmployee", Flags).GetValue(d), ErrorProvider)
                Type(d, "txtCostEmployer", "1000")
                Type(d, "txtCostEmployee", "1000")
                ' Equal costs give no error; 1p more than the employer cost sets one.
                Assert.Equal("", errors.GetError(Box(d, "txtCostEmployee")))
                Type(d, "txtCostEmployee", "1000.01")
                Assert.NotEqual("", errors.GetError(Box(d, "txtCostEmployee")))
                d.Close()
            End Sub)
    End Sub

End Class
