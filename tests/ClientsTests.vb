Imports System.Data.OleDb
Imports System.Reflection
Imports Brarozo.Cyvovan.ClientMaintenance
Imports Brarozo.Cyvovan.Common

''' <summary>The client jobs of frmClient (ClientMaintenance) against a CentralDb made from Common's script.</summary>
Public Class ClientsTests

    ''' <summary>
    ''' Lets the reflection helpers below reach the forms' private controls and event handlers as
    ''' well as public members.
    ''' </summary>
    Private Const Flags As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance

    ''' <summary>A new data folder holding CentralDb.mdb, set as DataPath.</summary>
    Private Shared Function NewDataFolder() As String
        ' Each test gets its own folder under a new GUID, so no test sees another's database; the
        ' trailing "/" is needed because every caller appends a file name straight onto the folder
        ' or DataPath.
        Dim folder As String = IO.Path.Combine(IO.Path.GetTempPath(), "clients-" & Guid.NewGuid().ToString("N")) & "/"
        IO.Directory.CreateDirectory(folder)
        ' Walks up from the test binaries' folder to the first ancestor holding
        ' src/Brarozo.Cyvovan.Common, so the tests must run somewhere below that folder.
        Dim root As New IO.DirectoryInfo(AppDomain.CurrentDomain.BaseDirectory)
        Do Until IO.Directory.Exists(IO.Path.Combine(root.FullName, "src/Brarozo.Cyvovan.Common"))
            root = root.Parent
        Loop
        ' CentralDb.mdb is created through SQLite, and the whole schema script runs as one
        ' command.
        Using cn As New Mono.Data.Sqlite.SqliteConnection("Data Source=" & folder & "CentralDb.mdb")
            cn.Open()
            Using cmd As New Mono.Data.Sqlite.SqliteCommand(IO.File.ReadAllText(IO.Path.Combine(root.FullName, "src/Brarozo.Cyvovan.Common/CentralDb.sql")), cn)
                cmd.ExecuteNonQuery()
            End Using
        End Using
        ' Setting Globals.DataPath points both the form code under test and Query/Exec at this
        ' folder, so it must happen before any form opens.
        Globals.DataPath = folder
        Return folder
    End Function

    ''' <summary>
    ''' Fills a DataTable from the named file in DataPath; the adapter opens and closes the
    ''' connection itself, so no Open call is needed.
    ''' </summary>
    Private Shared Function Query(ByVal File As String, ByVal Sql As String) As DataTable
        Dim dt As New DataTable
        Using cn As New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Globals.DataPath & File)
            Call New OleDbDataAdapter(Sql, cn).Fill(dt)
        End Using
        Return dt
    End Function

    ''' <summary>
    ''' Runs one statement against the named file in DataPath; the tests use it to seed rows and
    ''' create tables.
    ''' </summary>
    Private Shared Sub Exec(ByVal File As String, ByVal Sql As String)
        Using cn As New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Globals.DataPath & File)
            cn.Open()
            Call New OleDbCommand(Sql, cn).ExecuteNonQuery()
        End Using
    End Sub

    ''' <summary>
    ''' Reads a member by name, including non-public ones; a name that matches nothing makes
    ''' GetProperty return Nothing and the call then throws.
    ''' </summary>
    Private Shared Function Field(ByVal o As Object, ByVal Name As String) As Object
        Return o.GetType().GetProperty(Name, Flags).GetValue(o)
    End Function

    ''' <summary>
    ''' After invoking the named method, DoEvents pumps the message queue so work the call posted,
    ''' such as selection or binding events, ends before the test's next step.
    ''' </summary>
    Private Shared Sub Run(ByVal o As Object, ByVal Name As String, ParamArray Args() As Object)
        o.GetType().GetMethod(Name, Flags).Invoke(o, Args)
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Calls a click handler directly with sender Nothing and empty arguments, so the button needs
    ''' no focus, visibility or layout.
    ''' </summary>
    Private Shared Sub Click(ByVal o As Object, ByVal Name As String)
        Run(o, Name, Nothing, EventArgs.Empty)
    End Sub

    ''' <summary>Answers each dialog that opens over the form: types Text into its first text box, then
    ''' presses its Yes or OK button.</summary>
    Private Shared Function Answer(ByVal Owner As Form, Optional ByVal Text As String = Nothing) As Timer
        ' A modal dialog blocks the code that opened it, so the answer comes from a 100 ms timer
        ' whose ticks run on the UI thread inside the dialog's own message loop; the caller stops
        ' it by disposing the returned timer, usually with Using.
        Dim t As New Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               ' ToArray takes a snapshot because pressing a button closes forms
                               ' and changes OpenForms while the loop runs.
                               For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray()
                                   ' Only visible modal forms other than Owner are answered; with
                                   ' Owner Nothing, every visible modal form is answered,
                                   ' including a Client Details form itself.
                                   If f IsNot Owner AndAlso f.Visible AndAlso f.Modal Then
                                       Dim all As New List(Of Control)
                                       ' Breadth-first walk of the control tree, so text boxes and
                                       ' buttons nested in panels or group boxes are found too.
                                       Dim todo As New Queue(Of Control)({f})
                                       Do While todo.Count > 0
                                           For Each c As Control In todo.Dequeue().Controls
                                               all.Add(c) : todo.Enqueue(c)
                                           Next
                                       Loop
                                       Dim box = all.OfType(Of TextBox)().FirstOrDefault()
                                       ' With Text left as Nothing the box is not touched, and the
                                       ' dialog is only confirmed.
                                       If Text IsNot Nothing AndAlso box IsNot Nothing Then box.Text = Text
                                       For Each b In all.OfType(Of Button)()
                                           ' The caption is normalised before matching, e.g. "&Yes
                                           ' " becomes "YES"; only the first matching button on
                                           ' each form is pressed.
                                           If {"YES", "OK", "ACCEPT"}.Contains(b.Text.Replace("&", "").Trim().ToUpperInvariant()) Then b.PerformClick() : Exit For
                                       Next
                                   End If
                               Next
                           End Sub
        t.Start()
        Return t
    End Function

    Private Shared Function OpenClients() As frmClient
        ' Show rather than ShowDialog keeps control in the test, and the Using blocks in the tests
        ' dispose the form at the end.
        Dim f As New frmClient(2007, New StatusBarPanel)
        f.Show()
        ' Lets the form's load work finish, such as filling tvClient, before the test selects
        ' anything.
        Application.DoEvents()
        Return f
    End Function

    ''' <summary>
    ''' Flattens every node of the tree level by level: all root nodes first, then their children in
    ''' order, and so on down.
    ''' </summary>
    Private Shared Function AllNodes(ByVal tv As TreeView) As List(Of TreeNode)
        Dim all As New List(Of TreeNode)
        Dim todo As New Queue(Of TreeNode)(tv.Nodes.Cast(Of TreeNode))
        Do While todo.Count > 0
            ' Peek adds the node before Dequeue removes it and queues its children, so each node
            ' is listed exactly once.
            all.Add(todo.Peek())
            For Each c As TreeNode In todo.Dequeue().Nodes : todo.Enqueue(c) : Next
        Loop
        Return all
    End Function

    Private Shared Sub SelectClient(ByVal f As Form, ByVal ClientId As Integer)
        Dim tv As TreeView = Field(f, "tvClient")
        ' Tag is read late-bound, so this works with whatever object the form stores on a node as
        ' long as it has ClientId; the first matching node is taken.
        Dim n As TreeNode = AllNodes(tv).FirstOrDefault(Function(x) x.Tag.ClientId = ClientId)
        If n Is Nothing Then Throw New Exception("no tree node for client " & ClientId)
        ' Setting SelectedNode raises the tree's selection events, and DoEvents lets the form load
        ' that client's details before the test types into them.
        tv.SelectedNode = n : Application.DoEvents()
    End Sub

    ''' <summary>Types into a field and leaves it, so a bound field writes to its data.</summary>
    Private Shared Sub Type(ByVal f As Form, ByVal Name As String, ByVal Text As String)
        ' Field returns Object, so this assignment relies on implicit late-bound conversion to
        ' Control.
        Dim c As Control = Field(f, Name)
        c.Text = Text
        ' The control never gets or loses focus here, so WriteValue pushes the text into the bound
        ' data at once instead of waiting for validation.
        For Each b As Binding In c.DataBindings
            b.WriteValue()
        Next
    End Sub

    <Fact>
    Public Sub AddBusinessThenEmployeeSavesBothAndTakesALicence()
        NewDataFolder()
        Using f As frmClient = OpenClients()
            Run(f, "NewBusiness")
            Type(f, "txtBusinessName", "Acme Ltd")
            Type(f, "txtPAYEReference", "123/A456")
            Run(f, "NewEmployee")
            Type(f, "txtTitle", "MR")
            Type(f, "txtForename", "John")
            Type(f, "txtSurname", "Smith")
            Type(f, "txtNINO", "AB123456C")
            CType(Field(f, "checkboxDirector"), CheckBox).Checked = True
            Click(f, "btnAccept_Click")
        End Using
        ' In these tests ClientType is stored as text: '0' marks a business and '1' an employee.
        Dim business = Query("CentralDb.mdb", "SELECT * FROM ClientData WHERE ClientType = '0'")
        Dim employee = Query("CentralDb.mdb", "SELECT * FROM ClientData WHERE ClientType = '1'")
        Assert.Equal("Acme Ltd", business.Rows(0)("BusName"))
        Assert.Equal("123/A456", business.Rows(0)("PAYEReference"))
        Assert.Equal({"MR", "John", "Smith", "AB123456C"}, {employee.Rows(0)("Title"), employee.Rows(0)("FirstName"), employee.Rows(0)("Surname"), employee.Rows(0)("NINO")})
        ' The employee is saved under the business it was added to, so its EmployerId must equal
        ' the business's ClientId.
        Assert.Equal(CInt(business.Rows(0)("ClientId")), CInt(employee.Rows(0)("EmployerId")))
        ' Saving the new business must also record exactly one Registration row for product 3
        ' against its ClientId.
        Assert.Equal(1, Query("CentralDb.mdb", "SELECT * FROM Registration WHERE reg_product_id = 3 AND reg_user_id = " & business.Rows(0)("ClientId")).Rows.Count)
    End Sub

    <Fact>
    Public Sub EditBusinessRenamesItAndAddsADepartment()
        NewDataFolder()
        ' The first row in a new database, which the test then addresses as ClientId 1.
        Exec("CentralDb.mdb", "INSERT INTO ClientData (ClientType, BusName, PAYEReference, EmployerId) VALUES ('0', 'Acme Ltd', '123/A456', 0)")
        Using f As frmClient = OpenClients()
            SelectClient(f, 1)
            Type(f, "txtBusinessName", "Acme Trading")
            ' Adding a department opens a dialog asking for its name; Answer types "Sales" and
            ' confirms it, and the Using block stops the timer once the click handler has
            ' returned.
            Using Answer(f, "Sales")
                Click(f, "btnDepartmentAdd_Click")
            End Using
            Click(f, "btnAccept_Click")
        End Using
        Assert.Equal("Acme Trading", Query("CentralDb.mdb", "SELECT BusName FROM ClientData WHERE ClientId = 1").Rows(0)(0))
        Assert.Equal("Sales", Query("CentralDb.mdb", "SELECT DepartmentName FROM Departments WHERE EmployerId = 1").Rows(0)(0))
    End Sub

    <Fact>
    Public Sub DeleteEmployeeRemovesItAndItsBenefitRows()
        ' Deleting an employee also clears its benefit rows in p11d.mdb, so each of these tables
        ' has to exist in that file first.
        IO.File.Create(NewDataFolder() & "p11d.mdb").Dispose()
        For Each table In {"AccommodationRecords", "ClientCars", "ClientStatus", "General", "Loans", "Mileage", "Relocation"}
            Exec("p11d.mdb", "CREATE TABLE " & table & " (ClientId LONG, TaxYear LONG)")
        Next
        Exec("CentralDb.mdb", "INSERT INTO ClientData (ClientType, BusName, PAYEReference, EmployerId) VALUES ('0', 'Acme Ltd', '123/A456', 0)")
        Exec("CentralDb.mdb", "INSERT INTO ClientData (ClientType, FirstName, Surname, EmployerId) VALUES ('1', 'John', 'Smith', 1)")
        ' One benefit row for employee 2, which the delete must remove.
        Exec("p11d.mdb", "INSERT INTO General (ClientId, TaxYear) VALUES (2, 2007)")
        Using f As frmClient = OpenClients()
            SelectClient(f, 2)
            ' Answer confirms the question the delete asks before removing the client.
            Using Answer(f)
                Click(f, "btnDelete_Click")
            End Using
        End Using
        Assert.Equal(0, Query("CentralDb.mdb", "SELECT * FROM ClientData WHERE ClientId = 2").Rows.Count)
        ' Deleting the employee must leave its employer, business 1, in place.
        Assert.Equal(1, Query("CentralDb.mdb", "SELECT * FROM ClientData WHERE ClientId = 1").Rows.Count)
        Assert.Equal(0, Query("p11d.mdb", "SELECT * FROM General WHERE ClientId = 2").Rows.Count)
    End Sub

    <Fact>
    Public Sub EditClientOpensOnTheClientAsked()
        NewDataFolder()
        Exec("CentralDb.mdb", "INSERT INTO ClientData (ClientType, BusName, PAYEReference, EmployerId) VALUES ('0', 'Acme Ltd', '123/A456', 0)")
        Exec("CentralDb.mdb", "INSERT INTO ClientData (ClientType, FirstName, Surname, EmployerId) VALUES ('1', 'John', 'Smith', 1)")
        Dim shown As Integer = -1
        ' EditClient shows frmClientData modally and does not return until it closes, so the timer
        ' reads the selected node while the form is open and then closes it.
        Using t As New Timer With {.Interval = 200}
            AddHandler t.Tick, Sub()
                                   For Each f In Application.OpenForms.OfType(Of frmClientData)().ToArray()
                                       shown = CType(Field(f, "tvClient"), TreeView).SelectedNode.Tag.ClientId
                                       f.Close()
                                   Next
                               End Sub
            t.Start()
            Call New objClientMaintenance().EditClient(2)
        End Using
        Assert.Equal(2, shown)
    End Sub

    <Fact>
    Public Sub UnlicensedGracePeriodEndsSevenDaysAfterFirstUse()
        Dim counts As String = NewDataFolder() & "counts3.dat"
        ' Writes a first-use date ten days back into counts3.dat as record 1, using binary file
        ' I/O.
        FileOpen(1, counts, OpenMode.Binary)
        FilePutObject(1, Date.Today.AddDays(-10).ToShortDateString(), 1)
        FileClose(1)
        ' Ten days is past the seven-day grace period, so the silent check for product 3 must
        ' report that the grace period is over.
        Assert.False(New CCentralLicences.CLicencing(3).NoLicenceGracePeriodSilent())
    End Sub

    <Fact>
    Public Sub NewClientAddsABusinessThroughTheClientDataForm()
        NewDataFolder()
        Using t As New Timer With {.Interval = 200}
            AddHandler t.Tick, Sub()
                                   ' Only visible Client Details forms are filled in, accepted and
                                   ' closed; closing one lets NewClient return.
                                   For Each f In Application.OpenForms.OfType(Of frmClientData)().Where(Function(x) x.Visible).ToArray()
                                       Type(f, "txtBusinessName", "Acme Ltd")
                                       Type(f, "txtPAYEReference", "123A456")
                                       ' The accept handler saves the new business before the form
                                       ' is closed.
                                       Click(f, "btnAccept_Click")
                                       f.Close()
                                   Next
                               End Sub
            t.Start()
            Call New objClientMaintenance().NewClient(0, 0)
        End Using
        Dim business = Query("CentralDb.mdb", "SELECT * FROM ClientData")
        ' The only row in ClientData must be the business typed into the form, with ClientType
        ' '0'.
        Assert.Equal({"0", "Acme Ltd", "123A456"}, {business.Rows(0)("ClientType"), business.Rows(0)("BusName"), business.Rows(0)("PAYEReference")})
    End Sub

    ''' <summary>Deletes the client as frmMain's Delete does, through the Client Details form, answering its question.</summary>
    Private Shared Sub DeleteThroughClientData(ByVal ClientId As Integer)
        ' With no owner, Answer confirms every modal form that opens, including the delete
        ' question, while DeleteClient runs.
        Using Answer(Nothing)
            Call New objClientMaintenance().DeleteClient(ClientId)
        End Using
        ' Any Client Details form still open after DeleteClient returns is closed, so it does not
        ' linger into later tests.
        For Each f In Application.OpenForms.OfType(Of frmClientData)().ToArray()
            f.Close()
        Next
    End Sub

    <Fact>
    Public Sub DeleteClientRemovesTheEmployeeThroughTheClientDataForm()
        NewDataFolder()
        Exec("CentralDb.mdb", "INSERT INTO ClientData (ClientType, BusName, PAYEReference, EmployerId) VALUES ('0', 'Acme Ltd', '123/A456', 0)")
        Exec("CentralDb.mdb", "INSERT INTO ClientData (ClientType, FirstName, Surname, EmployerId) VALUES ('1', 'John', 'Smith', 1)")
        DeleteThroughClientData(2)
        ' Only the business, ClientId 1, may remain; ids are compared as strings.
        Assert.Equal({"1"}, Query("CentralDb.mdb", "SELECT ClientId FROM ClientData").Rows.Cast(Of DataRow).Select(Function(r) r(0).ToString()))
    End Sub

    ''' <summary>Runs Job on the Client Details form that Open shows, answering its dialogs, then
    ''' closes it; an error Job meets is thrown once the form has closed.</summary>
    Private Shared Sub OnClientData(ByVal Open As Action, ByVal Job As Action(Of frmClientData))
        ' An exception thrown inside a Tick handler never reaches the test's own call, so it is
        ' kept here and rethrown once Open has returned.
        Dim failure As Exception = Nothing
        Using t As New Timer With {.Interval = 200}
            AddHandler t.Tick, Sub()
                                   For Each f In Application.OpenForms.OfType(Of frmClientData)().Where(Function(x) x.Visible).ToArray()
                                       ' The timer stops before the job runs because the job pumps
                                       ' messages through DoEvents, which could otherwise fire
                                       ' this tick again and run the job twice.
                                       t.Stop()
                                       Try
                                           ' Owner f means dialogs the job raises are answered,
                                           ' but the Client Details form itself is not.
                                           Using Answer(f)
                                               Job(f)
                                           End Using
                                       Catch ex As Exception
                                           failure = ex
                                       End Try
                                       ' Closes the form if the job left it open, so Open returns
                                       ' and the test can go on.
                                       If f.Visible Then f.Close()
                                   Next
                               End Sub
            t.Start()
            Open()
        End Using
        ' The form has closed and Open has returned by this point, so the failure is reported only
        ' after the form is gone.
        If failure IsNot Nothing Then Throw failure
    End Sub

    ''' <summary>CentralDb with business 1 and its employees 2 (tax code 1257L, no NI number) and 3
    ''' (no tax code).</summary>
    Private Shared Sub BusinessWithTwoEmployees()
        NewDataFolder()
        Exec("CentralDb.mdb", "INSERT INTO ClientData (ClientType, BusName, PAYEReference, EmployerId) VALUES ('0', 'Acme Ltd', '123/A456', 0)")
        ' Both employees go in one statement, in order, so John Smith becomes ClientId 2 and Ann
        ' Jones ClientId 3 under business 1.
        Exec("CentralDb.mdb", "INSERT INTO ClientData (ClientType, FirstName, Surname, EmployerId, TaxCode, NINO) VALUES ('1', 'John', 'Smith', 1, '1257L', NULL), ('1', 'Ann', 'Jones', 1, NULL, 'AB123456C')")
    End Sub

    <Fact>
    Public Sub EditClientListsTheBusinessDepartments()
        BusinessWithTwoEmployees()
        Exec("CentralDb.mdb", "INSERT INTO Departments (DepartmentName, EmployerId) VALUES ('Sales', 1), ('Admin', 1)")
        Dim clicked As ListViewItem = Nothing
        OnClientData(Sub() Call New objClientMaintenance().EditClient(1),
                     Sub(f)
                         Dim lv As ListView = Field(f, "lvDepartments")
                         ' Hit-tests a point five pixels inside the second item's bounds, which
                         ' must resolve to "Admin", the second department inserted.
                         clicked = lv.GetItemAt(lv.Items(1).Bounds.X + 5, lv.Items(1).Bounds.Y + 5)
                     End Sub)
        Assert.Equal("Admin", clicked?.Text)
    End Sub

    <Fact>
    Public Sub DeletingAnEmployeeRemovesItsNodeFromTheClientDetailsTree()
        BusinessWithTwoEmployees()
        Dim left As IEnumerable(Of Integer) = Nothing
        OnClientData(Sub() Call New objClientMaintenance().EditClient(2),
                     Sub(f)
                         ' Deletes employee 2 while its own form is open; OnClientData's Answer
                         ' confirms the question.
                         Click(f, "btnDelete_Click")
                         ' Collects the ClientIds of every node still in the tree once the delete
                         ' has run.
                         left = AllNodes(Field(f, "tvClient")).Select(Function(n) CInt(n.Tag.ClientId)).ToArray()
                     End Sub)
        Assert.Equal({1, 3}, left)
    End Sub

    <Fact>
    Public Sub DeletingABusinessDeletesItsEmployees()
        BusinessWithTwoEmployees()
        ' Deleting business 1 must also remove employees 2 and 3, leaving ClientData empty.
        DeleteThroughClientData(1)
        Assert.Equal(0, Query("CentralDb.mdb", "SELECT * FROM ClientData").Rows.Count)
    End Sub

    <Fact>
    Public Sub ClientSelectOkReturnsThePickedClient()
        BusinessWithTwoEmployees()
        Dim picked As Integer
        Dim answering As Timer = Nothing
        Using t As New Timer With {.Interval = 200}
            AddHandler t.Tick, Sub()
                                   ' ClientSelect shows frmClient modally, so the timer finds the
                                   ' visible form, picks client 3 and accepts it.
                                   For Each f In Application.OpenForms.OfType(Of frmClient)().Where(Function(x) x.Visible).ToArray()
                                       t.Stop()
                                       SelectClient(f, 3)
                                       ' Started before the click in case accepting raises a
                                       ' question; it is not in a Using block, so it keeps
                                       ' answering until ClientSelect returns and is disposed
                                       ' afterwards.
                                       answering = Answer(f)
                                       Click(f, "btnAccept_Click")
                                   Next
                               End Sub
            t.Start()
            ' Blocks until frmClient closes and returns the ClientId that was picked there.
            picked = New objClientMaintenance().ClientSelect(2007)
        End Using
        answering.Dispose()
        Assert.Equal(3, picked)
    End Sub

    <Fact>
    Public Sub AnEmployeeWithNoTaxCodeShowsNone()
        BusinessWithTwoEmployees()
        Dim shown As String = Nothing
        OnClientData(Sub() Call New objClientMaintenance().EditClient(2),
                     Sub(f)
                         SelectClient(f, 3)
                         ' Employee 3 was stored with a NULL TaxCode, and its tax code box must
                         ' then show an empty string.
                         shown = CType(Field(f, "txtTaxCode"), Control).Text
                     End Sub)
        Assert.Equal("", shown)
    End Sub

    <Fact>
    Public Sub ClientDetailsOkWithNoNINumberKeepsTheFormOpen()
        BusinessWithTwoEmployees()
        Dim result As DialogResult
        OnClientData(Sub() Call New objClientMaintenance().EditClient(2),
                     Sub(f)
                         ' PerformClick raises the real button click, so a DialogResult set on the
                         ' button takes effect, unlike calling the handler directly; employee 2
                         ' has no NINO.
                         CType(Field(f, "btnAccept"), Button).PerformClick()
                         result = f.DialogResult
                     End Sub)
        ' A modal form closes once its DialogResult is set.
        Assert.Equal(DialogResult.None, result)
    End Sub

    <Fact>
    Public Sub CancellingANewBusinessGivesItsLicenceBack()
        NewDataFolder()
        ' NewClient opens Client Details for a new business, and the form is closed without
        ' accepting.
        OnClientData(Sub() Call New objClientMaintenance().NewClient(0, 0), Sub(f) f.Close())
        ' Closing without saving must leave no Registration row behind for the business.
        Assert.Equal(0, Query("CentralDb.mdb", "SELECT * FROM Registration").Rows.Count)
    End Sub

    ''' <summary>Makes CentralDb refuse every change to ClientData, as a locked table does, or
    ''' take them again.</summary>
    Private Shared Sub Refuse(ByVal Refused As Boolean)
        ' Works on the file through SQLite triggers: RAISE(ABORT) makes every UPDATE or DELETE on
        ' ClientData fail with 'locked', while inserts still go through. Calls must alternate,
        ' since a second create or a drop without the triggers fails.
        Using cn As New Mono.Data.Sqlite.SqliteConnection("Data Source=" & Globals.DataPath & "CentralDb.mdb")
            cn.Open()
            Call New Mono.Data.Sqlite.SqliteCommand(If(Refused, "CREATE TRIGGER NoEdit BEFORE UPDATE ON ClientData BEGIN SELECT RAISE(ABORT, 'locked'); END; CREATE TRIGGER NoDelete BEFORE DELETE ON ClientData BEGIN SELECT RAISE(ABORT, 'locked'); END",
                                                      "DROP TRIGGER NoEdit; DROP TRIGGER NoDelete"), cn).ExecuteNonQuery()
        End Using
    End Sub

    <Fact>
    Public Sub AClientDetailsSaveThatFailsIsNotTakenAsSaved()
        BusinessWithTwoEmployees()
        Dim shown As String = Nothing
        OnClientData(Sub() Call New objClientMaintenance().EditClient(3),
                     Sub(f)
                         ' The first Apply runs while updates are refused and must fail, and the
                         ' second runs after they are allowed again; Jonas is saved only if the
                         ' failed Apply was not taken as saved.
                         Refuse(True)
                         Type(f, "txtSurname", "Jonas")
                         Click(f, "btnApply_Click")
                         Refuse(False)
                         Click(f, "btnApply_Click")
                         ' A delete that fails leaves its row unsaved; another client still shows its own details.
                         Refuse(True)
                         ' Deletes client 2 by calling the form's own DeleteClient while deletes
                         ' are refused.
                         Run(f, "DeleteClient", 2)
                         Refuse(False)
                         ' Going back to client 3 after the failed delete must still show the
                         ' saved surname.
                         SelectClient(f, 3)
                         shown = CType(Field(f, "txtSurname"), Control).Text
                     End Sub)
        Assert.Equal("Jonas", Query("CentralDb.mdb", "SELECT Surname FROM ClientData WHERE ClientId = 3").Rows(0)(0))
        Assert.Equal("Jonas", shown)
    End Sub

End Class
