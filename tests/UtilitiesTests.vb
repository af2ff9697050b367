Imports System.IO
Imports System.Reflection
Imports System.Data.OleDb
Imports System.Windows.Forms
Imports Brarozo.Cyvovan.Common
Imports Brarozo.Cyvovan.Management.Run

''' <summary>frmMain's utility menus, each run from Sub Main on a fresh install (CentralDb from
''' Common's script with Acme Ltd and its employee Anna Smith, client 2).</summary>
Public Class UtilitiesTests
    Implements IDisposable

    ''' <summary>
    ''' These readonly fields are initialised before the constructor body runs, so they keep the
    ''' Globals paths from before this class changed them. Dispose writes them back so the next test
    ''' class starts from the same settings.
    ''' </summary>
    Private ReadOnly dataPath As String = Globals.DataPath, configPath As String = Globals.ConfigPath, helpPath As String = Globals.HelpPath, reportsPath As String = Globals.ReportsPath
    ''' <summary>
    ''' The thread culture is kept the same way, because the constructor switches it to en-GB for
    ''' every test.
    ''' </summary>
    Private ReadOnly culture As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture

    ''' <summary>
    ''' xUnit builds a new instance for each test, so every test gets its own temp folder and a
    ''' CentralDb holding only the constructor's rows plus whatever the test adds.
    ''' </summary>
    Public Sub New()
        ' The program is run as in the UK: dates are read day first.
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-GB")
        ' The GUID in "N" format is 32 hex digits with no hyphens, so two runs never share a
        ' folder or its files.
        Dim dir As String = Path.Combine(Path.GetTempPath(), "p11d-util-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(dir)
        ' The current folder matters because the program, the P11d connection string and the Sql
        ' helper all open relative file names such as P11d.mdb and CentralDb.mdb.
        Environment.CurrentDirectory = dir
        Globals.ConfigPath = dir
        ' DataPath ends with a slash, like the ReportsPath and HelpPath that tests in this class
        ' set further down.
        Globals.DataPath = dir & "/"
        ' The script and the two inserts go in one command. The business is the first ClientData
        ' row and the employee, linked by EmployerId 1, is the second, which is why later queries
        ' use ClientID 1 for the employer and ClientId 2 for Anna Smith.
        Sql("CentralDb.mdb", File.ReadAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../src/Brarozo.Cyvovan.Common/CentralDb.sql")) &
            "INSERT INTO ClientData (ClientType, BusName) VALUES ('0', 'Acme Ltd'); INSERT INTO ClientData (EmployerId, ClientType, Title, FirstName, Surname) VALUES (1, '1', 'Ms', 'Anna', 'Smith');")
    End Sub

    ''' <summary>
    ''' Dispose steps out of the temp folder before deleting it, then restores the saved paths and
    ''' culture.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Environment.CurrentDirectory = Path.GetTempPath()
        ' This deletes whatever folder ConfigPath names at the end of the test. A test that points
        ' ConfigPath elsewhere must leave it on the folder it wants removed.
        Directory.Delete(Globals.ConfigPath, True)
        Globals.DataPath = dataPath : Globals.ConfigPath = configPath : Globals.HelpPath = helpPath : Globals.ReportsPath = reportsPath
        Threading.Thread.CurrentThread.CurrentCulture = culture
    End Sub

    ''' <summary>
    ''' This is a relative Jet connection string, so it reaches the P11d.mdb in the current folder,
    ''' the same file the Sql helper reads.
    ''' </summary>
    Private Const P11d As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=P11d.mdb"

    ''' <summary>
    ''' Utilities > Bring Forward into 2013 copies 2012's general benefits, except the beneficial
    ''' loan option (BenefitID 20) removed from general benefits in 2005, and records the year as
    ''' brought forward in Config.xml.
    ''' </summary>
    <Fact>
    Public Sub BringForwardCopiesLastYearsGeneralBenefitsButNotTheRemovedLoanOption()
        ' This test works in a folder of its own and points ConfigPath there too, so Dispose
        ' removes this folder; the constructor's folder is left behind.
        Dim dir As String = Path.Combine(Path.GetTempPath(), "p11d-bf-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(dir)
        Environment.CurrentDirectory = dir
        Globals.ConfigPath = dir
        File.WriteAllBytes("CentralDb.mdb", New Byte() {})
        Using parent As New Form
            ' DoUpgrade must succeed and leave a P11d.mdb that the two inserts below can write to.
            Assert.True(New Database().DoUpgrade(parent, True, "P11d.mdb"))
            Using cn As New OleDbConnection(P11d)
                cn.Open()
                ' Client 7 exists only in this table, which is enough for Bring Forward because it
                ' copies General rows by tax year.
                Call New OleDbCommand("INSERT INTO [General] (ClientID, BenefitID, DescriptionText, TaxYear) VALUES (7, 5, 'Dinner', 2012)", cn).ExecuteNonQuery()
                Call New OleDbCommand("INSERT INTO [General] (ClientID, BenefitID, DescriptionText, TaxYear) VALUES (7, 20, 'Old loan', 2012)", cn).ExecuteNonQuery()
            End Using

            ' Before Run, BroughtForward reports False for 2013. After Run, a second instance with
            ' an empty connection string still reports True, so the mark is kept in the dir folder
            ' and not in the data file.
            Dim bf As New BringForward(parent, dir, "Brarozo P11D", P11d, 2013)
            Assert.False(bf.BroughtForward())
            Assert.True(bf.Run())
            Assert.True(New BringForward(parent, dir, "Brarozo P11D", "", 2013).BroughtForward())
        End Using
        Dim dt As New DataTable
        ' Only the copied dinner row may carry 2013. Joining its ItemArray with spaces gives "7 5
        ' Dinner", which checks all three columns at once.
        Call New OleDbDataAdapter("SELECT ClientID, BenefitID, DescriptionText FROM [General] WHERE TaxYear = 2013", P11d).Fill(dt)
        Assert.Equal(1, dt.Rows.Count)
        Assert.Equal("7 5 Dinner", String.Join(" ", dt.Rows(0).ItemArray))
    End Sub

    <Fact>
    Public Sub StatusItemsKeepTheEmployeesP11dAndP9dStatus()
        ' The employee must be selected before the two status items are clicked, because the items
        ' act on the client chosen in the tree.
        Run("", Sub(f)
                    Employee(f)
                    Click(f, "mnuFinishedStatus")
                    Click(f, "mnuP9dStatus")
                End Sub)
        ' SQLite's || joins both columns into one scalar, so a single query checks the P11D status
        ' text and the -1 left in P9dClient.
        Assert.Equal("Finished|-1", Sql("p11d.mdb", "SELECT P11dStatus || '|' || P9dClient FROM ClientStatus WHERE ClientId = 2"))
    End Sub

    <Fact>
    Public Sub TaxYearShowsThatYearsBenefits()
        Dim years As New List(Of String)
        Run("", Sub(f)
                    ' Both rows are inserted before the employee is chosen, so selecting the
                    ' employee loads them. The 2012 menu item must then reload the General table
                    ' with only BenefitID 1.
                    Sql("p11d.mdb", "INSERT INTO [General] (ClientID, BenefitID, TaxYear) VALUES (2, 1, 2012), (2, 2, 2013)")
                    Employee(f)
                    Click(f, "mnuTaxYear2012")
                    ' Member finds properties only, so DsBenefits1 and its General table have to
                    ' be reachable as properties.
                    For Each row As DataRow In Member(Member(f, "DsBenefits1"), "General").Rows
                        years.Add(row("BenefitID").ToString())
                    Next
                End Sub)
        Assert.Equal({"1"}, years)
    End Sub

    <Fact>
    Public Sub BringForwardCopies2012sBenefitsInto2013()
        Dim shown As Integer
        Run("", Sub(f)
                    ' The year is set to 2013 before the employee is selected and Bring Forward is
                    ' clicked. The grid should then show just the copied row, and the query finds
                    ' the gym row once in each year.
                    Sql("p11d.mdb", "INSERT INTO [General] (ClientID, BenefitID, BenefitDescription, TaxYear) VALUES (2, 1, 'Gym', 2012)")
                    Click(f, "mnuTaxYear2013")
                    Employee(f)
                    Click(f, "mnuBringForward")
                    shown = Member(Member(f, "DsBenefits1"), "General").Rows.Count
                End Sub)
        Assert.Equal(1, shown)
        ' The inner ORDER BY makes group_concat list the years in order, giving "2012,2013" when
        ' exactly one copy was made.
        Assert.Equal("2012,2013", Sql("p11d.mdb", "SELECT group_concat(TaxYear) FROM (SELECT TaxYear FROM [General] WHERE BenefitDescription = 'Gym' ORDER BY TaxYear)"))
    End Sub

    ''' <summary>A second Bring Forward asks first, with ConfigPath relative as App.config has it.</summary>
    <Fact>
    Public Sub ASecondBringForwardAsksFirst()
        ' The relative "Data" resolves against the constructor's temp folder, which is the current
        ' folder.
        Directory.CreateDirectory("Data")
        Globals.ConfigPath = "Data"
        ' The first click brings forward and records it. The second must show the warning, which
        ' Run answers Yes.
        Dim seen = Run("", Sub(f)
                               Click(f, "mnuBringForward")
                               Click(f, "mnuBringForward")
                           End Sub)
        ' ConfigPath goes back to the absolute temp folder, so Dispose deletes the whole folder
        ' and not just Data.
        Globals.ConfigPath = Environment.CurrentDirectory
        Assert.Contains("You may have already brought forward information from last year. Do you wish to continue?", seen)
    End Sub

    ''' <summary>Deleting the clicked last general benefit, then clicking the row left, makes that
    ''' row current (Mono's grid kept the deleted row selected and threw).</summary>
    <Fact>
    Public Sub AfterADeleteAnotherRowCanBeClicked()
        Dim row As Integer = -1
        Run("", Sub(f)
                    Dim grid As DataGrid = Member(f, "dgridGeneralBenefits")
                    ' Two 2013 medical rows for client 2 give the grid rows 0 and 1, so clicking
                    ' row 1 and deleting it removes the last row.
                    Sql("p11d.mdb", "INSERT INTO [General] (ClientID, BenefitID, BenefitDescription, Cost, AmountGood, Total, [YesNo], Trading, S198Claim, TaxYear) VALUES (2, 11, 'Medical', 100, 0, 100, 0, 0, 0, 2013), (2, 11, 'Medical', 50, 0, 50, 0, 0, 0, 2013)")
                    Employee(f)
                    ' DataGrid's OnMouseDown and OnMouseUp are protected, so they are called
                    ' through reflection. The point two pixels inside the cell's top-left corner
                    ' lands in column 0 of the chosen row, as a real click would.
                    Dim clickRow = Sub(r As Integer)
                                       Dim cell = grid.GetCellBounds(r, 0)
                                       For Each raise In {"OnMouseDown", "OnMouseUp"}
                                           GetType(DataGrid).GetMethod(raise, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(grid, {New MouseEventArgs(MouseButtons.Left, 1, cell.X + 2, cell.Y + 2, 0)})
                                       Next
                                   End Sub
                    clickRow(1)
                    Press(f, "btnDeleteBenefit")
                    clickRow(0)
                    row = grid.CurrentCell.RowNumber
                End Sub, Sub(d) Press(d, "btnUpdate"))
        Assert.Equal(0, row)
    End Sub

    <Fact>
    Public Sub AGeneralBenefitWithNoTypeIsNotSaved()
        Dim seen = Run("", Sub(f)
                               Employee(f)
                               Click(f, "mnuitemAddGeneral")
                           End Sub,
                       Sub(d)
                           d.Controls.Find("txtCost", True)(0).Text = "100"
                           ' The cost is filled in but no type is chosen, so Update must warn and
                           ' store nothing. SQLite's count(*) comes back as a Long, hence 0L.
                           Press(d, "btnUpdate")
                       End Sub)
        Assert.Contains("Please add a type for this receipt", seen)
        Assert.Equal(0L, Sql("p11d.mdb", "SELECT count(*) FROM [General]"))
    End Sub

    ''' <summary>Work sheet 3, offered blank, opens for a registered business's employee with no vans.</summary>
    <Fact>
    Public Sub WorkSheet3OpensWithNoVans()
        ' Reports are read from the Reports folder next to the test binaries. The Registration row
        ' is for business 1, the Acme Ltd created in the constructor.
        Globals.ReportsPath = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Reports") & "/"
        Sql("CentralDb.mdb", "INSERT INTO Registration VALUES (1, 3, '2013-01-01 00:00:00')")
        Dim shown As Boolean
        Run("", Sub(f)
                    Employee(f)
                    Click(f, "mnuWorksheets")
                    ' The report window is found among the open forms by its caption, right after
                    ' the menu click returns.
                    Dim report As Form = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(o) o.Text = "Reports")
                    shown = report IsNot Nothing
                    If shown Then report.Close()
                End Sub,
            Sub(d)
                ' In a single-line If, both statements after Then depend on the condition, so
                ' Accept is pressed only on the work sheet selection form.
                If TypeOf d Is frmWorkSheetSelect Then CType(d.Controls.Find("chkboxWorksheet3", True)(0), CheckBox).Checked = True : Press(d, "btnAccept")
            End Sub)
        Assert.True(shown)
    End Sub

    <Fact>
    Public Sub RestoreBringsBackTheDataOfTheBackup()
        Dim names As New List(Of String)
        Dim seen = Run("", Sub(f)
                               Click(f, "MenuIBackup")
                               For Each business As TreeNode In CType(Member(f, "clienttreeviewClient"), TreeView).Nodes
                                   names.Add(business.Nodes(0).Text)
                               Next
                           End Sub,
                       Sub(d)
                           ' File dialogs are recognised as forms nested in CommonDialog, just as
                           ' message boxes are nested in MessageBox. Pressing Save accepts the
                           ' name the dialog offers.
                           If d.GetType().DeclaringType Is GetType(CommonDialog) Then
                               Press(d, "Save")
                           ElseIf TypeOf d Is frmBackupResore Then
                               Press(d, "btnBackup")
                               ' The surname is changed after the backup, so only a working
                               ' restore can bring back "Smith, Anna" in the tree.
                               Sql("CentralDb.mdb", "UPDATE ClientData SET Surname = 'Jones' WHERE ClientId = 2")
                               ' Items(0) is selected because this run makes exactly one backup.
                               CType(d.Controls.Find("lvBackupFiles", True)(0), ListView).Items(0).Selected = True
                               Press(d, "btnRestore")
                               Press(d, "btnFinish")
                           End If
                       End Sub)
        Assert.Contains("Backup Complete.", seen)
        Assert.Contains("Restore Complete.", seen)
        Assert.Equal({"Smith, Anna"}, names)
    End Sub

    ''' <summary>Restore by browsing to a backup whose central file (C*.DTA) is gone: refused as
    ''' partial, and the data file keeps what was added after the backup.</summary>
    <Fact>
    Public Sub ABrowsedBackupWithoutItsCentralFileIsRefusedAndLeavesTheDataAlone()
        Dim seen = Run("", Sub(f) Click(f, "MenuIBackup"),
                       Sub(d)
                           If d.GetType().DeclaringType Is GetType(CommonDialog) Then
                               ' The same handler serves the backup's save dialog and the browse
                               ' dialog. FindButton returns Nothing when there is no Save caption,
                               ' so the browse dialog gets Open.
                               Press(d, If(FindButton(d, "Save") Is Nothing, "Open", "Save"))
                           ElseIf TypeOf d Is frmBackupResore Then
                               Press(d, "btnBackup")
                               ' The backup file and its central C-prefixed .DTA partner are
                               ' looked for in DataPath. Removing the .DTA makes the backup
                               ' partial.
                               Dim backup As String = Directory.GetFiles(Globals.DataPath, "P11D_*.P11")(0)
                               File.Delete(Directory.GetFiles(Globals.DataPath, "CP11D_*.DTA")(0))
                               Using cn As New OleDbConnection(P11d)
                                   cn.Open()
                                   ' This row is added after the backup. A refused restore must
                                   ' leave it, so the table ends with exactly one row.
                                   Call New OleDbCommand("INSERT INTO [General] (ClientID, TaxYear) VALUES (2, 2013)", cn).ExecuteNonQuery()
                               End Using
                               ' Setting FileName before Browse lets the Open dialog accept that
                               ' name unchanged.
                               CType(Member(d, "openRestore"), OpenFileDialog).FileName = Path.GetFileName(backup)
                               Press(d, "btnBrowse")
                               Press(d, "btnFinish")
                           End If
                       End Sub)
        Assert.Contains("The file you have selected cannot be restored as it is only a partial backup.", seen)
        Dim dt As New DataTable
        Call New OleDbDataAdapter("SELECT * FROM [General]", P11d).Fill(dt)
        Assert.Equal(1, dt.Rows.Count)
    End Sub

    <Fact>
    Public Sub MileageRatesAreSavedForTheEmployeeAndYear()
        Run("", Sub(f)
                    Employee(f)
                    Click(f, "mnuMileageRates")
                End Sub,
            Sub(d)
                d.Controls.Find("txtCVBelow", True)(0).Text = "40"
                ' Only the lower rate is typed in. The query expects CVAbove to keep the 25 the
                ' form starts with and TaxYear to be the current 2013.
                Press(d, "cmdOK")
            End Sub)
        Assert.Equal("40|25|2013", Sql("p11d.mdb", "SELECT CVBelow || '|' || CVAbove || '|' || TaxYear FROM MileageRates WHERE ClientID = 2"))
    End Sub

    <Fact>
    Public Sub AdjustmentsAreSavedForTheEmployer()
        Run("", Sub(f)
                    ' Nodes(0) is the business itself, not the employee, so the adjustment is
                    ' stored under ClientID 1.
                    CType(Member(f, "clienttreeviewClient"), TreeView).SelectedNode = CType(Member(f, "clienttreeviewClient"), TreeView).Nodes(0)
                    Click(f, "mnuAdjustments")
                End Sub,
            Sub(d)
                d.Controls.Find("txtAdjustmentAddedAmount", True)(0).Text = "150"
                d.Controls.Find("txtAdjustmentAddedDesc", True)(0).Text = "Late P11D"
                Press(d, "btnOk")
            End Sub)
        Assert.Equal("150|Late P11D", Sql("p11d.mdb", "SELECT NICAdjustmentAddedAmount || '|' || NICAdjustmentAddedDesc FROM NICAdjustments WHERE ClientID = 1"))
    End Sub

    <Fact>
    Public Sub ChangedPasswordIsAskedForAtTheNextStart()
        ' This is the licence row with no stored password that StartTests uses, so the first run
        ' here logs in with the empty password.
        Sql("CentralDb.mdb", "INSERT INTO Licence (licence_type, licence_product_id, licence_date_entered, licence_expiry_date, licence_screens, licence_limit1, licence_limit2, licence_limit3, licence_authorisation_code) VALUES ('F', 3, '2013-01-01 00:00:00', '2013-01-01 00:00:00', 0, 0, 0, 0, 'NOT A CODE')")
        Dim seen = Run("", Sub(f) Click(f, "MenuItem11"),
                       Sub(d)
                           d.Controls.Find("txtNewPass", True)(0).Text = "s3cret"
                           d.Controls.Find("txtConfirmNewPass", True)(0).Text = "s3cret"
                           Press(d, "btnOK")
                       End Sub)
        Assert.Contains("The password has been successfully changed.", seen)
        ' After the change, the empty password must be refused and "s3cret" accepted. With no job,
        ' Safely just closes frmMain.
        Assert.Contains("refused", Run("", Nothing))
        Assert.DoesNotContain("refused", Run("s3cret", Nothing))
    End Sub

    <Fact>
    Public Sub LicenceCodeThatDoesNotValidateIsRefused()
        Dim seen = Run("", Sub(f) Click(f, "mnuLicencing"),
                       Sub(d)
                           d.Controls.Find("txtCompanyName", True)(0).Text = "Acme Ltd"
                           d.Controls.Find("txtAuthCode", True)(0).Text = "ABCDE-12345-FGHIJ"
                           ' OK must bring up the invalid-code message, and Cancel then closes the
                           ' form without storing a licence row.
                           Press(d, "btnOk")
                           Press(d, "btnCancel")
                       End Sub)
        Assert.Contains("This is not a valid licence code, please re-enter it", seen)
        Assert.Equal(0L, Sql("CentralDb.mdb", "SELECT count(*) FROM Licence"))
    End Sub

    ''' <summary>Help &gt; Contents, or F1 with the focus on the client tree.</summary>
    <Theory, InlineData(False), InlineData(True)>
    Public Sub HelpContentsOrF1OpensTheHelpFileInTheViewer(ByVal bF1 As Boolean)
        Globals.HelpPath = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Help") & "/"
        File.WriteAllText("viewer", "#!/bin/sh" & vbLf & "echo ""$@"" > viewed" & vbLf)
        Process.Start("chmod", "+x viewer").WaitForExit()
        Environment.SetEnvironmentVariable("MONO_HELP_VIEWER", Path.GetFullPath("viewer"))
        Run("", Sub(f)
                    Dim tree As Control = Member(f, "clienttreeviewClient")
                    ' The F1 path hands the tree a message carrying Keys.F1 through
                    ' PreProcessMessage. The other path clicks the Contents menu item.
                    If bF1 Then tree.PreProcessMessage(Message.Create(tree.Handle, &H100, New IntPtr(Keys.F1), IntPtr.Zero)) Else Click(f, "mnuHelpContents")
                    ' The pause gives the viewer process time to write "viewed" before frmMain
                    ' closes.
                    Threading.Thread.Sleep(1000)
                End Sub)
        ' The variable is cleared so later tests do not start the script.
        Environment.SetEnvironmentVariable("MONO_HELP_VIEWER", Nothing)
        Dim viewed As String = File.ReadAllText("viewed").Trim()
        Assert.True(File.Exists(viewed.Replace("file://", "").Split("#"c)(0)), viewed)
    End Sub

    <Fact>
    Public Sub ToolbarSupportOpensTheSupportBox()
        Dim seen = Run("", Sub(f)
                               Dim bar As ToolBar = Member(f, "toolbarMain")
                               ' The toolbar button is chosen by its Tag, and OnButtonClick is
                               ' protected, so it is raised through reflection.
                               Dim support = bar.Buttons.Cast(Of ToolBarButton).First(Function(b) CStr(b.Tag) = "4")
                               GetType(ToolBar).GetMethod("OnButtonClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(bar, {New ToolBarButtonClickEventArgs(support)})
                           End Sub, Sub(d) d.Close())
        ' Run records the caption of any other form, and the dialog handler closes the box.
        Assert.Contains("BRAROZO Support", seen)
    End Sub

    <Fact>
    Public Sub ResizingTheWindowSizesTheGridColumns()
        Dim widths As New List(Of Integer)
        Run("", Sub(f)
                    Employee(f)
                    Dim grid As DataGrid = Member(f, "dgridGeneralBenefits")
                    ' Column 1's width is read before and after widening the window by 300, and it
                    ' has to grow.
                    widths.Add(grid.TableStyles(0).GridColumnStyles(1).Width)
                    f.Width += 300
                    widths.Add(grid.TableStyles(0).GridColumnStyles(1).Width)
                End Sub)
        Assert.True(widths(1) > widths(0), String.Join(",", widths))
    End Sub

    ''' <summary>Runs Sub Main: message boxes are answered Yes (or closed), the password form is sent
    ''' sPassword, and once frmMain shows, job runs on it and frmMain is closed; any other dialog is
    ''' handed to dialog. Returns what was seen: message texts, form captions, "refused".</summary>
    Private Shared Function Run(ByVal sPassword As String, ByVal job As Action(Of Form), Optional ByVal dialog As Action(Of Form) = Nothing) As List(Of String)
        Dim seen As New List(Of String)
        ' Each form is acted on only once. A login form that is already handled and is still
        ' visible on a later tick was not accepted, so it is logged as refused and closed.
        Dim handled As New HashSet(Of Form)
        Using driver As New Timer With {.Interval = 200}
            AddHandler driver.Tick,
                Sub()
                    For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray()
                        ' The splash and progress forms are left alone.
                        If Not f.Visible OrElse TypeOf f Is frmSplash OrElse TypeOf f Is frmProgress Then Continue For
                        If TypeOf f Is frmStartup AndAlso handled.Contains(f) Then seen.Add("refused") : f.Close()
                        If Not handled.Add(f) Then Continue For
                        Dim form As Form = f
                        If f.GetType().DeclaringType Is GetType(MessageBox) Then
                            ' The message text comes from the private msgbox_text field of the
                            ' message box form. The & marks are stripped from captions so "&Yes"
                            ' matches Yes.
                            seen.Add(CStr(f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)))
                            Dim yes = f.Controls.OfType(Of Button).FirstOrDefault(Function(b) b.Text.Replace("&", "") = "Yes")
                            If yes IsNot Nothing Then f.BeginInvoke(New MethodInvoker(AddressOf yes.PerformClick)) Else f.Close()
                        ElseIf TypeOf f Is frmStartup Then
                            f.Controls.Find("txtPWord", True)(0).Text = sPassword
                            ' Actions are queued with BeginInvoke so the tick returns at once. A
                            ' modal dialog opened by the action runs its own message loop, and
                            ' later ticks still reach it.
                            f.BeginInvoke(New MethodInvoker(Sub() Press(form, "btnLogin")))
                        ElseIf TypeOf f Is frmMain Then
                            seen.Add("main")
                            f.BeginInvoke(New MethodInvoker(Sub() Safely(seen, form, job)))
                        Else
                            seen.Add(f.Text)
                            f.BeginInvoke(New MethodInvoker(Sub() Safely(seen, form, dialog)))
                        End If
                    Next
                End Sub
            driver.Start()
            ' Main.Main runs the program's message loop on this thread and returns only after
            ' frmMain closes. The timer ticks on this same thread until then.
            Main.Main()
        End Using
        ' Faults that Safely caught inside the program are made to fail the test here.
        Assert.DoesNotContain(seen, Function(s) s.StartsWith("error"))
        Return seen
    End Function

    ''' <summary>Runs the steps on the form, then closes it; a fault is recorded (the run goes on).</summary>
    Private Shared Sub Safely(ByVal seen As List(Of String), ByVal form As Form, ByVal steps As Action(Of Form))
        ' The exception is caught rather than left to escape from the queued callback into the
        ' program's loop. The form is closed either way so the run can end.
        Try
            If steps IsNot Nothing Then steps(form)
        Catch ex As Exception
            seen.Add("error " & ex.ToString())
        End Try
        If form.Visible Then form.Close()
    End Sub

    Private Shared Function Member(ByVal o As Object, ByVal name As String) As Object
        ' Both public and non-public instance properties are searched. An unknown name gives
        ' Nothing, so GetValue throws, and inside Safely this is recorded as an error.
        Dim p As PropertyInfo = o.GetType().GetProperty(name, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance)
        Return p.GetValue(o, Nothing)
    End Function

    Private Shared Sub Click(ByVal f As Form, ByVal menu As String)
        ' The name must be a MenuItem property. PerformClick raises its Click handler.
        CType(Member(f, menu), MenuItem).PerformClick()
    End Sub

    ''' <summary>Clicks the button of that name, or with that caption.</summary>
    Private Shared Sub Press(ByVal f As Form, ByVal name As String)
        Dim found As Control() = f.Controls.Find(name, True)
        ' The name is matched first across all nested controls, and the caption is tried only if
        ' that finds nothing. When neither matches, PerformClick fails on Nothing.
        Dim button As Button = If(found.Length > 0, found(0), FindButton(f, name))
        button.PerformClick()
    End Sub

    ''' <summary>
    ''' The search is depth-first in control order: each child's own caption is checked before its
    ''' children, and the first match wins.
    ''' </summary>
    Private Shared Function FindButton(ByVal c As Control, ByVal caption As String) As Button
        For Each child As Control In c.Controls
            If TypeOf child Is Button AndAlso child.Text.Replace("&", "") = caption Then Return child
            Dim inner As Button = FindButton(child, caption)
            If inner IsNot Nothing Then Return inner
        Next
        Return Nothing
    End Function

    ''' <summary>Selects Acme Ltd's employee in the client tree.</summary>
    Private Shared Sub Employee(ByVal f As Form)
        Dim tree As TreeView = Member(f, "clienttreeviewClient")
        ' This is the first business's first employee, which with the constructor's data is Anna
        ' Smith.
        tree.SelectedNode = tree.Nodes(0).Nodes(0)
    End Sub

    ''' <summary>Runs the statements on the data file (SQLite, as the OleDb replacement keeps it)
    ''' and returns the first value the last one gives.</summary>
    Private Shared Function Sql(ByVal file As String, ByVal statements As String) As Object
        ' The relative file name is resolved in the current folder. This lets the constructor make
        ' CentralDb.mdb before the program runs.
        Using cn As New Mono.Data.Sqlite.SqliteConnection("Data Source=" & file)
            cn.Open()
            Using cmd As New Mono.Data.Sqlite.SqliteCommand(statements, cn)
                ' ExecuteScalar hands back SQLite's own types, so counts arrive as Long.
                Return cmd.ExecuteScalar()
            End Using
        End Using
    End Function

End Class
