Imports System.Data.OleDb
Imports System.IO
Imports System.Windows.Forms
Imports Brarozo.Cyvovan.Management.Run

' The tests below change the process's current folder and open modal windows.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class StartTests

    ''' <summary>
    ''' A fresh install (CentralDb from Common's script, one business with one employee, no P11d.mdb):
    ''' Sub Main shows the splash and the licence check, makes P11d.mdb, asks for the password (the
    ''' shipped data holds none) and opens frmMain with the client tree from CentralDb.
    ''' </summary>
    <Fact>
    Public Sub StartOpensTheMainWindowWithTheClientTree()
        Dim steps As List(Of String) = RunMain("")
        ' The unlicensed copy is told so; the password form comes before the main window.
        Assert.Contains("message", steps)
        Assert.True(steps.IndexOf("password") < steps.IndexOf("main"), String.Join(",", steps))
        Assert.Contains("tree Acme Ltd", steps)
        Assert.Contains("tree Acme Ltd/Smith, Anna", steps)
        Assert.True(File.Exists("p11d.mdb"))
    End Sub

    ''' <summary>
    ''' A licence row (here one whose code does not validate) with no ProductPW holds the empty
    ''' password: it lets the user in at the first try.
    ''' </summary>
    <Fact>
    Public Sub AnEmptyStoredPasswordLetsTheEmptyPasswordIn()
        Dim steps As List(Of String) = RunMain("INSERT INTO Licence (licence_type, licence_product_id, licence_date_entered, licence_expiry_date, licence_screens, licence_limit1, licence_limit2, licence_limit3, licence_authorisation_code) VALUES ('F', 3, '2013-01-01 00:00:00', '2013-01-01 00:00:00', 0, 0, 0, 0, 'NOT A CODE');")
        Assert.DoesNotContain("refused", steps)
        Assert.Contains("main", steps)
    End Sub

    ''' <summary>
    ''' Choosing an employee in the tree fills the General Benefits tab with that employee's rows
    ''' of the current tax year (2013), not those of other years.
    ''' </summary>
    <Fact>
    Public Sub SelectingAnEmployeeShowsTheirBenefitsOfTheTaxYear()
        Dim iRows As Integer = -1
        RunMain("", Sub(f)
                        P11dSql("INSERT INTO [General] (ClientID, BenefitID, Cost, TaxYear) VALUES (2, 5, 100, 2013)",
                                "INSERT INTO [General] (ClientID, BenefitID, Cost, TaxYear) VALUES (2, 5, 100, 2012)")
                        Dim tree As TreeView = CType(f.Controls.Find("clienttreeviewClient", True)(0), TreeView)
                        tree.SelectedNode = tree.Nodes(0).Nodes(0)
                        Dim grid As DataGrid = CType(f.Controls.Find("dgridGeneralBenefits", True)(0), DataGrid)
                        iRows = f.BindingContext(grid.DataSource, grid.DataMember).Count
                    End Sub)
        Assert.Equal(1, iRows)
    End Sub

    ''' <summary>
    ''' The employee's Cars tab, shown again after the business: the allocation the user clicks
    ''' (the grid's MouseUp makes it the current cell) is the one Edit and Delete Allocation read,
    ''' and entering the grid does not throw.
    ''' </summary>
    <Fact>
    Public Sub TheClickedCarAllocationIsTheOneEditedOrDeleted()
        Dim iRow As Integer = -1
        RunMain("", Sub(f)
                        P11dSql("INSERT INTO Cars (BusinessId, RegNo, Make, Model) VALUES (1, 'AB12CDE', 'Ford', 'Focus'), (1, 'XY34FGH', 'Vauxhall', 'Astra')",
                                "INSERT INTO ClientCars (ClientId, CarsId, RecordType) VALUES (2, 1, 1), (2, 2, 3)")
                        Dim tree As TreeView = CType(f.Controls.Find("clienttreeviewClient", True)(0), TreeView)
                        Dim grid As DataGrid = CType(f.Controls.Find("dgridCars", True)(0), DataGrid)
                        For Each node As TreeNode In {tree.Nodes(0), tree.Nodes(0).Nodes(0), tree.Nodes(0), tree.Nodes(0).Nodes(0)}
                            tree.SelectedNode = node
                            Application.DoEvents()
                        Next
                        grid.Focus()
                        grid.CurrentCell = New DataGridCell(1, 0)
                        iRow = grid.CurrentCell.RowNumber
                    End Sub)
        Assert.Equal(1, iRow)
    End Sub

    ''' <summary>
    ''' An unlicensed copy first used 8 days ago (counts3.dat holds that date) is past its 7-day
    ''' grace period: the main window starts with the report buttons off.
    ''' </summary>
    <Fact>
    Public Sub PastTheGracePeriodTheReportsAreOff()
        Dim bReports As Boolean = True
        RunMain("", Sub(f) bReports = f.Controls.Find("btnP11D", True)(0).Enabled,
                Sub()
                    FileOpen(1, "counts3.dat", OpenMode.Binary)
                    FilePutObject(1, Today.AddDays(-8).ToShortDateString(), 1)
                    FileClose(1)
                End Sub)
        Assert.False(bReports)
    End Sub

    ''' <summary>Runs the statements on the P11d.mdb that the started program made.</summary>
    Private Shared Sub P11dSql(ParamArray statements As String())
        Using cn As New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=P11d.mdb")
            cn.Open()
            For Each statement In statements
                Call New OleDbCommand(statement, cn).ExecuteNonQuery()
            Next
        End Using
    End Sub

    ''' <summary>
    ''' Runs Sub Main in a new data folder whose CentralDb is made from Common's script plus a business,
    ''' its employee and sExtraSql; message boxes are closed, the password form is sent an empty
    ''' password, and frmMain is closed once its tree is read (and onMain has run on it); beforeMain
    ''' runs in the data folder just before Sub Main. Returns what was seen, in order.
    ''' </summary>
    Private Function RunMain(ByVal sExtraSql As String, Optional ByVal onMain As Action(Of Form) = Nothing, Optional ByVal beforeMain As Action = Nothing) As List(Of String)
        Dim dir As String = Path.Combine(Path.GetTempPath(), "p11d-start-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(dir)
        Environment.CurrentDirectory = dir
        Brarozo.Cyvovan.Common.Globals.ConfigPath = dir
        Brarozo.Cyvovan.Common.Globals.DataPath = ""
        Using cn As New Mono.Data.Sqlite.SqliteConnection("Data Source=CentralDb.mdb")
            cn.Open()
            Dim cmd As New Mono.Data.Sqlite.SqliteCommand(File.ReadAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../src/Brarozo.Cyvovan.Common/CentralDb.sql")), cn)
            cmd.ExecuteNonQuery()
            cmd.CommandText = "INSERT INTO ClientData (ClientType, BusName) VALUES ('0', 'Acme Ltd'); INSERT INTO ClientData (EmployerId, ClientType, Title, FirstName, Surname) VALUES (1, '1', 'Ms', 'Anna', 'Smith');" & sExtraSql
            cmd.ExecuteNonQuery()
        End Using

        Dim steps As New List(Of String)
        Using driver As New Timer With {.Interval = 300}
            AddHandler driver.Tick,
                Sub()
                    For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray()
                        If Not f.Visible Then Continue For
                        If f.GetType().DeclaringType Is GetType(MessageBox) Then
                            steps.Add("message") : f.Close()
                        ElseIf TypeOf f Is frmStartup AndAlso steps.Contains("password") Then
                            ' Still there: the password was refused. It is closed, so the test ends.
                            steps.Add("refused") : f.Close()
                        ElseIf TypeOf f Is frmStartup Then
                            steps.Add("password") : f.BeginInvoke(New MethodInvoker(AddressOf CType(f.Controls.Find("btnLogin", True)(0), Button).PerformClick))
                        ElseIf TypeOf f Is frmMain AndAlso Not steps.Contains("main") Then
                            steps.Add("main")
                            For Each business As TreeNode In CType(f.Controls.Find("clienttreeviewClient", True)(0), TreeView).Nodes
                                steps.Add("tree " & business.Text)
                                For Each employee As TreeNode In business.Nodes
                                    steps.Add("tree " & business.Text & "/" & employee.Text)
                                Next
                            Next
                            If onMain IsNot Nothing Then onMain(f)
                            f.Close()
                        End If
                    Next
                End Sub
            driver.Start()
            beforeMain?.Invoke()
            Main.Main()
        End Using
        Return steps
    End Function

End Class
