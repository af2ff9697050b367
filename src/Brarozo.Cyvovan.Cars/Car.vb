''' <summary>
''' Holds one row of the Cars table together with every allocation of that car, as built by
''' CarsCollection.LoadCars and written back by CarsCollection.SaveCars. Date values are kept as
''' strings exactly as read, and SaveCars writes a date column only when its string is not empty.
''' CarsCollection uses the allocations in CarAllocations to find unallocated cars and a given
''' client's cars.
''' </summary>
Public Class Car
    Private sRegNo As String
    Private sMake As String
    Private sModel As String
    Private sDescription As String
    ''' <summary>
    ''' Date strings stay Nothing until loaded, and Nothing equals an empty string in Visual Basic
    ''' comparison, so SaveCars leaves the matching column as it was for a date that was never set.
    ''' </summary>
    Private sDateFirstRegistered As String
    Private sDateAvailableFrom As String
    Private sDateAvailableTo As String
    Private sFuelType As String
    Private sTransmission As String
    Private iCO2Emmission As Integer
    ''' <summary>
    ''' Key matched against the CarsId column when saving; a car whose CarsId equals that of an
    ''' existing row overwrites that row, and a car never given an id keeps 0.
    ''' </summary>
    Private iCarsId As Integer
    Private iVehicleID As Integer
    Private iEngineSize As Integer
    ''' <summary>
    ''' Filter used by the CarsCollection constructor that takes a business id, where 0 means every
    ''' car is loaded.
    ''' </summary>
    Private iBusinessId As Integer
    Private dPriceNew As Decimal
    Private dPriceAccessories As Decimal
    ''' <summary>
    ''' Created empty with each car, so CarAllocations is never Nothing unless a caller sets it so;
    ''' GetUnAllocatedCars and GetClientCars read it without a null check.
    ''' </summary>
    Private cCarAllocations As New Allocations

    Public Property RegNo() As String
        Get
            Return sRegNo
        End Get
        Set(ByVal Value As String)
            sRegNo = Value
        End Set
    End Property
    Public Property Make() As String
        Get
            Return sMake
        End Get
        Set(ByVal Value As String)
            sMake = Value
        End Set
    End Property
    Public Property Model() As String
        Get
            Return sModel
        End Get
        Set(ByVal Value As String)
            sModel = Value
        End Set
    End Property
    Public Property Description() As String
        Get
            Return sDescription
        End Get
        Set(ByVal Value As String)
            sDescription = Value
        End Set
    End Property
    Public Property DateFirstRegistered() As String
        Get
            Return sDateFirstRegistered
        End Get
        Set(ByVal Value As String)
            sDateFirstRegistered = Value
        End Set
    End Property
    Public Property DateAvailableFrom() As String
        Get
            Return sDateAvailableFrom
        End Get
        Set(ByVal Value As String)
            sDateAvailableFrom = Value
        End Set
    End Property
    Public Property DateAvailableTo() As String
        Get
            Return sDateAvailableTo
        End Get
        Set(ByVal Value As String)
            sDateAvailableTo = Value
        End Set
    End Property
    Public Property FuelType() As String
        Get
            Return sFuelType
        End Get
        Set(ByVal Value As String)
            sFuelType = Value
        End Set
    End Property
    Public Property Transmission() As String
        Get
            Return sTransmission
        End Get
        Set(ByVal Value As String)
            sTransmission = Value
        End Set
    End Property
    Public Property CO2Emmission() As Integer
        Get
            Return iCO2Emmission
        End Get
        Set(ByVal Value As Integer)
            iCO2Emmission = Value
        End Set
    End Property
    Public Property CarsId() As Integer
        Get
            Return iCarsId
        End Get
        Set(ByVal Value As Integer)
            iCarsId = Value
        End Set
    End Property
    Public Property VehicleID() As Integer
        Get
            Return iVehicleID
        End Get
        Set(ByVal Value As Integer)
            iVehicleID = Value
        End Set
    End Property
    Public Property EngineSize() As Integer
        Get
            Return iEngineSize
        End Get
        Set(ByVal Value As Integer)
            iEngineSize = Value
        End Set
    End Property
    Public Property BusinessId() As Integer
        Get
            Return iBusinessId
        End Get
        Set(ByVal Value As Integer)
            iBusinessId = Value
        End Set
    End Property
    Public Property PriceNew() As Decimal
        Get
            Return dPriceNew
        End Get
        Set(ByVal Value As Decimal)
            dPriceNew = Value
        End Set
    End Property
    Public Property PriceAccessories() As Decimal
        Get
            Return dPriceAccessories
        End Get
        Set(ByVal Value As Decimal)
            dPriceAccessories = Value
        End Set
    End Property
    ''' <summary>
    ''' Setting this replaces the whole list, and SaveCars writes whichever list is attached at save
    ''' time.
    ''' </summary>
    Public Property CarAllocations() As Allocations
        Get
            Return cCarAllocations
        End Get
        Set(ByVal Value As Allocations)
            cCarAllocations = Value
        End Set
    End Property
End Class
