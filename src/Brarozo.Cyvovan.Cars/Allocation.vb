' Holds one allocation of a car to a client as read from and written to the ClientCars table by
' CarsCollection, along with integer codes for record type, yearly mileage band and private-use
' frequency. The four date properties are declared without a type: each getter turns its stored
' Date into a short date string in the current culture, and each setter converts whatever it is
' given. Callers therefore hand in database values or strings and get strings back.
' Allocations.Current relies on the withdrawn date read back this way to decide which allocation
' is still open.
Imports System.Data.OleDb

Public Class Allocation

    ''' <summary>
    ''' Codes held in RecordType; the value is stored as read from the RecordType column, and
    ''' nothing in this class checks it against these constants.
    ''' </summary>
    Public Const RECORD_TYPE_NEW As Integer = 1
    Public Const RECORD_TYPE_REPLACED As Integer = 2
    Public Const RECORD_TYPE_SECOND As Integer = 3
    Public Const RECORD_TYPE_EARNINGS_DIRECTOR As Integer = 4
    Public Const RECORD_TYPE_WITHDRAWN As Integer = 5

    ''' <summary>
    ''' Codes held in YearlyMileage, one per mileage band; like the other code sets, they are only
    ''' stored and copied, never validated here.
    ''' </summary>
    Public Const YEARLY_MILEAGE_LT_2500 As Integer = 1
    Public Const YEARLY_MILEAGE_2500_17999 As Integer = 2
    Public Const YEARLY_MILEAGE_GT_18000 As Integer = 3

    Public Const PRIVATE_FREQUENCY_WEEK As Integer = 1
    Public Const PRIVATE_FREQUENCY_MONTH As Integer = 2
    Public Const PRIVATE_FREQUENCY_QUARTER As Integer = 3
    Public Const PRIVATE_FREQUENCY_YEAR As Integer = 4

    Private sReplacingRegNo As String
    Private iClientCarsId As Integer
    Private iClientId As Integer
    Private iCarsId As Integer
    Private iRecordType As Integer
    Private iYearlyMileage As Integer
    Private iPrivateFrequency As Integer
    Private iReplacedId As Integer
    Private iAdditionalDays As Integer
    Private dCapitalContribution As Decimal
    Private dPrivateUseSum As Decimal
    Private dAccessories As Decimal
    ''' <summary>
    ''' An unset date stays at Date's default, the first of January of year 1, and reads back as
    ''' that date's short string; Allocations.Current treats such a withdrawn date as not withdrawn.
    ''' </summary>
    Private dtDateAvailable As Date
    Private dtDateWithdrawn As Date
    Private dtDateFuelWithdrawn As Date
    Private dtDateFuelReinstated As Date
    Private bPrivateUse As Boolean
    Private bPrivateUseFuel As Boolean

    Public Property ReplacingRegNo() As String
        Get
            Return sReplacingRegNo
        End Get
        Set(ByVal Value As String)
            sReplacingRegNo = Value
        End Set
    End Property

    Public Property ClientCarsId() As Integer
        Get
            Return iClientCarsId
        End Get
        Set(ByVal Value As Integer)
            iClientCarsId = Value
        End Set
    End Property

    Public Property ClientId() As Integer
        Get
            Return iClientId
        End Get
        Set(ByVal Value As Integer)
            iClientId = Value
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
    Public Property RecordType() As Integer
        Get
            Return iRecordType
        End Get
        Set(ByVal Value As Integer)
            iRecordType = Value
        End Set
    End Property
    Public Property YearlyMileage() As Integer
        Get
            Return iYearlyMileage
        End Get
        Set(ByVal Value As Integer)
            iYearlyMileage = Value
        End Set
    End Property
    Public Property PrivateFrequency() As Integer
        Get
            Return iPrivateFrequency
        End Get
        Set(ByVal Value As Integer)
            iPrivateFrequency = Value
        End Set
    End Property
    Public Property ReplacedId() As Integer
        Get
            Return iReplacedId
        End Get
        Set(ByVal Value As Integer)
            iReplacedId = Value
        End Set
    End Property
    Public Property AdditionalDays() As Integer
        Get
            Return iAdditionalDays
        End Get
        Set(ByVal Value As Integer)
            iAdditionalDays = Value
        End Set
    End Property
    Public Property CapitalContribution() As Decimal
        Get
            Return dCapitalContribution
        End Get
        Set(ByVal Value As Decimal)
            dCapitalContribution = Value
        End Set
    End Property
    Public Property PrivateUseSum() As Decimal
        Get
            Return dPrivateUseSum
        End Get
        Set(ByVal Value As Decimal)
            dPrivateUseSum = Value
        End Set
    End Property
    Public Property Accessories() As Decimal
        Get
            Return dAccessories
        End Get
        Set(ByVal Value As Decimal)
            dAccessories = Value
        End Set
    End Property
    ''' <summary>
    ''' Because it has no declared type, it accepts a database value, a Date or a date string, and
    ''' its getter returns a String rather than a Date, so comparisons against it are late-bound.
    ''' </summary>
    Public Property DateAvailable()
        Get
            Return dtDateAvailable.ToShortDateString()
        End Get
        Set(ByVal Value)
            ' A value that cannot be converted to Date is ignored and the previous date is kept,
            ' so a bad string leaves the property unchanged instead of throwing.
            Try
                dtDateAvailable = Value
            Catch

            End Try
        End Set
    End Property
    ''' <summary>
    ''' The string read back here is what Allocations.Current tests to decide whether this
    ''' allocation is still in force.
    ''' </summary>
    Public Property DateWithdrawn()
        Get
            Return dtDateWithdrawn.ToShortDateString()
        End Get
        Set(ByVal Value)
            Try
                dtDateWithdrawn = Value
            Catch

            End Try
        End Set
    End Property
    Public Property DateFuelWithdrawn()
        Get
            Return dtDateFuelWithdrawn.ToShortDateString()
        End Get
        Set(ByVal Value)
            Try
                dtDateFuelWithdrawn = Value
            Catch

            End Try
        End Set
    End Property
    Public Property DateFuelReinstated()
        Get
            Return dtDateFuelReinstated.ToShortDateString()
        End Get
        Set(ByVal Value)
            Try
                dtDateFuelReinstated = Value
            Catch

            End Try
        End Set
    End Property
    Public Property PrivateUse() As Boolean
        Get
            Return bPrivateUse
        End Get
        Set(ByVal Value As Boolean)
            bPrivateUse = Value
        End Set
    End Property

    Public Property PrivateUseFuel() As Boolean
        Get
            Return bPrivateUseFuel
        End Get
        Set(ByVal Value As Boolean)
            bPrivateUseFuel = Value
        End Set
    End Property

End Class
