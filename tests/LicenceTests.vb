Imports Brarozo.Cyvovan.CCentralLicences
Imports Brarozo.Cyvovan.Common

''' <summary>
''' Checks that the licence code check, which reads the product's seed from a CentralDb.mdb built
''' from the shipped script, rejects a trivial code. The shared global data path points at a fresh
''' temporary folder during the check.
''' </summary>
Public Class LicenceTests

    <Fact>
    Public Sub TheShippedCentralDbTakesNoTrivialLicenceCode()
        ' CentralDb as the build ships it: the licence check reads the product's seed from it.
        Dim folder As String = IO.Path.Combine(IO.Path.GetTempPath(), "lic-" & Guid.NewGuid().ToString("N")) & "/"
        ' The folder name ends with a separator, so both the connection string and DataPath can
        ' put the file name straight after it.
        IO.Directory.CreateDirectory(folder)
        ' The whole schema script runs as a single command, and SQLite creates the database file
        ' when the connection opens.
        Using central As New Mono.Data.Sqlite.SqliteConnection("Data Source=" & folder & "CentralDb.mdb"), cmd As New Mono.Data.Sqlite.SqliteCommand(IO.File.ReadAllText(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "CentralDb.sql")), central)
            central.Open()
            cmd.ExecuteNonQuery()
        End Using
        Dim oldPath As String = Globals.DataPath
        Globals.DataPath = folder
        ' Finally restores the shared DataPath even when the assertion fails, so later tests are
        ' not left pointing at this folder.
        Try
            Dim licence As New CLicencing(3)
            Assert.False(licence.ValidateLicenceCode("S", "31/12/2030", "1", "1", "0", "0", "00"))
        Finally
            Globals.DataPath = oldPath
        End Try
    End Sub

End Class
