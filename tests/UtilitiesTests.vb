Imports System.IO
Imports System.Windows.Forms
Imports System.Data.OleDb
Imports Brarozo.Cyvovan.Common
Imports Brarozo.Cyvovan.Management.Run

Public Class UtilitiesTests

    Private Const P11d As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=P11d.mdb"

    ''' <summary>
    ''' Utilities > Bring Forward into 2013 copies 2012's general benefits, except the beneficial
    ''' loan option (BenefitID 20) removed from general benefits in 2005, and records the year as
    ''' brought forward in Config.xml.
    ''' </summary>
    <Fact>
    Public Sub BringForwardCopiesLastYearsGeneralBenefitsButNotTheRemovedLoanOption()
        Dim dir As String = Path.Combine(Path.GetTempPath(), "p11d-bf-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(dir)
        Environment.CurrentDirectory = dir
        Globals.ConfigPath = dir
        File.WriteAllBytes("CentralDb.mdb", New Byte() {})
        Using parent As New Form
            Assert.True(New Database().DoUpgrade(parent, True, "P11d.mdb"))
            Using cn As New OleDbConnection(P11d)
                cn.Open()
                Call New OleDbCommand("INSERT INTO [General] (ClientID, BenefitID, DescriptionText, TaxYear) VALUES (7, 5, 'Dinner', 2012)", cn).ExecuteNonQuery()
                Call New OleDbCommand("INSERT INTO [General] (ClientID, BenefitID, DescriptionText, TaxYear) VALUES (7, 20, 'Old loan', 2012)", cn).ExecuteNonQuery()
            End Using

            Dim bf As New BringForward(parent, dir, "Brarozo P11D", P11d, 2013)
            Assert.False(bf.BroughtForward())
            Assert.True(bf.Run())
            Assert.True(New BringForward(parent, dir, "Brarozo P11D", "", 2013).BroughtForward())
        End Using
        Dim dt As New DataTable
        Call New OleDbDataAdapter("SELECT ClientID, BenefitID, DescriptionText FROM [General] WHERE TaxYear = 2013", P11d).Fill(dt)
        Assert.Equal(1, dt.Rows.Count)
        Assert.Equal("7 5 Dinner", String.Join(" ", dt.Rows(0).ItemArray))
    End Sub

End Class
