Imports Brarozo.Cyvovan.Cars

Public Class CarsReportsTests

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
