Imports System.Data.OleDb
Imports System.Windows.Forms
Imports Brarozo.Cyvovan.Common

Public Class CommonTests

    ''' <summary>Runs the start-up check and upgrade in an application domain whose settings
    ''' (DataPath, ConfigPath) name the given folder, as the program's App.config does.</summary>
    Public Class Startup
        Inherits MarshalByRefObject
        ''' <summary>
        ''' Records NeedUpgrade before the upgrade, then DoUpgrade's result, the number of message
        ''' boxes closed and NeedUpgrade afterwards; all four return as strings, because only the
        ''' array crosses back to the caller's domain.
        ''' </summary>
        Public Function Run(folder As String) As String()
            Dim before As String = New Database().NeedUpgrade()
            Dim messages As Integer = 0
            ' A message box would wait for a click: it is closed and counted, so the test fails.
            Using closer As New Timer With {.Interval = 300}
                AddHandler closer.Tick, Sub()
                                            For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray()
                                                ' A form whose type is declared inside MessageBox
                                                ' counts as a message box; closing it stops the test
                                                ' from hanging, and the count makes the assertion
                                                ' fail.
                                                If f.GetType().DeclaringType Is GetType(MessageBox) Then messages += 1 : f.Close()
                                            Next
                                        End Sub
                closer.Start()
                ' The upgrade is pointed at p11d.mdb in the given folder, which the first start is
                ' expected to create.
                Dim upgraded As Boolean = New Database().DoUpgrade(Nothing, False, folder & "p11d.mdb")
                Return {before, upgraded.ToString(), messages.ToString(), New Database().NeedUpgrade()}
            End Using
        End Function
    End Class

    Private Shared Function StartIn(folder As String) As String()
        Dim config As String = folder & "test.config"
        ' DataPath keeps the trailing "/" because file names are appended straight onto it, while
        ' ConfigPath is written without it.
        IO.File.WriteAllText(config, "<configuration><appSettings><add key=""DataPath"" value=""" & folder & """/><add key=""ConfigPath"" value=""" & folder.TrimEnd("/"c) & """/></appSettings></configuration>")
        ' The new domain reads this file as its configuration, so the Common code sees these
        ' settings, and it shares the test's ApplicationBase so the same assemblies load.
        Dim domain As AppDomain = AppDomain.CreateDomain("startup", Nothing, New AppDomainSetup With {.ApplicationBase = AppDomain.CurrentDomain.BaseDirectory, .ConfigurationFile = config})
        Try
            ' Startup is a MarshalByRefObject, so Run executes inside the new domain through a
            ' proxy.
            Return CType(domain.CreateInstanceAndUnwrap(GetType(Startup).Assembly.FullName, GetType(Startup).FullName), Startup).Run(folder)
        Finally
            ' The domain is unloaded even when Run throws, which also releases the settings it
            ' loaded.
            AppDomain.Unload(domain)
        End Try
    End Function

    Private Shared Function Scalar(cn As OleDbConnection, sql As String) As Object
        Using cmd As New OleDbCommand(sql, cn)
            Return cmd.ExecuteScalar()
        End Using
    End Function

    <Fact>
    Public Sub FirstStartCreatesTheDataFileAndTheSecondFindsNothingToUpgrade()
        ' An empty data folder but for the CentralDb.mdb the program ships.
        Dim folder As String = IO.Path.Combine(IO.Path.GetTempPath(), "p11d-" & Guid.NewGuid().ToString("N")) & "/"
        IO.Directory.CreateDirectory(folder)
        ' Here CentralDb.sql is read from the test output folder rather than from the source tree.
        Using central As New Mono.Data.Sqlite.SqliteConnection("Data Source=" & folder & "CentralDb.mdb"), cmd As New Mono.Data.Sqlite.SqliteCommand(IO.File.ReadAllText(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "CentralDb.sql")), central)
            central.Open()
            cmd.ExecuteNonQuery()
        End Using

        ' Expected: an upgrade was needed, DoUpgrade returned True, no message box appeared, and
        ' afterwards no upgrade is needed.
        Assert.Equal({"True", "True", "0", "False"}, StartIn(folder))

        Using cn As New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & folder & "p11d.mdb")
            cn.Open()
            Dim tables As New List(Of String)
            ' The fourth restriction limits the schema rows to ordinary tables, so views and
            ' system tables are left out.
            For Each row As DataRow In cn.GetOleDbSchemaTable(OleDbSchemaGuid.Tables, New Object() {Nothing, Nothing, Nothing, "TABLE"}).Rows
                tables.Add(CStr(row("TABLE_NAME")))
            Next
            For Each name As String In {"AccommodationRecords", "Cars", "ClientCars", "General", "Loans", "Mileage", "Relocation", "WS1", "WS2", "WS3", "WS4", "WS5", "WS6", "P11d", "P11db", "P9d", "P46Cars", "CarsReport", "S198Claim", "S232Claim", "MileageRates", "INFO"}
                Assert.Contains(name, tables)
            Next
            ' Checks that the upgrade seeded its lookup tables, and not only created them.
            Assert.Equal(26, CInt(Scalar(cn, "SELECT COUNT(*) FROM BenefitDescription")))
            Assert.Equal("Motorcycle", Scalar(cn, "SELECT Description FROM VehicleTypes WHERE vehicleType = 1"))
            Assert.Equal(13.8, CDbl(Scalar(cn, "SELECT Rate FROM TaxRates WHERE TaxRate = 'Class_1a_NIC_2012'")))
            Assert.Equal(2, CInt(Scalar(cn, "SELECT COUNT(*) FROM INFO")))
        End Using
        ' The folder is removed only when every assertion has passed.
        IO.Directory.Delete(folder, True)
    End Sub

End Class
