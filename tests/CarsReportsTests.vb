Imports System.Data.OleDb
Imports System.Reflection
Imports Brarozo.Cyvovan.Cars
Imports Brarozo.Cyvovan.Common
Imports Brarozo.Cyvovan.Reports

Public Class CarsReportsTests
    Implements IDisposable

    Private ReadOnly oldDir As String = Environment.CurrentDirectory
    Private ReadOnly oldDataPath As String = Globals.DataPath
    Private ReadOnly messages As New List(Of String)
    Private ReadOnly closer As New Timer With {.Interval = 300}
    Private Const P11d As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=P11d.mdb"

    ''' <summary>A new current folder (DataPath unset, as Database reads it) holding the P11d.mdb the
    ''' program makes and a CentralDb.mdb from 006's script. A message box shown is noted and closed.</summary>
    Public Sub New()
        Dim dir As String = IO.Path.Combine(IO.Path.GetTempPath(), "cars-" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(dir)
        Environment.CurrentDirectory = dir
        Globals.DataPath = ""
        Globals.ConfigPath = dir
        Using cn As New Mono.Data.Sqlite.SqliteConnection("Data Source=CentralDb.mdb"), cmd As New Mono.Data.Sqlite.SqliteCommand(IO.File.ReadAllText(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../006_BrarozoCyvovanCommon/src/CentralDb.sql")), cn)
            cn.Open()
            cmd.ExecuteNonQuery()
        End Using
        AddHandler closer.Tick, Sub()
                                    For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray()
                                        If f.GetType().DeclaringType Is GetType(MessageBox) Then messages.Add(CStr(f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f))) : f.Close()
                                    Next
                                End Sub
        closer.Start()
        Using parent As New Form
            Assert.True(New Database().DoUpgrade(parent, True, "P11d.mdb"))
        End Using
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        closer.Dispose()
        Environment.CurrentDirectory = oldDir
        Globals.DataPath = oldDataPath
        Assert.Empty(messages)
    End Sub

    Private Shared Function Rows(query As String) As DataRowCollection
        Dim table As New DataTable()
        Using da As New OleDbDataAdapter(query, P11d)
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

    <Fact>
    Public Sub ACarAddedAndAllocatedIsChargedOnWorksheet2()
        AddCar("AB12CDE", "01/01/2011", "20000", "150")
        Dim car As DataRow = Rows("SELECT * FROM Cars")(0)
        Assert.Equal("AB12CDE", car("RegNo"))
        Assert.Equal(1, CInt(car("BusinessId")))

        Dim alloc As New frmAllocation(P11d, 1)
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

End Class

''' <summary>Rules the car jobs rest on, without a data file.</summary>
Public Class CarsRulesTests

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
