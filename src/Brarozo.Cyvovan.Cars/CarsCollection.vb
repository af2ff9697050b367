' Loads cars and their client allocations from an OLE DB database into Car and Allocation objects,
' answers lookups over them, and writes them back. A constructor that takes a connection string
' fills the Cars and ClientCars tables of a private DataSet and attaches each ClientCars row to
' the car with the same CarsId. SaveCars reloads both tables into that DataSet, matches every
' in-memory object to its row by id, inserts or updates, and pushes the changes through command
' builders. Collections built without a connection string, including those returned by the filter
' methods, hold no connection and cannot be saved.
Imports System.Data


Imports Brarozo.Cyvovan.Reports


Imports System.Data.OleDb

Public Class CarsCollection
    Inherits System.Collections.CollectionBase
    ''' <summary>
    ''' Set only by the constructors that take a connection string; SaveCars opens it and closes it
    ''' around its whole run.
    ''' </summary>
    Private cnConn As OleDb.OleDbConnection
    ''' <summary>
    ''' Shared by LoadCars and SaveCars; its Cars and ClientCars tables are the working copies that
    ''' the data adapters fill and update.
    ''' </summary>
    Private dsCars As New DataSet


    Public Function Add(ByVal Value As Car) As Car
        InnerList.Add(Value)
        Return Value
    End Function
    Public Function Item(ByVal Index As Integer) As Car
        ' An empty collection gives Nothing, while an out-of-range index on a non-empty one still
        ' throws.
        If InnerList.Count > 0 Then
            Return InnerList(Index)
        Else
            Return Nothing
        End If
    End Function
    ''' <summary>
    ''' Leaves the collection empty and without a connection; the filter methods use this
    ''' constructor for their results.
    ''' </summary>
    Public Sub New()
    End Sub
    Public Sub New(ByVal ConnectionString As String)
        cnConn = New OleDb.OleDbConnection(ConnectionString)
        LoadCars()
    End Sub
    ''' <summary>
    ''' Loads only the cars of the given business, but every ClientCars row is still read before
    ''' matching.
    ''' </summary>
    Public Sub New(ByVal ConnectionString As String, ByVal BusinessId As Integer)
        cnConn = New OleDb.OleDbConnection(ConnectionString)
        LoadCars(BusinessId)
    End Sub

    ''' <summary>
    ''' The For Each variable keeps the last car when the loop runs out, so it is cleared when
    ''' nothing matched.
    ''' </summary>
    Public Function GetCar(ByVal CarId As Integer) As Car
        Dim cCar As Car
        Dim bFound As Boolean = False
        For Each cCar In InnerList
            If cCar.CarsId = CarId Then
                bFound = True
                Exit For
            End If
        Next
        If bFound = False Then
            cCar = Nothing
        End If
        Return cCar
    End Function
    ''' <summary>
    ''' Returns the first car whose RegNo equals the given text under Visual Basic string
    ''' comparison, or Nothing.
    ''' </summary>
    Public Function GetCar(ByVal CarRegNo As String) As Car
        Dim cCar As Car
        Dim bFound As Boolean = False
        For Each cCar In InnerList
            If cCar.RegNo = CarRegNo Then
                bFound = True
                Exit For
            End If
        Next
        If bFound = False Then
            cCar = Nothing
        End If
        Return cCar
    End Function

    ''' <summary>
    ''' A car is unallocated when none of its allocations counts as current, and a car with no
    ''' allocations at all also qualifies. The result shares the same Car objects and has no
    ''' connection.
    ''' </summary>
    Public Function GetUnAllocatedCars() As CarsCollection
        Dim bFound As Boolean
        Dim cCar As Car
        Dim cCars As New CarsCollection
        bFound = False
        For Each cCar In InnerList
            If cCar.CarAllocations.Current Is Nothing Then
                cCars.Add(cCar)
            End If
        Next
        Return cCars
    End Function


    ''' <summary>
    ''' Adds a car once if any of its allocations, withdrawn or not, belongs to the client; Exit For
    ''' leaves only the inner loop.
    ''' </summary>
    Public Function GetClientCars(ByVal ClientId As Integer) As CarsCollection
        Dim cCar As Car
        Dim cCars As New CarsCollection
        Dim bFound As Boolean
        Dim cAllocation As Allocation
        bFound = False
        For Each cCar In InnerList
            For Each cAllocation In cCar.CarAllocations
                If cAllocation.ClientId = ClientId Then
                    cCars.Add(cCar)
                    Exit For
                End If
            Next
        Next
        Return cCars
    End Function

    ''' <summary>
    ''' BusinessId 0, the default, selects every car, and any other value filters Cars by that id.
    ''' The connection is closed here, so each adapter opens and closes it itself around its Fill.
    ''' </summary>
    Private Sub LoadCars(Optional ByVal BusinessId As Integer = 0)
        Dim daCars As OleDb.OleDbDataAdapter
        Dim daClientCars As OleDb.OleDbDataAdapter
        Dim drCar As DataRow
        Dim drClientCar As DataRow
        Dim cCar As Car
        Dim cAllocation As Allocation
        Dim sSQL As String

        If BusinessId <> 0 Then
            sSQL = "SELECT * FROM Cars WHERE BusinessId =" & BusinessId
        Else
            sSQL = "SELECT * FROM Cars"

        End If
        daCars = New OleDb.OleDbDataAdapter(sSQL, cnConn)

        ' Every allocation is read regardless of the business filter; rows whose CarsId matches no
        ' loaded car stay in the table unused.
        sSQL = "SELECT * FROM ClientCars"
        daClientCars = New OleDb.OleDbDataAdapter(sSQL, cnConn)

        daCars.Fill(dsCars, "Cars")
        daClientCars.Fill(dsCars, "ClientCars")

        ' A column is copied only when it is not DBNull, so a null leaves the property at its
        ' default: Nothing for strings and 0 for numbers.
        For Each drCar In dsCars.Tables("Cars").Rows
            cCar = New Car()

            If drCar("BusinessId") IsNot DBNull.Value Then
                cCar.BusinessId = drCar("BusinessId")
            End If

            If drCar("CarsId") IsNot DBNull.Value Then
                cCar.CarsId = drCar("CarsId")
            End If

            If drCar("CO2Emmission") IsNot DBNull.Value Then
                cCar.CO2Emmission = drCar("CO2Emmission")
            End If

            If drCar("DateAvailableFrom") IsNot DBNull.Value Then
                cCar.DateAvailableFrom = drCar("DateAvailableFrom")
            End If

            If drCar("DateAvailableTo") IsNot DBNull.Value Then
                cCar.DateAvailableTo = drCar("DateAvailableTo")
            End If

            If drCar("DateFirstRegistered") IsNot DBNull.Value Then
                cCar.DateFirstRegistered = drCar("DateFirstRegistered")
            End If

            If drCar("Description") IsNot DBNull.Value Then
                cCar.Description = drCar("Description")
            End If

            If drCar("EngineSize") IsNot DBNull.Value Then
                cCar.EngineSize = drCar("EngineSize")
            End If

            If drCar("FuelType") IsNot DBNull.Value Then
                cCar.FuelType = drCar("FuelType")
            End If

            If drCar("Make") IsNot DBNull.Value Then
                cCar.Make = drCar("Make")
            End If

            If drCar("Model") IsNot DBNull.Value Then
                cCar.Model = drCar("Model")
            End If

            If drCar("PriceAccessories") IsNot DBNull.Value Then
                cCar.PriceAccessories = drCar("PriceAccessories")
            End If

            If drCar("PriceNew") IsNot DBNull.Value Then
                cCar.PriceNew = drCar("PriceNew")
            End If

            If drCar("RegNo") IsNot DBNull.Value Then
                cCar.RegNo = drCar("RegNo")
            End If

            If drCar("Transmission") IsNot DBNull.Value Then
                cCar.Transmission = drCar("Transmission")
            End If

            If drCar("VehicleID") IsNot DBNull.Value Then
                cCar.VehicleID = drCar("VehicleID")
            End If

            ' Each car scans the whole ClientCars table, so loading costs cars times allocations
            ' comparisons; for example, 200 cars and 1,000 allocations make 200,000 checks.
            For Each drClientCar In dsCars.Tables("ClientCars").Rows
                ' A ClientCars row with a null CarsId is skipped before the comparison, so it
                ' never attaches to any car.
                If drClientCar("CarsId") IsNot DBNull.Value AndAlso (drClientCar("CarsId") = drCar("CarsId")) Then
                    cAllocation = New Allocation

                    If drClientCar("CapitalContribution") IsNot DBNull.Value Then
                        cAllocation.CapitalContribution = drClientCar("CapitalContribution")
                    End If

                    If drClientCar("CarsId") IsNot DBNull.Value Then
                        cAllocation.CarsId = drClientCar("CarsId")
                    End If

                    If drClientCar("ClientCarsId") IsNot DBNull.Value Then
                        cAllocation.ClientCarsId = drClientCar("ClientCarsId")
                    End If

                    If drClientCar("ClientId") IsNot DBNull.Value Then
                        cAllocation.ClientId = drClientCar("ClientId")
                    End If

                    ' Dates pass through the untyped Allocation setters, which convert the
                    ' database value and keep the old date if conversion fails.
                    If drClientCar("DateAvailable") IsNot DBNull.Value Then
                        cAllocation.DateAvailable = drClientCar("DateAvailable")
                    End If

                    If drClientCar("DateWithdrawn") IsNot DBNull.Value Then
                        cAllocation.DateWithdrawn = drClientCar("DateWithdrawn")
                    End If

                    If drClientCar("DateFuelReinstated") IsNot DBNull.Value Then
                        cAllocation.DateFuelReinstated = drClientCar("DateFuelReinstated")
                    End If

                    If drClientCar("PrivateFrequency") IsNot DBNull.Value Then
                        cAllocation.PrivateFrequency = drClientCar("PrivateFrequency")
                    End If

                    If drClientCar("ReplacedId") IsNot DBNull.Value Then
                        cAllocation.ReplacedId = drClientCar("ReplacedId")
                    End If

                    If drClientCar("AdditionalDays") IsNot DBNull.Value Then
                        cAllocation.AdditionalDays = drClientCar("AdditionalDays")
                    End If

                    If drClientCar("PrivateUse") IsNot DBNull.Value Then
                        cAllocation.PrivateUse = drClientCar("PrivateUse")
                    End If

                    If drClientCar("PrivateUseFuel") IsNot DBNull.Value Then
                        cAllocation.PrivateUseFuel = drClientCar("PrivateUseFuel")
                    End If

                    If drClientCar("PrivateUseSum") IsNot DBNull.Value Then
                        cAllocation.PrivateUseSum = drClientCar("PrivateUseSum")
                    End If

                    If drClientCar("Accessories") IsNot DBNull.Value Then
                        cAllocation.Accessories = drClientCar("Accessories")
                    End If

                    If drClientCar("RecordType") IsNot DBNull.Value Then
                        cAllocation.RecordType = drClientCar("RecordType")
                    End If

                    If drClientCar("ReplacingRegNo") IsNot DBNull.Value Then
                        cAllocation.ReplacingRegNo = drClientCar("ReplacingRegNo")
                    End If

                    If drClientCar("YearlyMileage") IsNot DBNull.Value Then
                        cAllocation.YearlyMileage = drClientCar("YearlyMileage")
                    End If

                    If drClientCar("DateFuelWithdrawn") IsNot DBNull.Value Then
                        cAllocation.DateFuelWithdrawn = drClientCar("DateFuelWithdrawn")
                    End If

                    cCar.CarAllocations.Add(cAllocation)
                End If
            Next
            ' The car is added after its allocations are attached, in the order the Cars rows came
            ' back.
            Add(cCar)
        Next

    End Sub

    ''' <summary>
    ''' Requires a collection built with a connection string. Rows in the database that match no
    ''' object are left untouched, since nothing here deletes rows.
    ''' </summary>
    Public Sub SaveCars()
        Dim daCars As OleDb.OleDbDataAdapter
        Dim daClientCars As OleDb.OleDbDataAdapter
        Dim drCar As DataRow
        Dim drClientCar As DataRow
        Dim cCar As Car
        Dim cAllocation As Allocation
        Dim sSQL As String
        Dim cbCars As OleDb.OleDbCommandBuilder
        Dim cbClientCars As OleDb.OleDbCommandBuilder
        Dim bNewCar As Boolean
        Dim bNewCarAllocation As Boolean


        ' Both SELECT statements read whole tables, so GetDataRow can find existing rows by id and
        ' the command builders can derive INSERT and UPDATE commands from them.
        sSQL = "SELECT * FROM Cars"
        daCars = New OleDb.OleDbDataAdapter(sSQL, cnConn)
        cbCars = New OleDb.OleDbCommandBuilder(daCars)

        sSQL = "SELECT * FROM ClientCars"
        daClientCars = New OleDb.OleDbDataAdapter(sSQL, cnConn)
        cbClientCars = New OleDb.OleDbCommandBuilder(daClientCars)

        ' Opening here keeps one connection open for both fills and both updates, and the Finally
        ' block closes it even when a fill or an update throws.
        If cnConn.State <> ConnectionState.Open Then
            cnConn.Open()
        End If
        Try

        ' Rows from earlier loads or saves are dropped so the fills below read current rows.
        dsCars.Clear()
        daCars.Fill(dsCars, "Cars")
        daClientCars.Fill(dsCars, "ClientCars")

        For Each cCar In InnerList
            ' Take two cars that both have CarsId 0 and no stored row: the first gets a new row,
            ' added at the end of its pass, and the second then finds that row and overwrites it.
            drCar = GetDataRow(dsCars.Tables("Cars"), cCar.CarsId, "CarsId")

            If drCar Is Nothing Then
                drCar = dsCars.Tables("Cars").NewRow()
                bNewCar = True
            Else
                bNewCar = False
            End If

            drCar("BusinessId") = cCar.BusinessId
            drCar("CarsId") = cCar.CarsId
            drCar("CO2Emmission") = cCar.CO2Emmission
            ' Empty date strings are skipped, so an existing row keeps its stored date and a new
            ' row leaves the column null.
            If cCar.DateAvailableFrom <> "" Then
                drCar("DateAvailableFrom") = cCar.DateAvailableFrom
            End If
            If cCar.DateAvailableTo <> "" Then
                drCar("DateAvailableTo") = cCar.DateAvailableTo
            End If
            If cCar.DateFirstRegistered <> "" Then
                drCar("DateFirstRegistered") = cCar.DateFirstRegistered
            End If
            drCar("Description") = cCar.Description
            drCar("EngineSize") = cCar.EngineSize
            drCar("FuelType") = cCar.FuelType
            drCar("Make") = cCar.Make
            drCar("Model") = cCar.Model
            drCar("PriceAccessories") = cCar.PriceAccessories
            drCar("PriceNew") = cCar.PriceNew
            drCar("RegNo") = cCar.RegNo
            drCar("Transmission") = cCar.Transmission
            drCar("VehicleID") = cCar.VehicleID

            For Each cAllocation In cCar.CarAllocations
                ' Allocations are matched by ClientCarsId across the whole ClientCars table, not
                ' only among this car's rows.
                drClientCar = GetDataRow(dsCars.Tables("ClientCars"), cAllocation.ClientCarsId, "ClientCarsId")

                If drClientCar Is Nothing Then
                    drClientCar = dsCars.Tables("ClientCars").NewRow()
                    bNewCarAllocation = True
                Else
                    bNewCarAllocation = False
                End If

                drClientCar("CapitalContribution") = cAllocation.CapitalContribution
                drClientCar("CarsId") = cAllocation.CarsId
                drClientCar("ClientCarsId") = cAllocation.ClientCarsId
                drClientCar("ClientId") = cAllocation.ClientId
                ' Dates are written as the short date strings that the Allocation getters return,
                ' so an unset date goes to the column as the first of January of year 1.
                drClientCar("DateAvailable") = cAllocation.DateAvailable
                drClientCar("DateWithdrawn") = cAllocation.DateWithdrawn
                drClientCar("PrivateFrequency") = cAllocation.PrivateFrequency
                drClientCar("ReplacedId") = cAllocation.ReplacedId
                drClientCar("AdditionalDays") = cAllocation.AdditionalDays
                drClientCar("PrivateUse") = cAllocation.PrivateUse
                drClientCar("PrivateUseFuel") = cAllocation.PrivateUseFuel
                drClientCar("PrivateUseSum") = cAllocation.PrivateUseSum
                drClientCar("Accessories") = cAllocation.Accessories
                drClientCar("RecordType") = cAllocation.RecordType
                drClientCar("ReplacingRegNo") = cAllocation.ReplacingRegNo
                drClientCar("YearlyMileage") = cAllocation.YearlyMileage
                drClientCar("DateFuelWithdrawn") = cAllocation.DateFuelWithdrawn
                drClientCar("DateFuelReinstated") = cAllocation.DateFuelReinstated

                ' A new row joins the table only after all its fields are set, and the adapter
                ' later inserts it.
                If bNewCarAllocation = True Then
                    dsCars.Tables("ClientCars").Rows.Add(drClientCar)
                End If
            Next

            If bNewCar = True Then
                dsCars.Tables("Cars").Rows.Add(drCar)
            End If
        Next
        ' Cars are written before ClientCars, so a new car's row is stored ahead of the allocation
        ' rows that carry its CarsId.
        daCars.Update(dsCars, "Cars")
        daClientCars.Update(dsCars, "ClientCars")
        Finally
            cnConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Linear search that returns the first row whose IdName column equals Id, or Nothing; the loop
    ''' variable is reset because it still holds the last row when the loop ends without a match.
    ''' </summary>
    Private Function GetDataRow(ByVal Table As DataTable, ByVal Id As Integer, ByVal IdName As String) As DataRow
        Dim bFound As Boolean
        Dim drReturnRow As DataRow
        bFound = False
        For Each drReturnRow In Table.Rows
            If drReturnRow(IdName) = Id Then
                bFound = True
                Exit For
            End If
        Next
        If bFound = False Then
            drReturnRow = Nothing
        End If
        Return drReturnRow
    End Function
End Class
