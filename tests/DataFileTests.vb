Imports System.Data.OleDb
Imports System.Windows.Forms
Imports Brarozo.Cyvovan.Common

Public Class DataFileTests

    <Fact>
    Public Sub DatabaseCreatesThenUpgradesTheDataFile()
        Dim dir As String = IO.Path.Combine(IO.Path.GetTempPath(), "p11d-" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(dir)
        Dim oldDir As String = Environment.CurrentDirectory
        ' DataPath is not set, so the data files are taken from the current directory.
        Environment.CurrentDirectory = dir
        Globals.ConfigPath = dir
        ' The upgrade opens "Centraldb.mdb"; an empty SQLite file under another case stands for it.
        IO.File.WriteAllBytes("CentralDb.mdb", New Byte() {})
        ' An error is shown in a message box: close it, so the test fails instead of waiting.
        Dim messages As Integer = 0
        Try
            Using parent As New Form, closer As New Timer With {.Interval = 300}
                AddHandler closer.Tick, Sub()
                                            For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray()
                                                If f.GetType().DeclaringType Is GetType(MessageBox) Then messages += 1 : f.Close()
                                            Next
                                        End Sub
                closer.Start()
                Assert.True(New Database().DoUpgrade(parent, True, "P11d.mdb"))
                Assert.True(New Database().DoUpgrade(parent, False, "P11d.mdb"))
            End Using
            Assert.Equal(0, messages)
            Assert.Equal("False", New Database().NeedUpgrade())

            Using cn As New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=p11d.mdb")
                cn.Open()
                Dim cmd As New OleDbCommand("SELECT COUNT(*), MAX(InterestRate) FROM InterestRate WHERE DateFrom = ?", cn)
                cmd.Parameters.Add("DateFrom", OleDbType.Date).Value = #4/6/2009#
                Using rd As OleDbDataReader = cmd.ExecuteReader()
                    Assert.True(rd.Read())
                    Assert.Equal(1, CInt(rd(0)))
                    Assert.Equal(4.75, CDbl(rd(1)))
                End Using
                Assert.Equal("Other Expense", New OleDbCommand("SELECT Description FROM BenefitDescription WHERE ID = 26", cn).ExecuteScalar())
                Call New OleDbCommand("SELECT DateOfBirth, Gender, VansFuelCharge FROM P11d", cn).ExecuteReader().Close()
            End Using
        Finally
            Environment.CurrentDirectory = oldDir
        End Try
    End Sub

End Class
