Imports System.IO
Imports System.Reflection
Imports Brarozo.Cyvovan.ClientMaintenance
Imports Brarozo.Cyvovan.Common

''' <summary>
''' Client > Client select opens frmClient, whose Get Data and Refresh Data import a PAYE-Master
''' data file: here a file in the OleDb replacement's format (SQLite) holding the host's COM, DEP,
''' EMP and EMP2 tables. The dialogs are answered as a user would: PAYE-Master, the leavers option
''' given, the data file; a message box is noted and answered with its first button (Yes, OK).
''' </summary>
Public Class ImportTests
    Implements IDisposable

    Private ReadOnly oldDir As String = Environment.CurrentDirectory
    Private ReadOnly oldDataPath As String = Globals.DataPath
    Private ReadOnly messages As New List(Of String)
    Private ReadOnly tree As New List(Of String)
    Private ReadOnly driver As New Timer With {.Interval = 200}
    Private ReadOnly dta As String
    Private button, product, leavers, fileName As String

    ''' <summary>A new current folder holding CentralDb.mdb from Common's script and Harbour.dta: a
    ''' business, departments Sales, Works and UNUSED, two current employees (LStatus 7), one who
    ''' left this period (8) and one who left this year (9).</summary>
    Public Sub New()
        Dim dir As String = Path.Combine(Path.GetTempPath(), "import-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(dir)
        Environment.CurrentDirectory = dir
        Globals.DataPath = ""
        Globals.ConfigPath = dir
        Sql("CentralDb.mdb", File.ReadAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../src/Brarozo.Cyvovan.Common/CentralDb.sql")))
        dta = Path.Combine(dir, "Harbour.dta")
        Sql(dta, "CREATE TABLE COM (CoName TEXT, CoAddr1 TEXT, CoPCode TEXT, CoTaxRef TEXT, CoTaxDistrict TEXT, CoAddr2 TEXT, CoAddr3 TEXT, FBIContactPhone TEXT, FBIContactFax TEXT, FBIContactEMail TEXT, FBIContactName TEXT, Memo TEXT);" &
            "CREATE TABLE DEP (DeptNo INTEGER PRIMARY KEY, DeptName TEXT);" &
            "CREATE TABLE EMP (EmpNo INTEGER PRIMARY KEY, Title TEXT, Forenames TEXT, Surname TEXT, Addr1 TEXT, BDate TEXT, Sex TEXT, NiNo TEXT, DeptNo INTEGER, LStatus TEXT, Addr2 TEXT, Addr3 TEXT, Addr4 TEXT, Pcode TEXT, Tel TEXT, Director YESNO, TaxCode TEXT);" &
            "CREATE TABLE EMP2 (EmpID INTEGER PRIMARY KEY, MEMO TEXT);" &
            "INSERT INTO COM (CoName, CoAddr1, CoPCode, CoTaxRef, CoTaxDistrict) VALUES ('Harbour Tools Ltd', '1 Quay St', 'BH15 1AA', '123/AB456', 'Poole');" &
            "INSERT INTO DEP VALUES (1, 'Sales'), (2, 'Works'), (3, 'UNUSED');" &
            "INSERT INTO EMP (EmpNo, Title, Forenames, Surname, Addr1, BDate, Sex, NiNo, DeptNo, LStatus) VALUES (1, 'Mr', 'John Paul', 'Ward', '2 High St', '19700314', 'M', 'AB123456C', 1, '7'), (2, 'Ms', 'Kate', 'Lane', NULL, '19800101', 'F', NULL, 2, '7')," &
            " (3, 'Mr', 'Sam', 'Gone', NULL, '', 'M', NULL, 2, '8'), (4, 'Mr', 'Tom', 'Older', NULL, '', 'M', NULL, 2, '9');" &
            "INSERT INTO EMP2 VALUES (1, 'note one');")
        AddHandler driver.Tick, AddressOf Drive
        driver.Start()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        driver.Dispose()
        Environment.CurrentDirectory = oldDir
        Globals.DataPath = oldDataPath
    End Sub

    Private Shared Function Sql(file As String, text As String) As DataTable
        Dim table As New DataTable()
        Using cn As New Mono.Data.Sqlite.SqliteConnection("Data Source=" & file), da As New Mono.Data.Sqlite.SqliteDataAdapter(text, cn)
            da.Fill(table)
        End Using
        Return table
    End Function

    Private Shared Sub Click(form As Form, name As String)
        Dim c As Object = form.Controls.Find(name, True)(0)
        c.PerformClick()
    End Sub

    Private Sub Drive()
        Dim forms As Form() = Application.OpenForms.Cast(Of Form).Where(Function(x) x.Visible).ToArray()
        Dim box As Form = forms.FirstOrDefault(Function(x) x.GetType().DeclaringType Is GetType(MessageBox))
        If box IsNot Nothing Then
            ' Mono's file dialog tells of a remembered folder that is gone: not the program's message.
            If Not forms.Any(Function(x) x.GetType().DeclaringType Is GetType(CommonDialog)) Then messages.Add(CStr(box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box)))
            box.Controls.OfType(Of Button).First().PerformClick()
            Return
        End If
        For Each f As Form In forms
            If TypeOf f Is ProductSelection Then
                Click(f, product) : Click(f, "btnOK")
            ElseIf TypeOf f Is LeaverSelection Then
                Click(f, leavers) : Click(f, "btnOK")
            ElseIf f.GetType().DeclaringType Is GetType(CommonDialog) Then
                ' Into the file's folder first (Mono's dialog opens in the folder it last showed), then the file.
                Dim inFolder As Boolean = f.Controls.OfType(Of ComboBox).Any(Function(c) c.GetType().Name = "DirComboBox" AndAlso c.Text = Path.GetFileName(Path.GetDirectoryName(fileName)))
                f.Controls.OfType(Of ComboBox).First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown AndAlso c.GetType() Is GetType(ComboBox)).Text = If(inFolder, fileName, Path.GetDirectoryName(fileName))
                f.BeginInvoke(New MethodInvoker(AddressOf f.Controls.OfType(Of Button).First(Function(b) b.Text = "Open").PerformClick))
            ElseIf (TypeOf f Is frmClient OrElse TypeOf f Is frmClientData) AndAlso button IsNot Nothing Then
                Dim b As String = button
                button = Nothing
                f.BeginInvoke(New MethodInvoker(Sub()
                                                    Click(f, b)
                                                    If Not f.Enabled Then tree.Add("frmClient left disabled") : f.Enabled = True
                                                    For Each business As TreeNode In CType(f.Controls.Find("tvClient", True)(0), TreeView).Nodes
                                                        tree.Add(business.Text)
                                                        tree.AddRange(business.Nodes.Cast(Of TreeNode).Select(Function(n) business.Text & "/" & n.Text))
                                                    Next
                                                    If TypeOf f Is frmClientData Then Click(f, "btnCancel") Else f.Close()
                                                End Sub))
            End If
        Next
    End Sub

    ''' <summary>Opens frmClient as Client > Client select does and clicks the button there.</summary>
    Private Sub Run(buttonName As String, leaversRadio As String, Optional productRadio As String = "RadioPAYE", Optional dataFile As String = Nothing)
        button = buttonName
        leavers = leaversRadio
        product = productRadio
        fileName = If(dataFile, dta)
        Call New objClientMaintenance().ClientSelect()
    End Sub

    ''' <summary>The first column of the query's rows on CentralDb.mdb, joined with ";".</summary>
    Private Shared Function Joined(query As String) As String
        Return String.Join(";", Sql("CentralDb.mdb", query).Rows.Cast(Of DataRow).Select(Function(r) CStr(r(0))))
    End Function

    Private Shared Function Employees() As String
        Return Joined("SELECT c.FirstName || ' ' || IFNULL(TRIM(c.Inital), '') || ' ' || c.Surname || ' ' || c.PMWClientId || ' ' || IFNULL(d.DepartmentName, '-') FROM ClientData c LEFT JOIN ClientDepartments cd ON cd.ClientId = c.ClientId LEFT JOIN Departments d ON d.DepartmentId = cd.DepartmentId WHERE c.ClientType = '1' ORDER BY c.ClientId")
    End Function

    ''' <summary>Quay.mdb, a file of the payroll products: business Quay Bakery Ltd, departments Bakery and
    ''' Shop, Bob (Bakery), Sue (Bakery, paid last in Shop) and a leaver.</summary>
    Private Shared Function PayrollFile() As String
        Dim mdb As String = Path.GetFullPath("Quay.mdb")
        Sql(mdb, "CREATE TABLE Company (Name TEXT, Address1 TEXT, IROSEMail TEXT, TaxEmployerRef TEXT, PreferencesString TEXT);" &
            "CREATE TABLE CompanyDepartments (DepartmentID INTEGER PRIMARY KEY, DepartmentName TEXT);" &
            "CREATE TABLE Employees (EmployeeNo INTEGER PRIMARY KEY, ActiveStatus INTEGER, Forename1 TEXT, Forename2 TEXT, Surname TEXT, Male YESNO, DepartmentNo INTEGER);" &
            "CREATE TABLE EmployeePayments (PayrollDate DATETIME, EmployeeNo INTEGER, DepartmentNo INTEGER);" &
            "INSERT INTO Company VALUES ('Quay Bakery Ltd', '3 Quay St', 'pay@quay.example', 'AB456', '000000000000000000100000');" &
            "INSERT INTO CompanyDepartments VALUES (10, 'Bakery'), (20, 'Shop');" &
            "INSERT INTO Employees VALUES (1, 1, 'Bob', 'James', 'Baker', 1, 10), (2, 1, 'Sue', NULL, 'Till', 0, 10), (3, 3, 'Ex', NULL, 'Staff', 1, 10);" &
            "INSERT INTO EmployeePayments VALUES ('2026-05-31 00:00:00', 2, 20), ('2026-04-30 00:00:00', 2, 10);")
        Return mdb
    End Function

    <Fact>
    Public Sub GetImportsTheBusinessItsDepartmentsAndCurrentEmployees()
        Run("btnGetPAYEdata", "RadioCurrent")
        Dim business As DataRow = Sql("CentralDb.mdb", "SELECT * FROM ClientData WHERE ClientType = '0'").Rows(0)
        Assert.Equal("Harbour Tools Ltd|Harbour.dta|BH15 1AA", business("BusName") & "|" & business("PMWDataFile") & "|" & business("Postcode"))
        Assert.Equal("Sales;Works", Joined("SELECT DepartmentName FROM Departments ORDER BY PMWId"))
        Assert.Equal("John P Ward 1 Sales;Kate  Lane 2 Works", Employees())
        Assert.Equal({"Harbour Tools Ltd", "Harbour Tools Ltd/Lane, Kate", "Harbour Tools Ltd/Ward, John"}, tree)
        Assert.Empty(messages)
    End Sub

    ''' <summary>Refresh matches the business by name and file, and the employee by payroll number:
    ''' Kate, now Lane-Hill in the file, is updated in place; with leavers this period, Sam (8)
    ''' comes in and Tom (9) does not.</summary>
    <Fact>
    Public Sub RefreshUpdatesAChangedEmployeeAndTakesOnlyTheLeaversChosen()
        Sql("CentralDb.mdb", "INSERT INTO ClientData (ClientId, EmployerId, ClientType, BusName, PMWDataFile) VALUES (1, 0, '0', 'Harbour Tools Ltd', 'Harbour.dta');" &
            "INSERT INTO ClientData (ClientId, EmployerId, ClientType, FirstName, Surname, PMWClientId, WorkNumber) VALUES (2, 1, '1', 'Kate', 'Lane', 2, '2');" &
            "INSERT INTO Departments (DepartmentId, DepartmentName, EmployerId, PMWId) VALUES (1, 'Works', 1, 2); INSERT INTO ClientDepartments VALUES (2, 1)")
        Sql(dta, "UPDATE EMP SET Surname = 'Lane-Hill' WHERE EmpNo = 2")
        Run("btnRefreshPAYEdata", "RadioLeaverThisPeriod")
        Assert.Equal("Kate  Lane-Hill 2 Works;John P Ward 1 Sales;Sam  Gone 3 Works", Employees())
        Assert.Equal({"Harbour Tools Ltd", "Harbour Tools Ltd/Gone, Sam", "Harbour Tools Ltd/Lane-Hill, Kate", "Harbour Tools Ltd/Ward, John"}, tree)
        Assert.Empty(messages)
    End Sub

    ''' <summary>The payroll products' files (here BRAROZO Payroll Business) hold Company,
    ''' CompanyDepartments, Employees and EmployeePayments: an employee's department is the one of
    ''' the latest payment, a woman is marked Female, a leaver (ActiveStatus 3) stays out, and a
    ''' company with no e-mail comes in.</summary>
    <Fact>
    Public Sub GetFromAPayrollFileTakesTheLatestPaymentsDepartmentAndTheGender()
        Dim mdb As String = PayrollFile()
        Sql(mdb, "UPDATE Company SET IROSEMail = NULL")
        Run("btnGetPAYEdata", "RadioCurrent", "RadioIPB", mdb)
        Assert.Equal("Bob J Baker 1 Bakery;Sue  Till 2 Shop", Employees())
        Assert.Equal("True False;False True", Joined("SELECT Male || ' ' || Female FROM ClientData WHERE ClientType = '1' ORDER BY ClientId"))
        Assert.Empty(messages)
    End Sub

    ''' <summary>EARNIE's file holds the payroll products' tables: Get imports it, and Refresh
    ''' updates the employee changed in it.</summary>
    <Fact>
    Public Sub EarnieGetImportsItsFileAndRefreshUpdatesIt()
        Dim mdb As String = PayrollFile()
        Run("btnGetPAYEdata", "RadioCurrent", "RadioEarnie", mdb)
        Sql(mdb, "UPDATE Employees SET Surname = 'Till-Jones' WHERE EmployeeNo = 2")
        Run("btnRefreshPAYEdata", "RadioCurrent", "RadioEarnie", mdb)
        Assert.Equal("Bob J Baker 1 Bakery;Sue  Till-Jones 2 Shop", Employees())
        Assert.Empty(messages)
    End Sub

    ''' <summary>Imports Harbour.dta through Client select, runs the SQL given on CentralDb.mdb, drops
    ''' the file's leavers and runs the SQL given on it, then Client Details (here Edit Client on the
    ''' business) > Refresh Data with the file.</summary>
    Private Sub RefreshThroughClientDetails(centralSql As String, fileSql As String)
        Run("btnGetPAYEdata", "RadioCurrent")
        If centralSql IsNot Nothing Then Sql("CentralDb.mdb", centralSql)
        Sql(dta, "DELETE FROM EMP WHERE EmpNo > 2; " & fileSql)
        button = "btnRefreshPAYEdata"
        Call New objClientMaintenance().EditClient(1)
        Assert.Empty(messages)
    End Sub

    ''' <summary>Refresh Data on a business imported through Client select: the changed employee and
    ''' department are updated.</summary>
    <Fact>
    Public Sub ClientDetailsRefreshUpdatesAnImportedBusiness()
        RefreshThroughClientDetails(Nothing, "UPDATE EMP SET Surname = 'Lane-Hill' WHERE EmpNo = 2; UPDATE DEP SET DeptName = 'Workshop' WHERE DeptNo = 2")
        Assert.Equal("Sales;Workshop", Joined("SELECT DepartmentName FROM Departments ORDER BY PMWId"))
        Assert.Equal("John Paul P Ward 1 Sales;Kate  Lane-Hill 2 Workshop", Employees())
    End Sub

    ''' <summary>Refresh Data matches employees and departments within the business refreshed: Wharf
    ''' Ltd, entered later with the same payroll and department numbers, keeps its own.</summary>
    <Fact>
    Public Sub ClientDetailsRefreshLeavesAnotherBusinessWithTheSameNumbers()
        RefreshThroughClientDetails("INSERT INTO ClientData (ClientId, EmployerId, ClientType, BusName, PAYEReference) VALUES (10, 0, '0', 'Wharf Ltd', '999/ZZ1');" &
            "INSERT INTO ClientData (ClientId, EmployerId, ClientType, FirstName, Surname, PMWClientId) VALUES (11, 10, '1', 'Ann', 'Wharf', 2);" &
            "INSERT INTO Departments VALUES (10, 'Quay', 10, 2); INSERT INTO ClientDepartments VALUES (11, 10)",
            "UPDATE EMP SET Surname = 'Lane-Hill' WHERE EmpNo = 2")
        Assert.Equal("John Paul P Ward 1 Sales;Kate  Lane-Hill 2 Works;Ann  Wharf 2 Quay", Employees())
    End Sub

    ''' <summary>After a client and a department were deleted, the database's next ids are ahead of
    ''' the data set's: a new employee in a new department is still saved under it.</summary>
    <Fact>
    Public Sub ClientDetailsRefreshLinksANewEmployeeToItsNewDepartmentAfterDeletes()
        RefreshThroughClientDetails("INSERT INTO ClientData (ClientId) VALUES (9); DELETE FROM ClientData WHERE ClientId = 9;" &
            "INSERT INTO Departments (DepartmentId) VALUES (9); DELETE FROM Departments WHERE DepartmentId = 9",
            "INSERT INTO DEP VALUES (4, 'Stores'); INSERT INTO EMP (EmpNo, Forenames, Surname, DeptNo, LStatus) VALUES (5, 'Amy', 'New', 4, '7')")
        Assert.Equal("John Paul P Ward 1 Sales;Kate  Lane 2 Works;Amy  New 5 Stores", Employees())
    End Sub

End Class
