Imports System.Configuration
Imports System.Data.OleDb
Imports System.Reflection
Imports Brarozo.Cyvovan.Cars
Imports Brarozo.Cyvovan.Common
Imports Brarozo.Cyvovan.Reports

Public Class CarsReportsTests

    ''' <summary>A new DataPath holding the P11d.mdb the program makes (Database.DoUpgrade) and
    ''' a CentralDb.mdb made from 006's script.</summary>
    Private Shared Function NewDataFiles() As String
        Dim folder As String = IO.Path.Combine(IO.Path.GetTempPath(), "cars-" & Guid.NewGuid().ToString("N")) & "/"
        IO.Directory.CreateDirectory(folder)
        ' Database reads DataPath from appSettings; Mono reads the config file once, so the
        ' file is written and its reader made anew.
        IO.File.WriteAllText(AppDomain.CurrentDomain.SetupInformation.ConfigurationFile, "<configuration><appSettings><add key=""DataPath"" value=""" & folder & """/></appSettings></configuration>")
        Dim system = GetType(ConfigurationManager).GetField("configSystem", BindingFlags.NonPublic Or BindingFlags.Static)
        system.SetValue(Nothing, Activator.CreateInstance(system.GetValue(Nothing).GetType(), True))
        Globals.DataPath = folder
        Dim script As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../006_BrarozoCyvovanCommon/src/CentralDb.sql")
        Using cn As New Mono.Data.Sqlite.SqliteConnection("Data Source=" & folder & "CentralDb.mdb"), cmd As New Mono.Data.Sqlite.SqliteCommand(IO.File.ReadAllText(script), cn)
            cn.Open()
            cmd.ExecuteNonQuery()
        End Using
        Assert.True(New Database().DoUpgrade(Nothing, True, folder & "P11d.mdb"))
        Return folder
    End Function

    Private Shared Function Rows(query As String) As DataRowCollection
        Dim table As New DataTable()
        Using da As New OleDbDataAdapter(query, "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Globals.DataPath & "P11d.mdb")
            da.Fill(table)
        End Using
        Return table.Rows
    End Function

    Private Shared Function Ctl(form As Form, name As String) As Control
        Return form.Controls.Find(name, True)(0)
    End Function

    ''' <summary>Runs the user's steps once the dialog shows; a dialog still open after them is closed.</summary>
    Private Shared Sub OnShown(form As Form, steps As Action)
        AddHandler form.Shown, Sub()
                                   steps()
                                   If form.Visible Then form.Close()
                               End Sub
    End Sub

    Private Shared Sub Click(form As Form, name As String)
        CType(Ctl(form, name), Button).PerformClick()
    End Sub

    ''' <summary>Adds a car to business 1 through frmCars as the user would.</summary>
    Private Shared Sub AddCar(regNo As String, firstRegistered As String, price As String, co2 As String)
        Dim form As New frmCars
        OnShown(form, Sub()
                          Ctl(form, "txtRegNo").Text = regNo
                          Ctl(form, "txtMake").Text = "Ford"
                          CType(Ctl(form, "dtpFirstRegistered"), Controls.Extended.DateTimePicker).Text = firstRegistered
                          Ctl(form, "txtPriceNew").Text = price
                          Ctl(form, "txtEngineSize").Text = "1600"
                          Ctl(form, "txtCO2").Text = co2
                          Click(form, "btnSave")
                      End Sub)
        form.ShowForm(-1, 1, False)
    End Sub

    Private Shared Sub Dump(o As Object)
        Dim sb As New Text.StringBuilder()
        For Each f As Form In Application.OpenForms
            sb.AppendLine("FORM " & f.GetType().FullName & " " & f.Text)
            For Each fi In f.GetType().GetFields(BindingFlags.NonPublic Or BindingFlags.Instance)
                If fi.FieldType Is GetType(String) Then sb.AppendLine("  F " & fi.Name & "=" & CStr(fi.GetValue(f)))
            Next
            For Each c As Control In f.Controls
                sb.AppendLine("  " & c.GetType().Name & " " & c.Name & " " & c.Text)
            Next
        Next
        IO.File.WriteAllText("/tmp/cars-dump.txt", sb.ToString())
        Environment.Exit(3)
    End Sub
    Shared dumpTimer As Threading.Timer

    <Fact>
    Public Sub ACarAddedAndAllocatedIsChargedOnWorksheet2()
        dumpTimer = New Threading.Timer(AddressOf Dump, Nothing, 40000, -1)
        NewDataFiles()
        AddCar("AB12CDE", "01/01/2011", "20000", "150")
        Dim car As DataRow = Rows("SELECT * FROM Cars")(0)
        Assert.Equal("AB12CDE", car("RegNo"))
        Assert.Equal(1, CInt(car("BusinessId")))

        Dim alloc As New frmAllocation("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Globals.DataPath & "P11d.mdb", 1)
        OnShown(alloc, Sub()
                           CType(Ctl(alloc, "cboRegNo"), ComboBox).SelectedIndex = 0
                           Click(alloc, "btnNext")
                           Click(alloc, "btnNext")
                           CType(Ctl(alloc, "cboPrivateUse"), ComboBox).SelectedIndex = 1
                           CType(Ctl(alloc, "cboPayForFuel"), ComboBox).SelectedIndex = 1
                           Click(alloc, "btnFinish")
                       End Sub)
        alloc.ShowForm(0, 0, True, "Ann Smith", 2)
        Dim allocation As DataRow = Rows("SELECT * FROM ClientCars")(0)
        Assert.Equal(2, CInt(allocation("ClientId")))
        Assert.Equal(CInt(car("CarsId")), CInt(allocation("CarsId")))

        ' 2012-13: 150 g/km petrol is 10% + (150 - 95) / 5 = 21% of the 20,000 list price.
        Assert.True(New cReports(2013).GenerateWS2(2, 2013))
        Dim ws2 As DataRow = Rows("SELECT * FROM WS2")(0)
        Assert.Equal(4200D, CDec(ws2("5U")))
    End Sub

    <Fact>
    Public Sub AWithdrawnCarIsOfferedForANewAllocationAndAnAllocatedOneIsNot()
        Dim cars As New CarsCollection
        Dim withdrawn As Car = cars.Add(New Car With {.CarsId = 1, .RegNo = "W1"})
        withdrawn.CarAllocations.Add(New Allocation With {.ClientId = 7, .DateWithdrawn = #1/5/2012#})
        Dim allocated As Car = cars.Add(New Car With {.CarsId = 2, .RegNo = "A1"})
        allocated.CarAllocations.Add(New Allocation With {.ClientId = 7})
        cars.Add(New Car With {.CarsId = 3, .RegNo = "N1"})

        Dim free As CarsCollection = cars.GetUnAllocatedCars()
        Assert.Equal(New String() {"W1", "N1"}, free.Cast(Of Car).Select(Function(c) c.RegNo).ToArray())
        Assert.Equal(2, cars.GetClientCars(7).Count)
    End Sub

End Class
