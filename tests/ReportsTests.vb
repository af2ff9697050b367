Imports System.Reflection
Imports Brarozo.Cyvovan.Common
Imports Brarozo.Cyvovan.Reports
Imports Brarozo.Cyvovan.Management.Run

''' <summary>The report jobs: Reports computes a form's figures from the benefits entered and the program's
''' Reports form shows them through the report definitions the build copies to Reports/. frmMain's
''' report menus stand behind the licence (a business must be registered for the product), so
''' these tests drive Reports and the Reports form directly, as frmMain's CallReport joins them.</summary>
Public Class ReportsTests
    Implements IDisposable

    ''' <summary>
    ''' These values are captured when the instance is built, so Dispose can put them back for the
    ''' tests that follow. xUnit builds a new instance for each test.
    ''' </summary>
    Private ReadOnly oldDir As String = Environment.CurrentDirectory
    Private ReadOnly oldPaths As String() = {Globals.DataPath, Globals.ReportsPath}
    ''' <summary>
    ''' Holds the text of each message box the closer answered. Dispose asserts the list is empty,
    ''' so any message box fails the test unless the test clears the list itself.
    ''' </summary>
    Private ReadOnly messages As New List(Of String)
    ''' <summary>
    ''' A Windows Forms timer ticks on the UI thread only while messages are pumped. That happens
    ''' inside a modal box's own loop, so a box can be answered while the call that raised it is
    ''' still waiting.
    ''' </summary>
    Private ReadOnly closer As New Timer With {.Interval = 300}

    ''' <summary>A new current folder holding the P11d.mdb the program makes and a CentralDb.mdb
    ''' with business 1 (Acme Ltd) and its employee 2 (Ann Smith); the shipped report definitions.
    ''' A message box shown is noted and answered with its first button.</summary>
    Public Sub New()
        ' Each instance gets its own temporary folder, so tests never share database files.
        Dim dir As String = IO.Path.Combine(IO.Path.GetTempPath(), "reports-" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(dir)
        Environment.CurrentDirectory = dir
        ' The test's own Sql calls use relative file names, and these resolve against the current
        ' folder set above.
        Globals.DataPath = ""
        Globals.ConfigPath = dir
        ' Points at the Reports folder beside the test binaries and ends with a separator.
        Globals.ReportsPath = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Reports") & IO.Path.DirectorySeparatorChar
        ' The schema runs first, then the business, then the employee row whose EmployerId 1 names
        ' that business. The tests refer to the business as 1 and the employee as 2.
        Sql("CentralDb.mdb", IO.File.ReadAllText(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../src/Brarozo.Cyvovan.Common/CentralDb.sql")),
            "INSERT INTO ClientData (ClientType, BusName, PAYEReference) VALUES ('0', 'Acme Ltd', '123/A456')",
            "INSERT INTO ClientData (EmployerId, ClientType, Title, FirstName, Surname, NINO, TaxCode, Address, Male) VALUES (1, '1', 'Ms', 'Ann', 'Smith', 'AB123456C', '810L', '1 High St', 'False')")
        ' OpenForms is copied with ToArray because clicking a box's button closes it, which would
        ' change the collection during enumeration. The box's form class is nested in MessageBox
        ' (hence DeclaringType), and its text is read by reflection from a non-public field.
        AddHandler closer.Tick, Sub()
                                    For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray()
                                        If f.GetType().DeclaringType Is GetType(MessageBox) Then messages.Add(CStr(f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f))) : f.Controls.OfType(Of Button).First().PerformClick()
                                    Next
                                End Sub
        ' The timer starts before DoUpgrade, so a box raised while P11d.mdb is being made is
        ' answered instead of blocking the constructor.
        closer.Start()
        Using parent As New Form
            ' Makes P11d.mdb in the current folder. The parent form lives only for the length of
            ' the call.
            Assert.True(New Database().DoUpgrade(parent, True, "P11d.mdb"))
        End Using
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        closer.Dispose()
        Environment.CurrentDirectory = oldDir
        Globals.DataPath = oldPaths(0)
        Globals.ReportsPath = oldPaths(1)
        ' The check runs last, after the paths are restored, so a failure here still leaves the
        ' shared state reset.
        Assert.Empty(messages)
    End Sub

    ''' <summary>
    ''' The statements run in the order given, each as its own command on one open connection. A
    ''' failing statement throws and the rest do not run.
    ''' </summary>
    Private Shared Sub Sql(file As String, ParamArray statements As String())
        Using cn As New Mono.Data.Sqlite.SqliteConnection("Data Source=" & file)
            cn.Open()
            For Each statement In statements
                Using cmd As New Mono.Data.Sqlite.SqliteCommand(statement, cn)
                    cmd.ExecuteNonQuery()
                End Using
            Next
        End Using
    End Sub

    ''' <summary>
    ''' Fetches the employee data through the program's own client maintenance code, passing the
    ''' arguments as they stand.
    ''' </summary>
    Private Shared Function Employee() As DataTable
        Return New ClientMaintenance.objClientMaintenance().GetEmployeeTable(3, 2)
    End Function

    ''' <summary>Opens the report in the Reports form (with its subreports) and gives back the
    ''' first row the window shows of the table named, read from the viewer's grid.</summary>
    Private Shared Function Shown(report As String, table As String, ParamArray subreports As String()) As DataRow
        ' Opens the form with the business name and id. Using disposes the form once the row has
        ' been taken.
        Using form As New Management.Run.Reports(report, "Acme Ltd", "1")
            For Each subreport In subreports
                ' Subreports are registered before Show, in the order given.
                form.SetSubReport(subreport)
            Next
            form.Show()
            ' Searches grids at any depth for the one whose table name ends with ": " followed by
            ' the table asked for, for example ": P11d". First throws if no grid matches, which
            ' fails the test.
            Dim grid = Controls(form).OfType(Of DataGridView).First(Function(g) CType(g.DataSource, DataTable).TableName.EndsWith(": " & table))
            ' The window must show at least one row; an empty table throws here.
            Return CType(grid.DataSource, DataTable).Rows(0)
        End Using
    End Function

    Private Shared Function Controls(parent As Control) As IEnumerable(Of Control)
        ' Flattens the tree depth first: each control comes before all of its descendants, and a
        ' control with no children yields only itself.
        Return parent.Controls.Cast(Of Control).SelectMany(Function(c) {c}.Concat(Controls(c)))
    End Function

    <Fact>
    Public Sub P11dShowsTheEmployeesMedicalBenefit()
        ' One medical benefit: a cost of 500 less 100 made good gives the Total of 400 that the
        ' cash equivalent should show.
        Sql("P11d.mdb", "INSERT INTO [General] (ClientID, BenefitID, BenefitDescription, Cost, AmountGood, Total, TaxYear) VALUES (2, 11, 'Medical', 500, 100, 400, 2013)")
        Assert.True(New cP11d(2013).GenerateP11d(2, 2013))
        Dim row = Shown("P11D-2013.rpt", "P11d", "P11dWS4-2013.rpt", "P11DAssetsSchedule.rpt")
        Assert.Equal(400D, CDec(row("PrivateMedicalCashEquiv")))
    End Sub

    <Fact>
    Public Sub AThirdCarGoesOnTheCarsReport()
        ' Each pass adds a business car and links it to employee 2. Car 1 gets RecordType 1 and
        ' cars 2 and 3 get RecordType 3.
        For car = 1 To 3
            Sql("P11d.mdb", $"INSERT INTO Cars (CarsId, BusinessId, RegNo, Make, Model, EngineSize, FuelType, CO2Emmission, PriceNew, PriceAccessories, DateFirstRegistered) VALUES ({car}, 1, 'CAR{car}', 'Ford', 'Focus', 1600, 'P', 150, 20000, 0, '2011-01-01 00:00:00')",
                $"INSERT INTO ClientCars (ClientId, CarsId, RecordType, DateAvailable, PrivateUse, PrivateUseFuel, CapitalContribution, PrivateUseSum, PrivateFrequency, Accessories) VALUES (2, {car}, {If(car = 1, 1, 3)}, '2012-04-06 00:00:00', -1, 0, 0, 0, 1, 0)")
        Next
        Dim p11d As New cP11d(2013)
        ' PrintCarsReport is called on the same instance after generation and must report true
        ' before the cars report is opened.
        Assert.True(p11d.GenerateP11d(2, 2013))
        Assert.True(p11d.PrintCarsReport)
        ' 2012-13: 150 g/km petrol is 21% of the 20,000 list price.
        Assert.Equal(4200D, CDec(Shown("CarsReport.rpt", "CarsReport")("c1CashEquiv")))
    End Sub

    <Fact>
    Public Sub P11dbChargesClass1AOnTheBenefitsWithTheAdjustments()
        Sql("P11d.mdb", "INSERT INTO [General] (ClientID, BenefitID, BenefitDescription, Cost, AmountGood, Total, TaxYear) VALUES (2, 11, 'Medical', 500, 100, 400, 2013)",
            "INSERT INTO NICAdjustments (ClientID, NoPayments, AllPayments, AlreadySent, NICAdjustmentAddedDesc, NICAdjustmentAddedAmount, NICAdjustmentRemovedAmount) VALUES (1, 0, 0, 0, 'Bonus', 100, 0)")
        ' The same instance carries the cancelled state into GenerateP11db, so the assertion below
        ' shows the new run still completes.
        Dim report As New cP11d(2013)
        ' Cancel pressed in an earlier run of the report stops that run alone.
        GetType(cP11d).GetMethod("ProgressBarCancel", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(report, Nothing)
        Using parent As New Form
            ' GetClientTable(3, 1) supplies business 1, the ClientID the NIC adjustment was
            ' entered under.
            Assert.True(report.GenerateP11db(parent, 1, New ClientMaintenance.objClientMaintenance().GetClientTable(3, 1), 2013))
        End Using
        Dim row = Shown("P11Db-2013.rpt", "P11db")
        ' 500 is the benefit of 400 plus the 100 added in the adjustment.
        Assert.Equal(500D, CDec(row("TotalBenefitsDue")))
        ' 13.8% of the 400 benefit and the 100 added.
        Assert.Equal(69.0, CDbl(row("NICsPayableEnd")), 2)
    End Sub

    <Fact>
    Public Sub P9dShowsTheExpensePaymentsSummed()
        ' Two expense payments of 100 and 50 under benefit 1 for 2013, which the report sums to
        ' 150.
        Sql("P11d.mdb", "INSERT INTO [General] (ClientID, BenefitID, Cost, Total, TaxYear) VALUES (2, 1, 100, 100, 2013), (2, 1, 50, 50, 2013)")
        Assert.True(New cP11d(2013).GenerateP9D(2, 2013))
        Assert.Equal(150D, CDec(Shown("P9D-2013.rpt", "P9d")("ExpensePacyments")))
    End Sub

    <Fact>
    Public Sub P46CarShowsTheListPriceWithAccessories()
        Sql("P11d.mdb", "INSERT INTO Cars (CarsId, BusinessId, RegNo, Make, Model, EngineSize, FuelType, CO2Emmission, PriceNew, PriceAccessories, DateFirstRegistered) VALUES (1, 1, 'AB12CDE', 'Ford', 'Focus', 1600, 'P', 150, 20000, 500, '2011-01-01 00:00:00')",
            "INSERT INTO ClientCars (ClientId, CarsId, RecordType, DateAvailable, PrivateUse, PrivateUseFuel, CapitalContribution, PrivateUseSum, PrivateFrequency, Accessories) VALUES (2, 1, 1, '2012-06-01 00:00:00', -1, 0, 0, 0, 1, 0)")
        Assert.True(New cP11d(2013).GenerateP46Cars(2, 1, 2013, False))
        ' A list price of 20,000 plus 500 of accessories gives 20,500.
        Assert.Equal(20500D, CDec(Shown("P46Car-2013.rpt", "P46Cars")("priceCar")))
    End Sub

    <Fact>
    Public Sub S336ClaimListsTheEmployeeWithAClaim()
        ' A flagged claim of 80 under benefit 14 puts employee 2 on the claim report, by name and
        ' NINO.
        Sql("P11d.mdb", "INSERT INTO [General] (ClientID, BenefitID, Total, S198Claim, TaxYear) VALUES (2, 14, 80, -1, 2013)")
        Assert.True(New cP11d(2013).GenerateS198S336Claim(1, Employee()))
        Dim row = Shown("S336Claim.rpt", "S198Claim")
        Assert.Equal("Ann Smith", row("ClientName"))
        Assert.Equal("AB123456C", row("NINO"))
    End Sub

    <Fact>
    Public Sub S232ClaimListsTheEmployeeWithTheEmployersReference()
        ' A flagged mileage row for 2013. The report adds the title to the name and takes the PAYE
        ' reference from business 1.
        Sql("P11d.mdb", "INSERT INTO Mileage (ClientId, TaxYear, S232Claim) VALUES (2, 2013, -1)")
        Assert.True(New cP11d(2013).GenerateS232Claim(1, Employee()))
        Dim row = Shown("S232Claim.rpt", "S232Claim")
        Assert.Equal("Ms Ann Smith", row("ClientName"))
        Assert.Equal("123/A456", row("PAYERef"))
    End Sub

    <Fact>
    Public Sub Worksheet4ChargesALoanAtTheYearsOfficialRate()
        Sql("P11d.mdb", "INSERT INTO Loans (ClientID, LoanID, LoanType, OutstandingMade, OutstandingDischarged, MaximumOutstanding, InterestPaid, DateMade, TaxYear, JointBorrowers) VALUES (2, 1, '2', 10000, 10000, 10000, 100, '2010-01-01 00:00:00', 2013, 1)")
        ' This worksheet is generated through cReports rather than cP11d, for employee 2 and 2013.
        Assert.True(New cReports(2013).GenerateWS4(2, 2013, "", False))
        ' 2012-13's official rate of 4% on an average 10,000 for 12 months, less 100 paid.
        Assert.Equal(300D, CDec(Shown("P11dWS4-2013.rpt", "WS4")("Loan1L")))
    End Sub

    <Fact>
    Public Sub CompanyCarReportNamesTheBusinessAndShowsItsCarsAlone()
        ' Another business's car comes first in the table; the report selects the client's own.
        Sql("P11d.mdb", "INSERT INTO Cars (CarsId, BusinessId, RegNo, PriceNew) VALUES (1, 9, 'ZZ99ZZZ', 1), (2, 1, 'AB12CDE', 20000)")
        ' The first opening checks that a label shows the selection on the business name. The
        ' second opening, through Shown, reads the grid.
        Using form As New Management.Run.Reports("CompanyCarReport.rpt", "Acme Ltd", "1")
            form.Show()
            Assert.Contains(Controls(form).OfType(Of Label), Function(l) l.Text.Contains("fCompanyName = 'Acme Ltd'"))
        End Using
        Assert.Equal("AB12CDE", Shown("CompanyCarReport.rpt", "Cars")("RegNo"))
    End Sub

    <Fact>
    Public Sub MultipleCopyPrintWritesEachCopyWithTheFigures()
        Dim printed As String = IO.Path.Combine(Environment.CurrentDirectory, "printed")
        ' Sends printed copies to files in this folder, as the file count below shows. The
        ' variable is cleared after the form closes, so no other test is affected.
        Environment.SetEnvironmentVariable("CRYSTAL_PRINT_DIR", printed)
        Sql("P11d.mdb", "INSERT INTO [General] (ClientID, BenefitID, Cost, Total, TaxYear) VALUES (2, 1, 150, 150, 2013)")
        Assert.True(New cP11d(2013).GenerateP9D(2, 2013))
        ' The form gets only the report name. The second timer answers the Input box that asks for
        ' the number of copies.
        Using form As New Management.Run.Reports("P9D-2013.rpt"), answer As New Timer With {.Interval = 200}
            AddHandler answer.Tick, Sub()
                                        For Each input In Application.OpenForms.OfType(Of Input).ToArray()
                                            ' Two copies are entered and OK is clicked, which
                                            ' gives the two files counted below.
                                            input.txtText.Text = "2"
                                            CType(input.Controls.Find("btnOK", True)(0), Button).PerformClick()
                                        Next
                                    End Sub
            answer.Start()
            form.Show()
            ' PerformClick raises Click synchronously. The two timers answer the Input box and the
            ' "Printed" message while it runs.
            CType(form.Controls.Find("btnMultiplePrint", True)(0), Button).PerformClick()
        End Using
        Environment.SetEnvironmentVariable("CRYSTAL_PRINT_DIR", Nothing)
        Assert.Equal({"Printed"}, messages)
        ' Cleared so that Dispose's empty check does not fail on the message this test expects.
        messages.Clear()
        Dim copies = IO.Directory.GetFiles(printed)
        Assert.Equal(2, copies.Length)
        ' Each file must hold the figure 150 between tabs, showing that every copy carries the
        ' report's figures.
        Assert.All(copies, Sub(f) Assert.Contains(vbTab & "150" & vbTab, IO.File.ReadAllText(f)))
    End Sub

End Class
