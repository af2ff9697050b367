Imports System.Data.OleDb
Imports System.Reflection
Imports Brarozo.Cyvovan.Common
Imports Brarozo.Cyvovan.General
Imports Brarozo.Cyvovan.Loans

Public Class GeneralLoansTests
    Implements IDisposable

    ''' <summary>Each test points Globals.DataPath at a folder of its own, removed after, and
    ''' the setting is given back.</summary>
    Private ReadOnly dataPath As String = Globals.DataPath

    Public Sub Dispose() Implements IDisposable.Dispose
        ' A test that never called NewDataFile leaves DataPath unchanged, so there is no folder to
        ' delete. Otherwise the folder and everything in it is removed.
        If Globals.DataPath <> dataPath Then IO.Directory.Delete(Globals.DataPath, True)
        Globals.DataPath = dataPath
    End Sub

    ''' <summary>A new folder as DataPath, holding a P11d.mdb with the tables General and Loans use as
    ''' DataFile.XSD defines them (and the ADOX stand-in lays them out), and the rows given.</summary>
    Private Shared Sub NewDataFile(ParamArray rows As String())
        ' The trailing separator matters because paths are built by appending file names straight
        ' to DataPath.
        Dim dir = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString("N")) & IO.Path.DirectorySeparatorChar
        IO.Directory.CreateDirectory(dir)
        Globals.DataPath = dir
        ' Tables are created and filled through SQLite but read back through OleDb, as the program
        ' reads them. AUTOINCREMENT makes the first General or Loans row Reference 1, which the
        ' edit and delete tests open. The two InterestRate rows cover the 2004 and 2005 tax years.
        Sql("CREATE TABLE [General] (Reference INTEGER PRIMARY KEY AUTOINCREMENT, ClientID INT, BenefitID INT, BenefitDescription TEXT(50), SubBenefitId INT, DescriptionText MEMO, Cost CURRENCY, AmountGood CURRENCY, Total CURRENCY, [YesNo] YESNO, Trading YESNO, S198Claim YESNO, FuelCharge CURRENCY, TaxYear INT)",
            "CREATE TABLE BenefitDescription (ID INT PRIMARY KEY, Description TEXT(50))",
            "CREATE TABLE SubBenefit (BenefitId INT, SubBenefitId INT, Description TEXT(50))",
            "CREATE TABLE Loans (Reference INTEGER PRIMARY KEY AUTOINCREMENT, ClientID INT, LoanID TEXT(50), LoanType TEXT(50), Notes MEMO, OutstandingMade CURRENCY, OutstandingDischarged CURRENCY, MaximumOutstanding CURRENCY, InterestPaid CURRENCY, DateMade DATETIME, DateDischarged DATETIME, CashEquivalent CURRENCY, JointBorrowers INT, TaxYear INT)",
            "CREATE TABLE LoanTypes (ID TEXT(50) PRIMARY KEY, Description TEXT(50))",
            "CREATE TABLE InterestRate (InterestRate DOUBLE, DateFrom DATETIME, DateTo DATETIME)",
            "INSERT INTO InterestRate VALUES (4, '2003-04-06 00:00:00', '2004-04-05 00:00:00'), (5, '2004-04-06 00:00:00', '2005-04-05 00:00:00')")
        ' The given rows go in after the tables exist; with none given, nothing is added.
        Sql(rows)
    End Sub

    Private Shared Sub Sql(ParamArray statements As String())
        ' One connection runs the statements in order; a failing statement throws and the rest are
        ' not run.
        Using cn As New Mono.Data.Sqlite.SqliteConnection("Data Source=" & Globals.DataPath & "P11d.mdb")
            cn.Open()
            For Each statement In statements
                Using cmd As New Mono.Data.Sqlite.SqliteCommand(statement, cn)
                    cmd.ExecuteNonQuery()
                End Using
            Next
        End Using
    End Sub

    ''' <summary>The rows as the program reads them back, through OleDb.</summary>
    Private Shared Function Rows(table As String) As DataRowCollection
        Dim result As New DataTable()
        Using da As New OleDbDataAdapter("SELECT * FROM [" & table & "]", "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Globals.DataPath & "P11d.mdb")
            da.Fill(result)
        End Using
        Return result.Rows
    End Function

    Private Shared Function Ctl(form As Form, name As String) As Control
        Return form.Controls.Find(name, True)(0)
    End Function

    ''' <summary>What the user does in a box: types the text, then leaves it (Leave, then the
    ''' Validating that writes a bound box to its row).</summary>
    Private Shared Sub Type(form As Form, name As String, text As String)
        Dim box = Ctl(form, name)
        ' Late binding sets Text through the control's runtime type, so a Text that the control's
        ' class declares with Shadows is the one set.
        CObj(box).Text = text
        For Each raise In {"OnLeave", "OnValidating"}
            ' Both methods are protected, so they are raised by reflection, each with its own
            ' event args. A Cancel set during Validating is never looked at.
            GetType(Control).GetMethod(raise, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(box, {If(raise = "OnLeave", EventArgs.Empty, New ComponentModel.CancelEventArgs())})
        Next
    End Sub

    ''' <summary>Runs the user's steps once the dialog shows; a dialog still open after them is closed.</summary>
    Private Shared Sub OnShown(form As Form, steps As Action)
        AddHandler form.Shown, Sub()
                                   steps()
                                   ' Close ends the modal loop, so ShowForm or ShowDialog returns.
                                   ' An exception from the steps is not caught here.
                                   If form.Visible Then form.Close()
                               End Sub
    End Sub

    Private Shared Sub Click(form As Form, name As String)
        CType(Ctl(form, name), Button).PerformClick()
    End Sub

    Private Const Medical As String = "INSERT INTO BenefitDescription VALUES (11, 'Medical')"
    ''' <summary>
    ''' A saved benefit for client 7 in 2005: a cost of 100 less 30 made good, for a total of 70. In
    ''' a fresh file it takes Reference 1.
    ''' </summary>
    Private Const SavedMedical As String = "INSERT INTO [General] (ClientID, BenefitID, BenefitDescription, Cost, AmountGood, Total, [YesNo], Trading, S198Claim, TaxYear) VALUES (7, 11, 'Medical', 100, 30, 70, 0, 0, 0, 2005)"

    ''' <summary>The employee's name for an edit comes from ClientMaintenance's client data in CentralDb.mdb.</summary>
    Private Shared Sub Employee()
        Using cn As New Mono.Data.Sqlite.SqliteConnection("Data Source=" & Globals.DataPath & "CentralDb.mdb")
            cn.Open()
            ' Only Title, FirstName and Surname are filled for client 7, and the edit form joins
            ' them as its employee name.
            Using cmd As New Mono.Data.Sqlite.SqliteCommand("CREATE TABLE ClientData (ClientId INT PRIMARY KEY, Title, FirstName, Surname, Address, BusCustomer, BusName, BusSupplier, ClientType, Contact, DateOfBirth, Email, EmployerId, Fax, Female, Inital, Male, [Memo], Postcode, Telephone, Director, PAYEReference, WorkNumber, NINO, PMWClientId, TaxCode, TaxDistrict, TaxReference, AccountsOffice); INSERT INTO ClientData (ClientId, Title, FirstName, Surname) VALUES (7, 'Mr', 'A', 'Smith')", cn)
                cmd.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub AddedGeneralBenefitIsSavedWithCostLessMadeGood()
        ' Two sub-benefits sit under type 11, so the combo has a first entry.
        NewDataFile(Medical, "INSERT INTO SubBenefit VALUES (11, 0, 'Insurance'), (11, 1, 'Treatment')")
        Dim form As New Records(2005)
        OnShown(form, Sub()
                          ' Typing 11 and leaving picks the Medical type; 100 less 30 made good
                          ' gives the total of 70.
                          Type(form, "txtTypeID", "11")
                          Type(form, "txtCost", "100")
                          Type(form, "txtAmountGood", "30")
                          Click(form, "btnUpdate")
                      End Sub)
        ' -1 opens a new record, with the employee's name passed in.
        form.ShowForm(-1, "Mr A Smith", 7, 2005, False)

        Dim row = Rows("General")(0)
        Assert.Equal({7, 2005, 11}, {CInt(row("ClientID")), CInt(row("TaxYear")), CInt(row("BenefitID"))})
        Assert.Equal("Medical", row("BenefitDescription"))
        Assert.Equal(70D, CDec(row("Total")))
        ' The sub-benefit the combo shows, the first, untouched.
        Assert.Equal(0, row("SubBenefitId"))
    End Sub

    <Fact>
    Public Sub EditedGeneralBenefitIsSavedOverTheStoredRow()
        NewDataFile(Medical, SavedMedical)
        Employee()
        Dim form As New Records(2005)
        OnShown(form, Sub()
                          ' With ShowForm given Reference 1 and an empty name, the name comes from
                          ' CentralDb.mdb.
                          Assert.Equal("Mr A Smith", Ctl(form, "txtEmployee").Text)
                          ' 45 made good on the stored cost of 100 leaves 55.
                          Type(form, "txtAmountGood", "45")
                          Click(form, "btnUpdate")
                      End Sub)
        form.ShowForm(1, "", 7, 2005, False)

        Dim row = Rows("General")(0)
        Assert.Equal({45D, 55D}, {CDec(row("AmountGood")), CDec(row("Total"))})
    End Sub

    <Fact>
    Public Sub DeletedGeneralBenefitIsGone()
        NewDataFile(Medical, SavedMedical)
        Employee()
        Dim form As New Records(2005)
        OnShown(form, Sub() Click(form, "btnUpdate"))
        ' The last argument opens Reference 1 for deletion, and btnUpdate carries it out.
        form.ShowForm(1, "", 7, 2005, True)

        Assert.Equal(0, Rows("General").Count)
    End Sub

    <Theory>
    <InlineData("3", 130)>
    <InlineData("19", 30)>
    Public Sub TotalAddsTheTaxToTheCostForExpensesDisallowedAndIsTheTaxAloneForTaxPaid(typeId As String, total As Decimal)
        ' For type 3 the total is the cost plus the amount in txtAmountGood (100 + 30 = 130); for
        ' type 19 it is that amount alone (30).
        NewDataFile("INSERT INTO BenefitDescription VALUES (3, 'Payments made on behalf of employee'), (19, 'Tax paid on the director''s behalf')")
        Dim form As New Records(2005)
        OnShown(form, Sub()
                          Type(form, "txtTypeID", typeId)
                          Type(form, "txtCost", "100")
                          Type(form, "txtAmountGood", "30")
                          Assert.Equal(total, CDec(Ctl(form, "txtTotal").Text))
                      End Sub)
        form.ShowForm(-1, "Mr A Smith", 7, 2005, False)
    End Sub

    <Fact>
    Public Sub BenefitTypesHidesShareOptionsFrom2005AndHandsBackTheChosenType()
        ' Type 20 is left out of the grid for 2005, so only Medical is listed and btnSelect hands
        ' back that row.
        NewDataFile(Medical, "INSERT INTO BenefitDescription VALUES (20, 'Share options')")
        Dim picker As New BenefitTypes(2005)
        Dim listed As Integer
        OnShown(picker, Sub()
                            ' The grid's BindingContext gives the currency manager for its data
                            ' source, and its Count is the number of rows listed.
                            listed = CType(Ctl(picker, "grdTypes"), DataGrid).BindingContext(CType(Ctl(picker, "grdTypes"), DataGrid).DataSource).Count
                            Click(picker, "btnSelect")
                        End Sub)
        picker.ShowDialog()

        ' GetBenefitType fills the two strings passed to it.
        Dim description = "", id = ""
        picker.GetBenefitType(description, id)
        Assert.True(picker.bTypeSelected)
        Assert.Equal({"1", "Medical", "11"}, {CStr(listed), description, id})
    End Sub

    <Fact>
    Public Sub AddedLoanIsSavedWithTheCashEquivalentAtTheTaxYearsRate()
        NewDataFile()
        Dim form As New frmRecords(2005)
        ' The employee and the record (-1 for a new one) are set before the dialog shows.
        form.SetEmployee("Mr A Smith", 7)
        form.Edit(-1)
        OnShown(form, Sub()
                          Type(form, "txtDateMade", "2004-06-10")
                          Type(form, "txtOutstandingMade", "10000")
                          Type(form, "txtOutStandingDischarged", "6000")
                          Type(form, "txtTotInterestpaid", "50")
                          Click(form, "btnUpdate")
                      End Sub)
        form.ShowDialog()

        ' 8000 average at 5% for the 9 whole tax months from 10 June, less the 50 paid.
        Dim row = Rows("Loans")(0)
        Assert.Equal({7, 2005}, {CInt(row("ClientID")), CInt(row("TaxYear"))})
        Assert.Equal(New Date(2004, 6, 10), CDate(row("DateMade")))
        ' 8,000 × 5% × 9/12 = 300; less the 50 paid, that gives 250.
        Assert.Equal(250D, CDec(row("CashEquivalent")))
    End Sub

    <Fact>
    Public Sub EditedLoanKeepsNoNegativeCashEquivalentWhenMoreInterestIsPaid()
        ' Stored with a cash equivalent of 400 and no date made.
        NewDataFile("INSERT INTO Loans (ClientID, OutstandingMade, OutstandingDischarged, InterestPaid, CashEquivalent, TaxYear) VALUES (7, 10000, 6000, 0, 400, 2005)")
        Dim form As New frmRecords(2005)
        form.SetEmployee("Mr A Smith", 7)
        form.Edit(1)
        OnShown(form, Sub()
                          Type(form, "txtTotInterestpaid", "500")
                          Click(form, "btnUpdate")
                      End Sub)
        form.ShowDialog()

        Dim row = Rows("Loans")(0)
        ' The 500 of interest paid outweighs the benefit, and the cash equivalent is held at 0
        ' rather than going negative.
        Assert.Equal({500D, 0D}, {CDec(row("InterestPaid")), CDec(row("CashEquivalent"))})
    End Sub

    <Fact>
    Public Sub DeletedLoanIsGone()
        NewDataFile("INSERT INTO Loans (ClientID, OutstandingMade, TaxYear) VALUES (7, 10000, 2005)")
        Dim form As New frmRecords(2005)
        form.SetEmployee("Mr A Smith", 7)
        ' Delete(1) opens the stored loan for deletion, and btnUpdate carries it out.
        form.Delete(1)
        OnShown(form, Sub() Click(form, "btnUpdate"))
        form.ShowDialog()

        Assert.Equal(0, Rows("Loans").Count)
    End Sub

    <Fact>
    Public Sub LoanTypePickerHandsBackTheChosenType()
        NewDataFile("INSERT INTO LoanTypes VALUES ('2', 'House purchase')")
        Dim picker As New frmType()
        ' btnSelect takes the row the grid starts on, which is the only loan type.
        OnShown(picker, Sub() Click(picker, "btnSelect"))
        picker.ShowDialog()

        Dim description = "", code = ""
        picker.GetBenefitType(description, code)
        Assert.True(picker.bTypeSelected)
        Assert.Equal({"House purchase", "2"}, {description, code})
    End Sub

    <Fact>
    Public Sub LoanTypeCodeIsLookedUpInLoanTypes()
        NewDataFile("INSERT INTO LoanTypes VALUES ('2', 'House purchase')")
        Dim form As New frmRecords(2005)
        form.SetEmployee("Mr A Smith", 7)
        form.Edit(-1)
        Dim purpose = ""
        OnShown(form, Sub()
                          ' Leaving the code box looks the code up in LoanTypes and fills the
                          ' purpose box, which is read while the form is still open.
                          Type(form, "txtCode", "2")
                          purpose = Ctl(form, "txtPurpose").Text
                      End Sub)
        form.ShowDialog()

        Assert.Equal("House purchase", purpose)
    End Sub

End Class
