Imports System.IO
Imports System.Windows.Forms
Imports Brarozo.Cyvovan.Management.Run

' The tests below change the process's current folder and open modal windows.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class StartTests

    ''' <summary>
    ''' A fresh install (CentralDb from 006's script, one business with one employee, no P11d.mdb):
    ''' Sub Main shows the splash and the licence check, makes P11d.mdb, asks for the password (the
    ''' shipped data holds none) and opens frmMain with the client tree from CentralDb.
    ''' </summary>
    <Fact>
    Public Sub StartOpensTheMainWindowWithTheClientTree()
        Dim dir As String = Path.Combine(Path.GetTempPath(), "p11d-start-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(dir)
        Dim oldDir As String = Environment.CurrentDirectory
        Environment.CurrentDirectory = dir
        Brarozo.Cyvovan.Common.Globals.ConfigPath = dir
        Try
            ' CentralDb.mdb made from 006's script, as the build makes it.
            Using cn As New Mono.Data.Sqlite.SqliteConnection("Data Source=CentralDb.mdb")
                cn.Open()
                Dim cmd As New Mono.Data.Sqlite.SqliteCommand(File.ReadAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../006_BrarozoCyvovanCommon/src/CentralDb.sql")), cn)
                cmd.ExecuteNonQuery()
                cmd.CommandText = "INSERT INTO ClientData (ClientType, BusName) VALUES ('0', 'Acme Ltd'); INSERT INTO ClientData (EmployerId, ClientType, Title, FirstName, Surname) VALUES (1, '1', 'Ms', 'Anna', 'Smith')"
                cmd.ExecuteNonQuery()
            End Using

            Dim steps As New List(Of String)
            Dim tree As New List(Of String)
            Using driver As New Timer With {.Interval = 300}
                AddHandler driver.Tick,
                    Sub()
                        For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray()
                            If Not f.Visible Then Continue For
                            If f.GetType().DeclaringType Is GetType(MessageBox) Then
                                steps.Add("message") : f.Close()
                            ElseIf TypeOf f Is frmStartup Then
                                steps.Add("password") : CType(f.Controls.Find("btnLogin", True)(0), Button).PerformClick()
                            ElseIf TypeOf f Is frmMain AndAlso Not steps.Contains("main") Then
                                steps.Add("main")
                                For Each business As TreeNode In CType(f.Controls.Find("clienttreeviewClient", True)(0), TreeView).Nodes
                                    tree.Add(business.Text)
                                    For Each employee As TreeNode In business.Nodes
                                        tree.Add(business.Text & "/" & employee.Text)
                                    Next
                                Next
                                f.Close()
                            End If
                        Next
                    End Sub
                driver.Start()
                Main.Main()
            End Using

            ' The unlicensed copy is told so; the password form comes before the main window.
            Assert.Contains("message", steps)
            Assert.True(steps.IndexOf("password") < steps.IndexOf("main"), String.Join(",", steps))
            Assert.Equal(New String() {"Acme Ltd", "Acme Ltd/Smith, Anna"}, tree.ToArray())
            Assert.True(File.Exists("p11d.mdb"))
        Finally
            Environment.CurrentDirectory = oldDir
        End Try
    End Sub

End Class
