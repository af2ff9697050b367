Imports System.Data.OleDb
Imports System.Reflection
Imports Brarozo.Cyvovan.Cars
Imports Brarozo.Cyvovan.Common
Imports Brarozo.Cyvovan.Reports

''' <summary>
''' xUnit makes a fresh instance for each test, so each test gets its own folder, databases and
''' message closer, and Dispose fails any test that left an unexpected message box.
''' </summary>
Public Class CarsReportsTests
    Implements IDisposable

    ''' <summary>
    ''' Read before the constructor changes them, so Dispose can restore both.
    ''' </summary>
    Private ReadOnly oldDir As String = Environment.CurrentDirectory
    Private ReadOnly oldDataPath As String = Globals.DataPath
    Private ReadOnly messages As New List(Of String)
    ''' <summary>
    ''' A WinForms timer, ticking every 300 ms on the thread's message loop, including the loop a
    ''' modal message box runs.
    ''' </summary>
    Private ReadOnly closer As New Timer With {.Interval = 300}
    ''' <summary>
    ''' The file name is relative, so it resolves against the current folder the constructor sets.
    ''' </summary>
    Private Const P11d As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=P11d.mdb"

    ''' <summary>A new current folder (DataPath unset, as Database reads it) holding the P11d.mdb the
    ''' program makes and a CentralDb.mdb from Common's script. A message box shown is noted and
    ''' answered with its first button (Yes, OK).</summary>
    Public Sub New()
        Dim dir As String = IO.Path.Combine(IO.Path.GetTempPath(), "cars-" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(dir)
        ' Relative names such as CentralDb.mdb and P11d.mdb now resolve in the new folder.
        Environment.CurrentDirectory = dir
        Globals.DataPath = ""
        Globals.ConfigPath = dir
        ' The script is found three folders above the test binaries, under src, and is run whole
        ' as one non-query against the new CentralDb.mdb.
        Using cn As New Mono.Data.Sqlite.SqliteConnection("Data Source=CentralDb.mdb"), cmd As New Mono.Data.Sqlite.SqliteCommand(IO.File.ReadAllText(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../src/Brarozo.Cyvovan.Common/CentralDb.sql")), cn)
            cn.Open()
            cmd.ExecuteNonQuery()
        End Using
        AddHandler closer.Tick, Sub()
                                    For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray()
                                        ' A message box is recognized as a form whose type is
                                        ' nested in MessageBox; its text is read from the
                                        ' non-public msgbox_text field before the first button is
                                        ' pressed.
                                        If f.GetType().DeclaringType Is GetType(MessageBox) Then messages.Add(CStr(f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f))) : f.Controls.OfType(Of Button).First().PerformClick()
                                    Next
                                End Sub
        ' Started before the upgrade, so any message box the upgrade shows is answered and noted
        ' instead of blocking setup.
        closer.Start()
        Using parent As New Form
            ' Setup fails at once if the upgrade reports False.
            Assert.True(New Database().DoUpgrade(parent, True, "P11d.mdb"))
        End Using
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The closer is disposed first, so no box is answered after the test ends.
        closer.Dispose()
        Environment.CurrentDirectory = oldDir
        Globals.DataPath = oldDataPath
        ' Tests that expect a message compare the list and then clear it, so any other box shown
        ' fails the test here.
        Assert.Empty(messages)
    End Sub

    Private Shared Function Rows(query As String) As DataRowCollection
        Dim table As New DataTable()
        ' Fill opens and closes the connection itself, and the table stays usable after the
        ' adapter is disposed.
        Using da As New OleDbDataAdapter(query, P11d)
            da.Fill(table)
        End Using
        Return table.Rows
    End Function

    Private Shared Function Ctl(form As Form, name As String) As Control
        Return form.Controls.Find(name, True)(0)
    End Function

    ''' <summary>Runs the user's steps once the dialog shows; a dialog still open after them is closed.</summary>
    Private Shared Sub OnShown(form As Form, steps As Action)
        AddHandler form.Shown, Sub()
                                   steps()
                                   ' A dialog that closed itself, as on Save or Finish, is not
                                   ' closed a second time.
                                   If form.Visible Then form.Close()
                               End Sub
    End Sub

    Private Shared Sub Click(form As Form, name As String)
        CType(Ctl(form, name), Button).PerformClick()
    End Sub

    ''' <summary>Adds a car to business 1 through frmCars as the user would.</summary>
    Private Shared Sub AddCar(regNo As String, firstRegistered As String, price As String, co2 As String)
        Dim form As New frmCars
        OnShown(form, Sub()
                          Ctl(form, "txtRegNo").Text = regNo
                          Ctl(form, "txtMake").Text = "Ford"
                          SetDate(form, "dtpFirstRegistered", firstRegistered)
                          Ctl(form, "txtPriceNew").Text = price
                          Ctl(form, "txtEngineSize").Text = "1600"
                          Ctl(form, "txtCO2").Text = co2
                          Click(form, "btnSave")
                      End Sub)
        ' OnShown is registered first, so the steps run once the dialog appears; -1 adds a new
        ' car.
        form.ShowForm(-1, 1, False)
    End Sub

    ''' <summary>Goes through the allocation wizard for employee 2 of business 1: the employee
    ''' page, the reason page and the usage page, each after its steps (Nothing: none).</summary>
    Private Shared Sub Allocate(carsId As Integer, clientCarsId As Integer, isNew As Boolean, employee As Action(Of Form), reason As Action(Of Form), usage As Action(Of Form))
        Dim alloc As New frmAllocation(P11d, 1)
        OnShown(alloc, Sub()
                           ' A Nothing step is skipped, but Next and Finish are still clicked, so
                           ' every page is passed.
                           employee?.Invoke(alloc)
                           Click(alloc, "btnNext")
                           reason?.Invoke(alloc)
                           Click(alloc, "btnNext")
                           usage?.Invoke(alloc)
                           Click(alloc, "btnFinish")
                       End Sub)
        ' New allocations pass 0 for both ids with isNew True; employee 2 is named Ann Smith here.
        alloc.ShowForm(carsId, clientCarsId, isNew, "Ann Smith", 2)
    End Sub

    Private Shared Sub Pick(form As Form, name As String, index As Integer)
        CType(Ctl(form, name), ComboBox).SelectedIndex = index
    End Sub

    ''' <summary>Types a date into a date picker and leaves it, which commits it.</summary>
    Private Shared Sub SetDate(form As Form, name As String, text As String)
        ' The picker's inner text box takes the text; OnLeave is protected, so it is raised
        ' through reflection on that box.
        Dim box As TextBox = CType(Ctl(form, name), Controls.Extended.DateTimePicker).DateTextBox
        box.Text = text
        GetType(Control).GetMethod("OnLeave", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(box, {EventArgs.Empty})
    End Sub

    <Fact>
    Public Sub ACarAddedAndAllocatedIsChargedOnWorksheet2()
        AddCar("AB12CDE", "01/01/2011", "20000", "150")
        Dim car As DataRow = Rows("SELECT * FROM Cars")(0)
        Assert.Equal("AB12CDE", car("RegNo"))
        Assert.Equal(1, CInt(car("BusinessId")))

        ' Index 0 picks the only car added; index 1 on the usage page answers Yes to private use.
        Allocate(0, 0, True, Sub(f) Pick(f, "cboRegNo", 0), Nothing,
                 Sub(f)
                     Pick(f, "cboPrivateUse", 1)
                     Pick(f, "cboPayForFuel", 1)
                 End Sub)
        Dim allocation As DataRow = Rows("SELECT * FROM ClientCars")(0)
        Assert.Equal(2, CInt(allocation("ClientId")))
        Assert.Equal(CInt(car("CarsId")), CInt(allocation("CarsId")))

        ' 2012-13: 150 g/km petrol is 10% + (150 - 95) / 5 = 21% of the 20,000 list price.
        Assert.True(New cReports(2013).GenerateWS2(2, 2013))
        ' 21% of 20,000 is 4,200, stored in column 5U.
        Assert.Equal(4200D, CDec(Rows("SELECT * FROM WS2")(0)("5U")))
    End Sub

    ''' <summary>Private use Yes, with the fuel question left unanswered: no private fuel is stored.</summary>
    <Fact>
    Public Sub FuelLeftUnansweredIsNotStoredAsPrivateFuel()
        AddCar("AB12CDE", "01/01/2011", "20000", "150")
        Allocate(0, 0, True, Sub(f) Pick(f, "cboRegNo", 0), Nothing, Sub(f) Pick(f, "cboPrivateUse", 1))
        Assert.False(CBool(Rows("SELECT PrivateUseFuel FROM ClientCars")(0)(0)))
    End Sub

    <Fact>
    Public Sub TheP11dbChargesClass1ANicOnTheCarBenefitOfEachEmployee()
        ' An employer row and an employee row with EmployerId 1 go straight into CentralDb.
        Using cn As New Mono.Data.Sqlite.SqliteConnection("Data Source=CentralDb.mdb"), cmd As New Mono.Data.Sqlite.SqliteCommand("INSERT INTO ClientData (ClientType, BusName) VALUES ('0', 'Acme Ltd'); INSERT INTO ClientData (EmployerId, ClientType, FirstName, Surname, Male) VALUES (1, '1', 'Ann', 'Smith', 'False')", cn)
            cn.Open()
            cmd.ExecuteNonQuery()
        End Using
        AddCar("AB12CDE", "01/01/2011", "20000", "150")
        Allocate(0, 0, True, Sub(f) Pick(f, "cboRegNo", 0), Nothing, Nothing)
        Using parent As New Form
            Assert.True(New cP11d(2013).GenerateP11db(parent, 1, New ClientMaintenance.objClientMaintenance().GetClientTable(3, 1), 2013))
        End Using
        Assert.Equal(4200D, CDec(Rows("SELECT * FROM P11d WHERE ClientId = 2")(0)("c1CashEquiv")))
        ' 13.8% of the 4,200 car benefit.
        Assert.Equal(579.6, CDbl(Rows("SELECT * FROM P11db")(0)("NICsPayable2002")), 2)
    End Sub

    <Fact>
    Public Sub AReplacedCarEndsOnTheDayItsReplacementStartsAndEachIsChargedForItsDays()
        AddCar("OLD1", "01/01/2011", "20000", "150")
        AddCar("NEW2", "01/01/2011", "20000", "150")
        Allocate(0, 0, True, Sub(f) Pick(f, "cboRegNo", 0), Nothing, Nothing)
        Allocate(0, 0, True, Sub(f) Pick(f, "cboRegNo", 0),
                 Sub(f)
                     ' The first car in the replacing list is OLD1, as the ReplacingRegNo check
                     ' below confirms, and it is replaced from 10 October 2012.
                     CType(Ctl(f, "rdoReplacing"), RadioButton).Checked = True
                     Pick(f, "cboReplacing", 0)
                     SetDate(f, "dtpReplaced", "10/10/2012")
                 End Sub, Nothing)

        Dim alloc = Rows("SELECT * FROM ClientCars ORDER BY CarsId")
        ' The old allocation is withdrawn on the replacement day and the new one starts on the
        ' same day.
        Assert.Equal(#10/10/2012#, CDate(alloc(0)("DateWithdrawn")))
        Assert.Equal(5, CInt(alloc(0)("RecordType")))
        Assert.Equal(#10/10/2012#, CDate(alloc(1)("DateAvailable")))
        Assert.Equal("OLD1", alloc(1)("ReplacingRegNo"))

        ' OLD1 is unavailable 177 days (10 Oct to 5 Apr), NEW2 187 (6 Apr to 10 Oct), of 365.
        Assert.True(New cReports(2013).GenerateWS2(2, 2013))
        Dim ws2 = Rows("SELECT * FROM WS2")
        ' Sorted as text, 177 comes before 187.
        Assert.Equal({"177", "187"}, ws2.Cast(Of DataRow).Select(Function(r) CStr(r("DaysUnavail"))).OrderBy(Function(d) d).ToArray())
        ' Each 4,200 charge loses its unavailable days' share, rounded to whole pounds: 4,200 x
        ' 177 / 365 = 2,036.71 gives 2,037, and 4,200 x 187 / 365 = 2,151.78 gives 2,152.
        Assert.Equal(4200D - 2037D + 4200D - 2152D, ws2.Cast(Of DataRow).Sum(Function(r) CDec(r("5U"))))
    End Sub

    <Fact>
    Public Sub AWithdrawnAllocationKeepsItsWithdrawalDate()
        AddCar("AB12CDE", "01/01/2011", "20000", "150")
        Allocate(0, 0, True, Sub(f) Pick(f, "cboRegNo", 0), Nothing, Nothing)
        Dim allocation As DataRow = Rows("SELECT * FROM ClientCars")(0)
        ' The existing allocation is reopened with its own ids and isNew False, and the employee
        ' page is left as it is.
        Allocate(CInt(allocation("CarsId")), CInt(allocation("ClientCarsId")), False, Nothing,
                 Sub(f)
                     CType(Ctl(f, "rdoWithdraw"), RadioButton).Checked = True
                     SetDate(f, "dtpDateWithdraw", "12/12/2012")
                 End Sub, Nothing)
        allocation = Rows("SELECT * FROM ClientCars")(0)
        Assert.Equal(#12/12/2012#, CDate(allocation("DateWithdrawn")))
        ' The same RecordType 5 that the replaced car gets.
        Assert.Equal(5, CInt(allocation("RecordType")))
    End Sub

    <Fact>
    Public Sub ACarEditedKeepsItsRowAndADeletedCarTakesItsAllocationsWithIt()
        AddCar("AB12CDE", "01/01/2011", "20000", "150")
        Dim carsId As Integer = CInt(Rows("SELECT * FROM Cars")(0)("CarsId"))
        Dim edit As New frmCars
        OnShown(edit, Sub()
                          Ctl(edit, "txtPriceNew").Text = "25000"
                          Click(edit, "btnSave")
                      End Sub)
        ' Reopening with the car's id saves over its row, as the count of 1 below shows.
        edit.ShowForm(carsId, -1, False)
        Dim cars = Rows("SELECT * FROM Cars")
        Assert.Equal(1, cars.Count)
        Assert.Equal(25000D, CDec(cars(0)("PriceNew")))
        Assert.Equal("AB12CDE", cars(0)("RegNo"))

        Allocate(0, 0, True, Sub(f) Pick(f, "cboRegNo", 0), Nothing, Nothing)
        Dim delete As New frmCars
        OnShown(delete, Sub() Click(delete, "btnSave"))
        ' True deletes on Save, after the confirmation box that the closer answers with its first
        ' button.
        delete.ShowForm(carsId, -1, True)
        Assert.Equal({"Delete car registration: AB12CDE and its allocations?"}, messages)
        ' Cleared so the empty check in Dispose passes.
        messages.Clear()
        Assert.Equal(0, Rows("SELECT * FROM Cars").Count)
        Assert.Equal(0, Rows("SELECT * FROM ClientCars").Count)
    End Sub

    <Fact>
    Public Sub ACarWithNoRegistrationIsRefused()
        ' Saving with no registration shows the refusal and stores nothing.
        AddCar("", "01/01/2011", "20000", "150")
        Assert.Equal({"Please enter the registration number."}, messages)
        messages.Clear()
        Assert.Equal(0, Rows("SELECT * FROM Cars").Count)
    End Sub

End Class

''' <summary>Rules the car jobs rest on, without a data file.</summary>
Public Class CarsRulesTests

    <Fact>
    Public Sub AWithdrawnCarIsOfferedForANewAllocationAndAnAllocatedOneIsNot()
        Dim cars As New CarsCollection
        Dim withdrawn As Car = cars.Add(New Car With {.CarsId = 1, .RegNo = "W1"})
        withdrawn.CarAllocations.Add(New Allocation With {.ClientId = 7, .DateWithdrawn = #1/5/2012#})
        Dim allocated As Car = cars.Add(New Car With {.CarsId = 2, .RegNo = "A1"})
        allocated.CarAllocations.Add(New Allocation With {.ClientId = 7})
        cars.Add(New Car With {.CarsId = 3, .RegNo = "N1"})

        ' W1 is free because its only allocation has a withdrawal date and A1's has none; the
        ' order follows insertion, and GetClientCars(7) counts both allocated cars, withdrawn or
        ' not.
        Dim free As CarsCollection = cars.GetUnAllocatedCars()
        Assert.Equal(New String() {"W1", "N1"}, free.Cast(Of Car).Select(Function(c) c.RegNo).ToArray())
        Assert.Equal(2, cars.GetClientCars(7).Count)
    End Sub

End Class
