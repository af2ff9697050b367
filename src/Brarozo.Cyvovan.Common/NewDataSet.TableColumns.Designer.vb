Option Strict Off
Option Explicit On

Partial Public Class NewDataSet
    Inherits Global.System.Data.DataSet

    Partial Public Class WS1DataTable

        Private columnws1Id As Global.System.Data.DataColumn

        Private columnClientId As Global.System.Data.DataColumn

        Private columnEmployerName As Global.System.Data.DataColumn

        Private columnEmployeeName As Global.System.Data.DataColumn

        Private columnPAYETaxRef As Global.System.Data.DataColumn

        Private columnWorkNumber As Global.System.Data.DataColumn

        Private columnNINo As Global.System.Data.DataColumn

        Private columnAddress As Global.System.Data.DataColumn

        Private columnRent As Global.System.Data.DataColumn

        Private columnAccomodation As Global.System.Data.DataColumn

        Private columnRentAccom As Global.System.Data.DataColumn

        Private columnAmountGood As Global.System.Data.DataColumn

        Private columnECalc As Global.System.Data.DataColumn

        Private columnCostAccom As Global.System.Data.DataColumn

        Private columnPayments As Global.System.Data.DataColumn

        Private columnHCalc As Global.System.Data.DataColumn

        Private columnExcess As Global.System.Data.DataColumn

        Private columnKCalc As Global.System.Data.DataColumn

        Private columnDays As Global.System.Data.DataColumn

        Private columnLCalc As Global.System.Data.DataColumn

        Private columnRentM As Global.System.Data.DataColumn

        Private columnIncludedRent As Global.System.Data.DataColumn

        Private columnPCalc As Global.System.Data.DataColumn

        Private columnQResult As Global.System.Data.DataColumn

        Private columnFromE As Global.System.Data.DataColumn

        Private columnRCalc As Global.System.Data.DataColumn

        Private columnOtherBenefits As Global.System.Data.DataColumn

        Private columnbFullTaxYear As Global.System.Data.DataColumn

        Private columnbExpenses As Global.System.Data.DataColumn

        Private columnbHeating As Global.System.Data.DataColumn

        Private columnbLighting As Global.System.Data.DataColumn

        Private columnbRepairs As Global.System.Data.DataColumn

        Private columnbOther As Global.System.Data.DataColumn

        Private columnbFurnitureVal As Global.System.Data.DataColumn

        Private columnbFurnitureBen As Global.System.Data.DataColumn

        Private columnRateableValue As Global.System.Data.DataColumn

        Friend Sub New()
            MyBase.New("WS1")
            Me.InitClass()
        End Sub

        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table.TableName)
        End Sub

        Friend ReadOnly Property ws1IdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnws1Id
            End Get
        End Property

        Friend ReadOnly Property ClientIdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnClientId
            End Get
        End Property

        Friend ReadOnly Property EmployerNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEmployerName
            End Get
        End Property

        Friend ReadOnly Property EmployeeNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEmployeeName
            End Get
        End Property

        Friend ReadOnly Property PAYETaxRefColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPAYETaxRef
            End Get
        End Property

        Friend ReadOnly Property WorkNumberColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnWorkNumber
            End Get
        End Property

        Friend ReadOnly Property NINoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNINo
            End Get
        End Property

        Friend ReadOnly Property AddressColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAddress
            End Get
        End Property

        Friend ReadOnly Property RentColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRent
            End Get
        End Property

        Friend ReadOnly Property AccomodationColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAccomodation
            End Get
        End Property

        Friend ReadOnly Property RentAccomColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRentAccom
            End Get
        End Property

        Friend ReadOnly Property AmountGoodColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAmountGood
            End Get
        End Property

        Friend ReadOnly Property ECalcColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnECalc
            End Get
        End Property

        Friend ReadOnly Property CostAccomColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCostAccom
            End Get
        End Property

        Friend ReadOnly Property PaymentsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPayments
            End Get
        End Property

        Friend ReadOnly Property HCalcColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHCalc
            End Get
        End Property

        Friend ReadOnly Property ExcessColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnExcess
            End Get
        End Property

        Friend ReadOnly Property KCalcColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnKCalc
            End Get
        End Property

        Friend ReadOnly Property DaysColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDays
            End Get
        End Property

        Friend ReadOnly Property LCalcColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLCalc
            End Get
        End Property

        Friend ReadOnly Property RentMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRentM
            End Get
        End Property

        Friend ReadOnly Property IncludedRentColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIncludedRent
            End Get
        End Property

        Friend ReadOnly Property PCalcColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPCalc
            End Get
        End Property

        Friend ReadOnly Property QResultColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnQResult
            End Get
        End Property

        Friend ReadOnly Property FromEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFromE
            End Get
        End Property

        Friend ReadOnly Property RCalcColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRCalc
            End Get
        End Property

        Friend ReadOnly Property OtherBenefitsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOtherBenefits
            End Get
        End Property

        Friend ReadOnly Property bFullTaxYearColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnbFullTaxYear
            End Get
        End Property

        Friend ReadOnly Property bExpensesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnbExpenses
            End Get
        End Property

        Friend ReadOnly Property bHeatingColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnbHeating
            End Get
        End Property

        Friend ReadOnly Property bLightingColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnbLighting
            End Get
        End Property

        Friend ReadOnly Property bRepairsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnbRepairs
            End Get
        End Property

        Friend ReadOnly Property bOtherColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnbOther
            End Get
        End Property

        Friend ReadOnly Property bFurnitureValColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnbFurnitureVal
            End Get
        End Property

        Friend ReadOnly Property bFurnitureBenColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnbFurnitureBen
            End Get
        End Property

        Friend ReadOnly Property RateableValueColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRateableValue
            End Get
        End Property

        Public Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator()
        End Function

        Friend Sub InitVars()
            Me.columnws1Id = MyBase.Columns("ws1Id")
            Me.columnClientId = MyBase.Columns("ClientId")
            Me.columnEmployerName = MyBase.Columns("EmployerName")
            Me.columnEmployeeName = MyBase.Columns("EmployeeName")
            Me.columnPAYETaxRef = MyBase.Columns("PAYETaxRef")
            Me.columnWorkNumber = MyBase.Columns("WorkNumber")
            Me.columnNINo = MyBase.Columns("NINo")
            Me.columnAddress = MyBase.Columns("Address")
            Me.columnRent = MyBase.Columns("Rent")
            Me.columnAccomodation = MyBase.Columns("Accomodation")
            Me.columnRentAccom = MyBase.Columns("RentAccom")
            Me.columnAmountGood = MyBase.Columns("AmountGood")
            Me.columnECalc = MyBase.Columns("ECalc")
            Me.columnCostAccom = MyBase.Columns("CostAccom")
            Me.columnPayments = MyBase.Columns("Payments")
            Me.columnHCalc = MyBase.Columns("HCalc")
            Me.columnExcess = MyBase.Columns("Excess")
            Me.columnKCalc = MyBase.Columns("KCalc")
            Me.columnDays = MyBase.Columns("Days")
            Me.columnLCalc = MyBase.Columns("LCalc")
            Me.columnRentM = MyBase.Columns("RentM")
            Me.columnIncludedRent = MyBase.Columns("IncludedRent")
            Me.columnPCalc = MyBase.Columns("PCalc")
            Me.columnQResult = MyBase.Columns("QResult")
            Me.columnFromE = MyBase.Columns("FromE")
            Me.columnRCalc = MyBase.Columns("RCalc")
            Me.columnOtherBenefits = MyBase.Columns("OtherBenefits")
            Me.columnbFullTaxYear = MyBase.Columns("bFullTaxYear")
            Me.columnbExpenses = MyBase.Columns("bExpenses")
            Me.columnbHeating = MyBase.Columns("bHeating")
            Me.columnbLighting = MyBase.Columns("bLighting")
            Me.columnbRepairs = MyBase.Columns("bRepairs")
            Me.columnbOther = MyBase.Columns("bOther")
            Me.columnbFurnitureVal = MyBase.Columns("bFurnitureVal")
            Me.columnbFurnitureBen = MyBase.Columns("bFurnitureBen")
            Me.columnRateableValue = MyBase.Columns("RateableValue")
        End Sub

        Private Sub InitClass()
            Me.columnws1Id = New Global.System.Data.DataColumn("ws1Id", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnws1Id)
            Me.columnClientId = New Global.System.Data.DataColumn("ClientId", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnClientId)
            Me.columnEmployerName = New Global.System.Data.DataColumn("EmployerName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEmployerName)
            Me.columnEmployeeName = New Global.System.Data.DataColumn("EmployeeName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEmployeeName)
            Me.columnPAYETaxRef = New Global.System.Data.DataColumn("PAYETaxRef", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPAYETaxRef)
            Me.columnWorkNumber = New Global.System.Data.DataColumn("WorkNumber", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnWorkNumber)
            Me.columnNINo = New Global.System.Data.DataColumn("NINo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNINo)
            Me.columnAddress = New Global.System.Data.DataColumn("Address", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAddress)
            Me.columnRent = New Global.System.Data.DataColumn("Rent", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRent)
            Me.columnAccomodation = New Global.System.Data.DataColumn("Accomodation", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAccomodation)
            Me.columnRentAccom = New Global.System.Data.DataColumn("RentAccom", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRentAccom)
            Me.columnAmountGood = New Global.System.Data.DataColumn("AmountGood", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAmountGood)
            Me.columnECalc = New Global.System.Data.DataColumn("ECalc", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnECalc)
            Me.columnCostAccom = New Global.System.Data.DataColumn("CostAccom", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCostAccom)
            Me.columnPayments = New Global.System.Data.DataColumn("Payments", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPayments)
            Me.columnHCalc = New Global.System.Data.DataColumn("HCalc", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHCalc)
            Me.columnExcess = New Global.System.Data.DataColumn("Excess", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnExcess)
            Me.columnKCalc = New Global.System.Data.DataColumn("KCalc", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKCalc)
            Me.columnDays = New Global.System.Data.DataColumn("Days", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDays)
            Me.columnLCalc = New Global.System.Data.DataColumn("LCalc", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLCalc)
            Me.columnRentM = New Global.System.Data.DataColumn("RentM", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRentM)
            Me.columnIncludedRent = New Global.System.Data.DataColumn("IncludedRent", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIncludedRent)
            Me.columnPCalc = New Global.System.Data.DataColumn("PCalc", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPCalc)
            Me.columnQResult = New Global.System.Data.DataColumn("QResult", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnQResult)
            Me.columnFromE = New Global.System.Data.DataColumn("FromE", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFromE)
            Me.columnRCalc = New Global.System.Data.DataColumn("RCalc", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRCalc)
            Me.columnOtherBenefits = New Global.System.Data.DataColumn("OtherBenefits", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOtherBenefits)
            Me.columnbFullTaxYear = New Global.System.Data.DataColumn("bFullTaxYear", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnbFullTaxYear)
            Me.columnbExpenses = New Global.System.Data.DataColumn("bExpenses", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnbExpenses)
            Me.columnbHeating = New Global.System.Data.DataColumn("bHeating", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnbHeating)
            Me.columnbLighting = New Global.System.Data.DataColumn("bLighting", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnbLighting)
            Me.columnbRepairs = New Global.System.Data.DataColumn("bRepairs", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnbRepairs)
            Me.columnbOther = New Global.System.Data.DataColumn("bOther", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnbOther)
            Me.columnbFurnitureVal = New Global.System.Data.DataColumn("bFurnitureVal", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnbFurnitureVal)
            Me.columnbFurnitureBen = New Global.System.Data.DataColumn("bFurnitureBen", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnbFurnitureBen)
            Me.columnRateableValue = New Global.System.Data.DataColumn("RateableValue", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRateableValue)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New WS1Row(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(WS1Row)
        End Function
    End Class

    Partial Public Class WS2DataTable

        Private columnws2Id As Global.System.Data.DataColumn

        Private columnClientId As Global.System.Data.DataColumn

        Private columnEmployerName As Global.System.Data.DataColumn

        Private columnEmployeeName As Global.System.Data.DataColumn

        Private columnPAYETaxRef As Global.System.Data.DataColumn

        Private columnWorksNumber As Global.System.Data.DataColumn

        Private columnNINo As Global.System.Data.DataColumn

        Private columnCarMake As Global.System.Data.DataColumn

        Private columnCarModel As Global.System.Data.DataColumn

        Private columnFirstReg As Global.System.Data.DataColumn

        Private columnapprovedEmissions As Global.System.Data.DataColumn

        Private columnbWholeYear As Global.System.Data.DataColumn

        Private columnAvailFrom As Global.System.Data.DataColumn

        Private columnAvailTo As Global.System.Data.DataColumn

        Private columnDaysUnavail As Global.System.Data.DataColumn

        Private columnbOnlyCar As Global.System.Data.DataColumn

        Private columnWSCount As Global.System.Data.DataColumn

        Private column_2ListPrice As Global.System.Data.DataColumn

        Private column_2Accessories As Global.System.Data.DataColumn

        Private column_2A As Global.System.Data.DataColumn

        Private column_2B As Global.System.Data.DataColumn

        Private column_2C As Global.System.Data.DataColumn

        Private column_2D As Global.System.Data.DataColumn

        Private column_2E As Global.System.Data.DataColumn

        Private column_3FuelType As Global.System.Data.DataColumn

        Private column_4aF As Global.System.Data.DataColumn

        Private column_4aG1 As Global.System.Data.DataColumn

        Private column_4aG2 As Global.System.Data.DataColumn

        Private column_4aH1 As Global.System.Data.DataColumn

        Private column_4aH2 As Global.System.Data.DataColumn

        Private column_4aJ1 As Global.System.Data.DataColumn

        Private column_4aJ2 As Global.System.Data.DataColumn

        Private column_4ak As Global.System.Data.DataColumn

        Private column_4aL As Global.System.Data.DataColumn

        Private column_4aM As Global.System.Data.DataColumn

        Private column_4aN As Global.System.Data.DataColumn

        Private column_4aP As Global.System.Data.DataColumn

        Private column_4aQ As Global.System.Data.DataColumn

        Private column_4bG1 As Global.System.Data.DataColumn

        Private column_4bG2 As Global.System.Data.DataColumn

        Private column_4bH1 As Global.System.Data.DataColumn

        Private column_4bH2 As Global.System.Data.DataColumn

        Private column_4bH3 As Global.System.Data.DataColumn

        Private column_4bJ1 As Global.System.Data.DataColumn

        Private column_4bJ2 As Global.System.Data.DataColumn

        Private column_4bJ3 As Global.System.Data.DataColumn

        Private column_4bQ As Global.System.Data.DataColumn

        Private column_4cQ1 As Global.System.Data.DataColumn

        Private column_4cQ2 As Global.System.Data.DataColumn

        Private column_4cQ3 As Global.System.Data.DataColumn

        Private column_5R As Global.System.Data.DataColumn

        Private column_5S As Global.System.Data.DataColumn

        Private column_5T As Global.System.Data.DataColumn

        Private column_5U As Global.System.Data.DataColumn

        Private columnbFuelPetrol As Global.System.Data.DataColumn

        Private columnbFuelDiesel As Global.System.Data.DataColumn

        Private columnengineCapacity As Global.System.Data.DataColumn

        Private column_6V As Global.System.Data.DataColumn

        Private column_6W As Global.System.Data.DataColumn

        Private column_6X As Global.System.Data.DataColumn

        Private column_5aH As Global.System.Data.DataColumn

        Private column_5aM As Global.System.Data.DataColumn

        Private column_5aN As Global.System.Data.DataColumn

        Private column_5bH As Global.System.Data.DataColumn

        Private column_5bJ As Global.System.Data.DataColumn

        Private column_5bN As Global.System.Data.DataColumn

        Private column_5cN As Global.System.Data.DataColumn

        Private column_5N As Global.System.Data.DataColumn

        Private column_7R As Global.System.Data.DataColumn

        Private column_9Q As Global.System.Data.DataColumn

        Private column_9W As Global.System.Data.DataColumn

        Private columnDateFuelWithdrawn As Global.System.Data.DataColumn

        Private column_9Z As Global.System.Data.DataColumn

        Private column_9V As Global.System.Data.DataColumn

        Private columnFuelReinstated As Global.System.Data.DataColumn

        Private column_9Y As Global.System.Data.DataColumn

        Public Event WS2RowChanged As WS2RowChangeEventHandler

        Public Event WS2RowChanging As WS2RowChangeEventHandler

        Public Event WS2RowDeleted As WS2RowChangeEventHandler

        Public Event WS2RowDeleting As WS2RowChangeEventHandler

        Friend Sub New()
            MyBase.New("WS2")
            Me.InitClass()
        End Sub

        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table.TableName)
        End Sub

        Friend ReadOnly Property _4aG1Column() As Global.System.Data.DataColumn
            Get
                Return Me.column_4aG1
            End Get
        End Property

        Friend ReadOnly Property _4aG2Column() As Global.System.Data.DataColumn
            Get
                Return Me.column_4aG2
            End Get
        End Property

        Friend ReadOnly Property _4aH1Column() As Global.System.Data.DataColumn
            Get
                Return Me.column_4aH1
            End Get
        End Property

        Friend ReadOnly Property _4aH2Column() As Global.System.Data.DataColumn
            Get
                Return Me.column_4aH2
            End Get
        End Property

        Friend ReadOnly Property _4aJ1Column() As Global.System.Data.DataColumn
            Get
                Return Me.column_4aJ1
            End Get
        End Property

        Friend ReadOnly Property _4aJ2Column() As Global.System.Data.DataColumn
            Get
                Return Me.column_4aJ2
            End Get
        End Property

        Friend ReadOnly Property _4akColumn() As Global.System.Data.DataColumn
            Get
                Return Me.column_4ak
            End Get
        End Property

        Friend ReadOnly Property _4aLColumn() As Global.System.Data.DataColumn
            Get
                Return Me.column_4aL
            End Get
        End Property

        Friend ReadOnly Property _4aMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.column_4aM
            End Get
        End Property

        Friend ReadOnly Property _4aNColumn() As Global.System.Data.DataColumn
            Get
                Return Me.column_4aN
            End Get
        End Property

        Friend ReadOnly Property _4aPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.column_4aP
            End Get
        End Property

        Friend ReadOnly Property _4aQColumn() As Global.System.Data.DataColumn
            Get
                Return Me.column_4aQ
            End Get
        End Property

        Friend ReadOnly Property _4bG1Column() As Global.System.Data.DataColumn
            Get
                Return Me.column_4bG1
            End Get
        End Property

        Friend ReadOnly Property _4bG2Column() As Global.System.Data.DataColumn
            Get
                Return Me.column_4bG2
            End Get
        End Property

        Friend ReadOnly Property _4bH1Column() As Global.System.Data.DataColumn
            Get
                Return Me.column_4bH1
            End Get
        End Property

        Friend ReadOnly Property _4bH2Column() As Global.System.Data.DataColumn
            Get
                Return Me.column_4bH2
            End Get
        End Property

        Friend ReadOnly Property _4bH3Column() As Global.System.Data.DataColumn
            Get
                Return Me.column_4bH3
            End Get
        End Property

        Friend ReadOnly Property _4bJ1Column() As Global.System.Data.DataColumn
            Get
                Return Me.column_4bJ1
            End Get
        End Property

        Friend ReadOnly Property _4bJ2Column() As Global.System.Data.DataColumn
            Get
                Return Me.column_4bJ2
            End Get
        End Property

        Friend ReadOnly Property _4bJ3Column() As Global.System.Data.DataColumn
            Get
                Return Me.column_4bJ3
            End Get
        End Property

        Friend ReadOnly Property _4bQColumn() As Global.System.Data.DataColumn
            Get
                Return Me.column_4bQ
            End Get
        End Property

        Friend ReadOnly Property _4cQ1Column() As Global.System.Data.DataColumn
            Get
                Return Me.column_4cQ1
            End Get
        End Property

        Friend ReadOnly Property _4cQ2Column() As Global.System.Data.DataColumn
            Get
                Return Me.column_4cQ2
            End Get
        End Property

        Friend ReadOnly Property _4cQ3Column() As Global.System.Data.DataColumn
            Get
                Return Me.column_4cQ3
            End Get
        End Property

        Friend ReadOnly Property _5RColumn() As Global.System.Data.DataColumn
            Get
                Return Me.column_5R
            End Get
        End Property

        Friend ReadOnly Property _5SColumn() As Global.System.Data.DataColumn
            Get
                Return Me.column_5S
            End Get
        End Property

        Friend ReadOnly Property _5TColumn() As Global.System.Data.DataColumn
            Get
                Return Me.column_5T
            End Get
        End Property

        Friend ReadOnly Property _5UColumn() As Global.System.Data.DataColumn
            Get
                Return Me.column_5U
            End Get
        End Property

        Friend ReadOnly Property bFuelPetrolColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnbFuelPetrol
            End Get
        End Property

        Friend ReadOnly Property bFuelDieselColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnbFuelDiesel
            End Get
        End Property

        Friend ReadOnly Property engineCapacityColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnengineCapacity
            End Get
        End Property

        Friend ReadOnly Property _6VColumn() As Global.System.Data.DataColumn
            Get
                Return Me.column_6V
            End Get
        End Property

        Friend ReadOnly Property _6WColumn() As Global.System.Data.DataColumn
            Get
                Return Me.column_6W
            End Get
        End Property

        Friend ReadOnly Property _6XColumn() As Global.System.Data.DataColumn
            Get
                Return Me.column_6X
            End Get
        End Property

        Friend ReadOnly Property _5aHColumn() As Global.System.Data.DataColumn
            Get
                Return Me.column_5aH
            End Get
        End Property

        Friend ReadOnly Property _5aMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.column_5aM
            End Get
        End Property

        Friend ReadOnly Property _5aNColumn() As Global.System.Data.DataColumn
            Get
                Return Me.column_5aN
            End Get
        End Property

        Friend ReadOnly Property _5bHColumn() As Global.System.Data.DataColumn
            Get
                Return Me.column_5bH
            End Get
        End Property

        Friend ReadOnly Property _5bJColumn() As Global.System.Data.DataColumn
            Get
                Return Me.column_5bJ
            End Get
        End Property

        Friend ReadOnly Property _5bNColumn() As Global.System.Data.DataColumn
            Get
                Return Me.column_5bN
            End Get
        End Property

        Friend ReadOnly Property _5cNColumn() As Global.System.Data.DataColumn
            Get
                Return Me.column_5cN
            End Get
        End Property

        Friend ReadOnly Property _5NColumn() As Global.System.Data.DataColumn
            Get
                Return Me.column_5N
            End Get
        End Property

        Friend ReadOnly Property _7RColumn() As Global.System.Data.DataColumn
            Get
                Return Me.column_7R
            End Get
        End Property

        Friend ReadOnly Property _9QColumn() As Global.System.Data.DataColumn
            Get
                Return Me.column_9Q
            End Get
        End Property

        Friend ReadOnly Property _9WColumn() As Global.System.Data.DataColumn
            Get
                Return Me.column_9W
            End Get
        End Property

        Friend ReadOnly Property DateFuelWithdrawnColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDateFuelWithdrawn
            End Get
        End Property

        Friend ReadOnly Property _9ZColumn() As Global.System.Data.DataColumn
            Get
                Return Me.column_9Z
            End Get
        End Property

        Friend ReadOnly Property _9VColumn() As Global.System.Data.DataColumn
            Get
                Return Me.column_9V
            End Get
        End Property

        Friend ReadOnly Property FuelReinstatedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFuelReinstated
            End Get
        End Property

        Friend ReadOnly Property _9YColumn() As Global.System.Data.DataColumn
            Get
                Return Me.column_9Y
            End Get
        End Property

        Friend ReadOnly Property ClientIdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnClientId
            End Get
        End Property

        Friend ReadOnly Property EmployerNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEmployerName
            End Get
        End Property

        Friend ReadOnly Property EmployeeNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEmployeeName
            End Get
        End Property

        Friend ReadOnly Property PAYETaxRefColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPAYETaxRef
            End Get
        End Property

        Friend ReadOnly Property WorksNumberColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnWorksNumber
            End Get
        End Property

        Friend ReadOnly Property NINoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNINo
            End Get
        End Property

        Friend ReadOnly Property CarMakeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCarMake
            End Get
        End Property

        Friend ReadOnly Property ws2IdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnws2Id
            End Get
        End Property

        Friend ReadOnly Property CarModelColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCarModel
            End Get
        End Property

        Friend ReadOnly Property FirstRegColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFirstReg
            End Get
        End Property

        Friend ReadOnly Property approvedEmissionsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnapprovedEmissions
            End Get
        End Property

        Friend ReadOnly Property bWholeYearColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnbWholeYear
            End Get
        End Property

        Friend ReadOnly Property AvailFromColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAvailFrom
            End Get
        End Property

        Friend ReadOnly Property AvailToColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAvailTo
            End Get
        End Property

        Friend ReadOnly Property DaysUnavailColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDaysUnavail
            End Get
        End Property

        Friend ReadOnly Property bOnlyCarColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnbOnlyCar
            End Get
        End Property

        Friend ReadOnly Property WSCountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnWSCount
            End Get
        End Property

        Friend ReadOnly Property _2ListPriceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.column_2ListPrice
            End Get
        End Property

        Friend ReadOnly Property _2AccessoriesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.column_2Accessories
            End Get
        End Property

        Friend ReadOnly Property _2AColumn() As Global.System.Data.DataColumn
            Get
                Return Me.column_2A
            End Get
        End Property

        Friend ReadOnly Property _2BColumn() As Global.System.Data.DataColumn
            Get
                Return Me.column_2B
            End Get
        End Property

        Friend ReadOnly Property _2CColumn() As Global.System.Data.DataColumn
            Get
                Return Me.column_2C
            End Get
        End Property

        Friend ReadOnly Property _2DColumn() As Global.System.Data.DataColumn
            Get
                Return Me.column_2D
            End Get
        End Property

        Friend ReadOnly Property _2EColumn() As Global.System.Data.DataColumn
            Get
                Return Me.column_2E
            End Get
        End Property

        Friend ReadOnly Property _3FuelTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.column_3FuelType
            End Get
        End Property

        Friend ReadOnly Property _4aFColumn() As Global.System.Data.DataColumn
            Get
                Return Me.column_4aF
            End Get
        End Property

        Public Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator()
        End Function

        Friend Sub InitVars()
            Me.columnws2Id = MyBase.Columns("ws2Id")
            Me.columnClientId = MyBase.Columns("ClientId")
            Me.columnEmployerName = MyBase.Columns("EmployerName")
            Me.columnEmployeeName = MyBase.Columns("EmployeeName")
            Me.columnPAYETaxRef = MyBase.Columns("PAYETaxRef")
            Me.columnWorksNumber = MyBase.Columns("WorksNumber")
            Me.columnNINo = MyBase.Columns("NINo")
            Me.columnCarMake = MyBase.Columns("CarMake")
            Me.columnCarModel = MyBase.Columns("CarModel")
            Me.columnFirstReg = MyBase.Columns("FirstReg")
            Me.columnapprovedEmissions = MyBase.Columns("approvedEmissions")
            Me.columnbWholeYear = MyBase.Columns("bWholeYear")
            Me.columnAvailFrom = MyBase.Columns("AvailFrom")
            Me.columnAvailTo = MyBase.Columns("AvailTo")
            Me.columnDaysUnavail = MyBase.Columns("DaysUnavail")
            Me.columnbOnlyCar = MyBase.Columns("bOnlyCar")
            Me.columnWSCount = MyBase.Columns("WSCount")
            Me.column_2ListPrice = MyBase.Columns("2ListPrice")
            Me.column_2Accessories = MyBase.Columns("2Accessories")
            Me.column_2A = MyBase.Columns("2A")
            Me.column_2B = MyBase.Columns("2B")
            Me.column_2C = MyBase.Columns("2C")
            Me.column_2D = MyBase.Columns("2D")
            Me.column_2E = MyBase.Columns("2E")
            Me.column_3FuelType = MyBase.Columns("3FuelType")
            Me.column_4aF = MyBase.Columns("4aF")
            Me.column_4aG1 = MyBase.Columns("4aG1")
            Me.column_4aG2 = MyBase.Columns("4aG2")
            Me.column_4aH1 = MyBase.Columns("4aH1")
            Me.column_4aH2 = MyBase.Columns("4aH2")
            Me.column_4aJ1 = MyBase.Columns("4aJ1")
            Me.column_4aJ2 = MyBase.Columns("4aJ2")
            Me.column_4ak = MyBase.Columns("4ak")
            Me.column_4aL = MyBase.Columns("4aL")
            Me.column_4aM = MyBase.Columns("4aM")
            Me.column_4aN = MyBase.Columns("4aN")
            Me.column_4aP = MyBase.Columns("4aP")
            Me.column_4aQ = MyBase.Columns("4aQ")
            Me.column_4bG1 = MyBase.Columns("4bG1")
            Me.column_4bG2 = MyBase.Columns("4bG2")
            Me.column_4bH1 = MyBase.Columns("4bH1")
            Me.column_4bH2 = MyBase.Columns("4bH2")
            Me.column_4bH3 = MyBase.Columns("4bH3")
            Me.column_4bJ1 = MyBase.Columns("4bJ1")
            Me.column_4bJ2 = MyBase.Columns("4bJ2")
            Me.column_4bJ3 = MyBase.Columns("4bJ3")
            Me.column_4bQ = MyBase.Columns("4bQ")
            Me.column_4cQ1 = MyBase.Columns("4cQ1")
            Me.column_4cQ2 = MyBase.Columns("4cQ2")
            Me.column_4cQ3 = MyBase.Columns("4cQ3")
            Me.column_5R = MyBase.Columns("5R")
            Me.column_5S = MyBase.Columns("5S")
            Me.column_5T = MyBase.Columns("5T")
            Me.column_5U = MyBase.Columns("5U")
            Me.columnbFuelPetrol = MyBase.Columns("bFuelPetrol")
            Me.columnbFuelDiesel = MyBase.Columns("bFuelDiesel")
            Me.columnengineCapacity = MyBase.Columns("engineCapacity")
            Me.column_6V = MyBase.Columns("6V")
            Me.column_6W = MyBase.Columns("6W")
            Me.column_6X = MyBase.Columns("6X")
            Me.column_5aH = MyBase.Columns("5aH")
            Me.column_5aM = MyBase.Columns("5aM")
            Me.column_5aN = MyBase.Columns("5aN")
            Me.column_5bH = MyBase.Columns("5bH")
            Me.column_5bJ = MyBase.Columns("5bJ")
            Me.column_5bN = MyBase.Columns("5bN")
            Me.column_5cN = MyBase.Columns("5cN")
            Me.column_5N = MyBase.Columns("5N")
            Me.column_7R = MyBase.Columns("7R")
            Me.column_9Q = MyBase.Columns("9Q")
            Me.column_9W = MyBase.Columns("9W")
            Me.columnDateFuelWithdrawn = MyBase.Columns("DateFuelWithdrawn")
            Me.column_9Z = MyBase.Columns("9Z")
            Me.column_9V = MyBase.Columns("9V")
            Me.columnFuelReinstated = MyBase.Columns("FuelReinstated")
            Me.column_9Y = MyBase.Columns("9Y")
        End Sub
    End Class

    Partial Public Class GeneralDataTable

        Private columnReference As Global.System.Data.DataColumn

        Private columnClientID As Global.System.Data.DataColumn

        Private columnBenefitID As Global.System.Data.DataColumn

        Private columnBenefitDescription As Global.System.Data.DataColumn

        Private columnSubBenefitId As Global.System.Data.DataColumn

        Private columnDescriptionText As Global.System.Data.DataColumn

        Private columnCost As Global.System.Data.DataColumn

        Private columnAmountGood As Global.System.Data.DataColumn

        Private columnTotal As Global.System.Data.DataColumn

        Private columnYesNo As Global.System.Data.DataColumn

        Private columnTrading As Global.System.Data.DataColumn

        Private columnTaxYear As Global.System.Data.DataColumn

        Private columnS198Claim As Global.System.Data.DataColumn

        Public Event GeneralRowChanging As GeneralRowChangeEventHandler

        Public Event GeneralRowDeleted As GeneralRowChangeEventHandler

        Public Event GeneralRowDeleting As GeneralRowChangeEventHandler

        Friend Sub New()
            MyBase.New("General")
            Me.InitClass()
        End Sub

        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table.TableName)
        End Sub

        Friend ReadOnly Property ReferenceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnReference
            End Get
        End Property

        Friend ReadOnly Property ClientIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnClientID
            End Get
        End Property

        Friend ReadOnly Property BenefitIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBenefitID
            End Get
        End Property

        Friend ReadOnly Property BenefitDescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBenefitDescription
            End Get
        End Property

        Friend ReadOnly Property SubBenefitIdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSubBenefitId
            End Get
        End Property

        Friend ReadOnly Property DescriptionTextColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDescriptionText
            End Get
        End Property

        Friend ReadOnly Property CostColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCost
            End Get
        End Property

        Friend ReadOnly Property AmountGoodColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAmountGood
            End Get
        End Property

        Friend ReadOnly Property TotalColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTotal
            End Get
        End Property

        Friend ReadOnly Property YesNoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnYesNo
            End Get
        End Property

        Friend ReadOnly Property TradingColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTrading
            End Get
        End Property

        Friend ReadOnly Property TaxYearColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTaxYear
            End Get
        End Property

        Friend ReadOnly Property S198ClaimColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnS198Claim
            End Get
        End Property

        Public Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator()
        End Function

        Friend Sub InitVars()
            Me.columnReference = MyBase.Columns("Reference")
            Me.columnClientID = MyBase.Columns("ClientID")
            Me.columnBenefitID = MyBase.Columns("BenefitID")
            Me.columnBenefitDescription = MyBase.Columns("BenefitDescription")
            Me.columnSubBenefitId = MyBase.Columns("SubBenefitId")
            Me.columnDescriptionText = MyBase.Columns("DescriptionText")
            Me.columnCost = MyBase.Columns("Cost")
            Me.columnAmountGood = MyBase.Columns("AmountGood")
            Me.columnTotal = MyBase.Columns("Total")
            Me.columnYesNo = MyBase.Columns("YesNo")
            Me.columnTrading = MyBase.Columns("Trading")
            Me.columnTaxYear = MyBase.Columns("TaxYear")
            Me.columnS198Claim = MyBase.Columns("S198Claim")
        End Sub

        Private Sub InitClass()
            Me.columnReference = New Global.System.Data.DataColumn("Reference", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnReference)
            Me.columnClientID = New Global.System.Data.DataColumn("ClientID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnClientID)
            Me.columnBenefitID = New Global.System.Data.DataColumn("BenefitID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBenefitID)
            Me.columnBenefitDescription = New Global.System.Data.DataColumn("BenefitDescription", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBenefitDescription)
            Me.columnSubBenefitId = New Global.System.Data.DataColumn("SubBenefitId", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSubBenefitId)
            Me.columnDescriptionText = New Global.System.Data.DataColumn("DescriptionText", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDescriptionText)
            Me.columnCost = New Global.System.Data.DataColumn("Cost", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCost)
            Me.columnAmountGood = New Global.System.Data.DataColumn("AmountGood", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAmountGood)
            Me.columnTotal = New Global.System.Data.DataColumn("Total", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTotal)
            Me.columnYesNo = New Global.System.Data.DataColumn("YesNo", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnYesNo)
            Me.columnTrading = New Global.System.Data.DataColumn("Trading", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTrading)
            Me.columnTaxYear = New Global.System.Data.DataColumn("TaxYear", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTaxYear)
            Me.columnS198Claim = New Global.System.Data.DataColumn("S198Claim", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnS198Claim)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New GeneralRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(GeneralRow)
        End Function
    End Class

    Partial Public Class P46CarsDataTable

        Private columnEmployersName As Global.System.Data.DataColumn

        Private columnEployerPhone As Global.System.Data.DataColumn

        Private columnEmployerRef As Global.System.Data.DataColumn

        Private columnEmployeeName As Global.System.Data.DataColumn

        Private columnEmployeeNINo As Global.System.Data.DataColumn

        Private columnProvidedCar As Global.System.Data.DataColumn

        Private columnReplacedCar As Global.System.Data.DataColumn

        Private columnReplacedMake As Global.System.Data.DataColumn

        Private columnReplacedModel As Global.System.Data.DataColumn

        Private columnReplacedEngineSize As Global.System.Data.DataColumn

        Private columnProvided2ndCar As Global.System.Data.DataColumn

        Private columnRateIncreased As Global.System.Data.DataColumn

        Private columnWithdrawnCar As Global.System.Data.DataColumn

        Private columnDateWithdrawn As Global.System.Data.DataColumn

        Private columnWithdrawnMake As Global.System.Data.DataColumn

        Private columnWithdrawnModel As Global.System.Data.DataColumn

        Private columnWithdrawnEngineSize As Global.System.Data.DataColumn

        Private columnProvidedMake As Global.System.Data.DataColumn

        Private columnProvidedEngineSize As Global.System.Data.DataColumn

        Private columnProvidedEngineCategory As Global.System.Data.DataColumn

        Private columnProvidedDateRegistered As Global.System.Data.DataColumn

        Private columnProvidedFuel As Global.System.Data.DataColumn

        Private columnCO2Grams As Global.System.Data.DataColumn

        Private columnCO2Before98 As Global.System.Data.DataColumn

        Private columnCO2After98 As Global.System.Data.DataColumn

        Private columnPriceCar As Global.System.Data.DataColumn

        Private columnPriceAccessories As Global.System.Data.DataColumn

        Private columnDateMadeAvailable As Global.System.Data.DataColumn

        Private columnCapitalContribution As Global.System.Data.DataColumn

        Private columnPrivateUse As Global.System.Data.DataColumn

        Private columnUseFrequency As Global.System.Data.DataColumn

        Private columnFuelPrivate As Global.System.Data.DataColumn

        Private columnFuelPayByEmpee As Global.System.Data.DataColumn

        Public Event P46CarsRowChanged As P46CarsRowChangeEventHandler

        Public Event P46CarsRowChanging As P46CarsRowChangeEventHandler

        Public Event P46CarsRowDeleted As P46CarsRowChangeEventHandler

        Public Event P46CarsRowDeleting As P46CarsRowChangeEventHandler

        Friend Sub New()
            MyBase.New("P46Cars")
            Me.InitClass()
        End Sub

        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table.TableName)
        End Sub

        Friend ReadOnly Property EmployersNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEmployersName
            End Get
        End Property

        Friend ReadOnly Property EployerPhoneColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEployerPhone
            End Get
        End Property

        Friend ReadOnly Property EmployerRefColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEmployerRef
            End Get
        End Property

        Friend ReadOnly Property EmployeeNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEmployeeName
            End Get
        End Property

        Friend ReadOnly Property EmployeeNINoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEmployeeNINo
            End Get
        End Property

        Friend ReadOnly Property ProvidedCarColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnProvidedCar
            End Get
        End Property

        Friend ReadOnly Property ReplacedCarColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnReplacedCar
            End Get
        End Property

        Friend ReadOnly Property ReplacedMakeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnReplacedMake
            End Get
        End Property

        Friend ReadOnly Property ReplacedModelColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnReplacedModel
            End Get
        End Property

        Friend ReadOnly Property ReplacedEngineSizeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnReplacedEngineSize
            End Get
        End Property

        Friend ReadOnly Property Provided2ndCarColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnProvided2ndCar
            End Get
        End Property

        Friend ReadOnly Property RateIncreasedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRateIncreased
            End Get
        End Property

        Friend ReadOnly Property WithdrawnCarColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnWithdrawnCar
            End Get
        End Property

        Friend ReadOnly Property DateWithdrawnColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDateWithdrawn
            End Get
        End Property

        Friend ReadOnly Property WithdrawnMakeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnWithdrawnMake
            End Get
        End Property

        Friend ReadOnly Property WithdrawnModelColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnWithdrawnModel
            End Get
        End Property

        Friend ReadOnly Property WithdrawnEngineSizeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnWithdrawnEngineSize
            End Get
        End Property

        Friend ReadOnly Property ProvidedMakeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnProvidedMake
            End Get
        End Property

        Friend ReadOnly Property ProvidedEngineSizeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnProvidedEngineSize
            End Get
        End Property

        Friend ReadOnly Property ProvidedEngineCategoryColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnProvidedEngineCategory
            End Get
        End Property

        Friend ReadOnly Property ProvidedDateRegisteredColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnProvidedDateRegistered
            End Get
        End Property

        Friend ReadOnly Property ProvidedFuelColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnProvidedFuel
            End Get
        End Property

        Friend ReadOnly Property CO2GramsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCO2Grams
            End Get
        End Property

        Friend ReadOnly Property CO2Before98Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCO2Before98
            End Get
        End Property

        Friend ReadOnly Property CO2After98Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCO2After98
            End Get
        End Property

        Friend ReadOnly Property PriceCarColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPriceCar
            End Get
        End Property

        Friend ReadOnly Property PriceAccessoriesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPriceAccessories
            End Get
        End Property

        Friend ReadOnly Property DateMadeAvailableColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDateMadeAvailable
            End Get
        End Property

        Friend ReadOnly Property CapitalContributionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCapitalContribution
            End Get
        End Property

        Friend ReadOnly Property PrivateUseColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPrivateUse
            End Get
        End Property

        Friend ReadOnly Property UseFrequencyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUseFrequency
            End Get
        End Property

        Friend ReadOnly Property FuelPrivateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFuelPrivate
            End Get
        End Property

        Friend ReadOnly Property FuelPayByEmpeeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFuelPayByEmpee
            End Get
        End Property

        Public Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator()
        End Function

        Friend Sub InitVars()
            Me.columnEmployersName = MyBase.Columns("EmployersName")
            Me.columnEployerPhone = MyBase.Columns("EployerPhone")
            Me.columnEmployerRef = MyBase.Columns("EmployerRef")
            Me.columnEmployeeName = MyBase.Columns("EmployeeName")
            Me.columnEmployeeNINo = MyBase.Columns("EmployeeNINo")
            Me.columnProvidedCar = MyBase.Columns("ProvidedCar")
            Me.columnReplacedCar = MyBase.Columns("ReplacedCar")
            Me.columnReplacedMake = MyBase.Columns("ReplacedMake")
            Me.columnReplacedModel = MyBase.Columns("ReplacedModel")
            Me.columnReplacedEngineSize = MyBase.Columns("ReplacedEngineSize")
            Me.columnProvided2ndCar = MyBase.Columns("Provided2ndCar")
            Me.columnRateIncreased = MyBase.Columns("RateIncreased")
            Me.columnWithdrawnCar = MyBase.Columns("WithdrawnCar")
            Me.columnDateWithdrawn = MyBase.Columns("DateWithdrawn")
            Me.columnWithdrawnMake = MyBase.Columns("WithdrawnMake")
            Me.columnWithdrawnModel = MyBase.Columns("WithdrawnModel")
            Me.columnWithdrawnEngineSize = MyBase.Columns("WithdrawnEngineSize")
            Me.columnProvidedMake = MyBase.Columns("ProvidedMake")
            Me.columnProvidedEngineSize = MyBase.Columns("ProvidedEngineSize")
            Me.columnProvidedEngineCategory = MyBase.Columns("ProvidedEngineCategory")
            Me.columnProvidedDateRegistered = MyBase.Columns("ProvidedDateRegistered")
            Me.columnProvidedFuel = MyBase.Columns("ProvidedFuel")
            Me.columnCO2Grams = MyBase.Columns("CO2Grams")
            Me.columnCO2Before98 = MyBase.Columns("CO2Before98")
            Me.columnCO2After98 = MyBase.Columns("CO2After98")
            Me.columnPriceCar = MyBase.Columns("PriceCar")
            Me.columnPriceAccessories = MyBase.Columns("PriceAccessories")
            Me.columnDateMadeAvailable = MyBase.Columns("DateMadeAvailable")
            Me.columnCapitalContribution = MyBase.Columns("CapitalContribution")
            Me.columnPrivateUse = MyBase.Columns("PrivateUse")
            Me.columnUseFrequency = MyBase.Columns("UseFrequency")
            Me.columnFuelPrivate = MyBase.Columns("FuelPrivate")
            Me.columnFuelPayByEmpee = MyBase.Columns("FuelPayByEmpee")
        End Sub
    End Class

    Partial Public Class LoansDataTable

        Public Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator()
        End Function

        Friend Sub InitVars()
            Me.columnReference = MyBase.Columns("Reference")
            Me.columnClientID = MyBase.Columns("ClientID")
            Me.columnLoanID = MyBase.Columns("LoanID")
            Me.columnLoanType = MyBase.Columns("LoanType")
            Me.columnOutstandingMade = MyBase.Columns("OutstandingMade")
            Me.columnOutstandingDischarged = MyBase.Columns("OutstandingDischarged")
            Me.columnMaximumOutstanding = MyBase.Columns("MaximumOutstanding")
            Me.columnInterestPaid = MyBase.Columns("InterestPaid")
            Me.columnDateMade = MyBase.Columns("DateMade")
            Me.columnDateDischarged = MyBase.Columns("DateDischarged")
            Me.columnCashEquivalent = MyBase.Columns("CashEquivalent")
            Me.columnNotes = MyBase.Columns("Notes")
            Me.columnJointBorrowers = MyBase.Columns("JointBorrowers")
            Me.columnTaxYear = MyBase.Columns("TaxYear")
        End Sub

        Private Sub InitClass()
            Me.columnReference = New Global.System.Data.DataColumn("Reference", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnReference)
            Me.columnClientID = New Global.System.Data.DataColumn("ClientID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnClientID)
            Me.columnLoanID = New Global.System.Data.DataColumn("LoanID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLoanID)
            Me.columnLoanType = New Global.System.Data.DataColumn("LoanType", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLoanType)
            Me.columnOutstandingMade = New Global.System.Data.DataColumn("OutstandingMade", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOutstandingMade)
            Me.columnOutstandingDischarged = New Global.System.Data.DataColumn("OutstandingDischarged", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOutstandingDischarged)
            Me.columnMaximumOutstanding = New Global.System.Data.DataColumn("MaximumOutstanding", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMaximumOutstanding)
            Me.columnInterestPaid = New Global.System.Data.DataColumn("InterestPaid", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInterestPaid)
            Me.columnDateMade = New Global.System.Data.DataColumn("DateMade", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDateMade)
            Me.columnDateDischarged = New Global.System.Data.DataColumn("DateDischarged", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDateDischarged)
            Me.columnCashEquivalent = New Global.System.Data.DataColumn("CashEquivalent", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCashEquivalent)
            Me.columnNotes = New Global.System.Data.DataColumn("Notes", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNotes)
            Me.columnJointBorrowers = New Global.System.Data.DataColumn("JointBorrowers", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnJointBorrowers)
            Me.columnTaxYear = New Global.System.Data.DataColumn("TaxYear", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTaxYear)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New LoansRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(LoansRow)
        End Function
    End Class

    <Global.System.Diagnostics.DebuggerStepThrough()>
    Partial Public Class LoansRow
        Inherits Global.System.Data.DataRow

        Private tableLoans As LoansDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableLoans = CType(Me.Table, LoansDataTable)
        End Sub
    End Class

    Partial Public Class S198ClaimDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable

        Private columnS198ClaimId As Global.System.Data.DataColumn

        Private columnClientId As Global.System.Data.DataColumn

        Private columnClientName As Global.System.Data.DataColumn

        Private columnNINO As Global.System.Data.DataColumn

        Private columnIRAddress As Global.System.Data.DataColumn

        Private columnTaxCode As Global.System.Data.DataColumn

        Private columnTaxYear As Global.System.Data.DataColumn

        Friend Sub New()
            MyBase.New("S198Claim")
            Me.InitClass()
        End Sub

        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table.TableName)
        End Sub

        Friend ReadOnly Property ClientNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnClientName
            End Get
        End Property

        Friend ReadOnly Property TaxYearColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTaxYear
            End Get
        End Property

        Public Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator()
        End Function

        Friend Sub InitVars()
            Me.columnS198ClaimId = MyBase.Columns("S198ClaimId")
            Me.columnClientId = MyBase.Columns("ClientId")
            Me.columnClientName = MyBase.Columns("ClientName")
            Me.columnNINO = MyBase.Columns("NINO")
            Me.columnIRAddress = MyBase.Columns("IRAddress")
            Me.columnTaxCode = MyBase.Columns("TaxCode")
            Me.columnTaxYear = MyBase.Columns("TaxYear")
        End Sub

        Private Sub InitClass()
            Me.columnS198ClaimId = New Global.System.Data.DataColumn("S198ClaimId", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnS198ClaimId)
            Me.columnClientId = New Global.System.Data.DataColumn("ClientId", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnClientId)
            Me.columnClientName = New Global.System.Data.DataColumn("ClientName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnClientName)
            Me.columnNINO = New Global.System.Data.DataColumn("NINO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNINO)
            Me.columnIRAddress = New Global.System.Data.DataColumn("IRAddress", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIRAddress)
            Me.columnTaxCode = New Global.System.Data.DataColumn("TaxCode", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTaxCode)
            Me.columnTaxYear = New Global.System.Data.DataColumn("TaxYear", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTaxYear)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New S198ClaimRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(S198ClaimRow)
        End Function
    End Class

    <Global.System.Diagnostics.DebuggerStepThrough()>
    Partial Public Class S198ClaimRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableS198Claim = CType(Me.Table, S198ClaimDataTable)
        End Sub
    End Class

    Partial Public Class CarsReportDataTable

        Friend Sub New()
            MyBase.New("CarsReport")
            Me.InitClass()
        End Sub

        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table.TableName)
        End Sub

        Friend ReadOnly Property ReportIdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnReportId
            End Get
        End Property

        Friend ReadOnly Property ClientIdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnClientId
            End Get
        End Property

        Friend ReadOnly Property TaxYearColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTaxYear
            End Get
        End Property

        Friend ReadOnly Property EmployersNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEmployersName
            End Get
        End Property

        Friend ReadOnly Property EmployeesNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEmployeesName
            End Get
        End Property

        Friend ReadOnly Property IsDirectorColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIsDirector
            End Get
        End Property

        Friend ReadOnly Property PAYETaxRefColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPAYETaxRef
            End Get
        End Property

        Friend ReadOnly Property WorksNoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnWorksNo
            End Get
        End Property

        Friend ReadOnly Property NINoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNINo
            End Get
        End Property
    End Class

    Partial Public Class P11dDataTable

        Public Event P11dRowChanged As P11dRowChangeEventHandler

        Public Event P11dRowChanging As P11dRowChangeEventHandler

        Public Event P11dRowDeleted As P11dRowChangeEventHandler

        Public Event P11dRowDeleting As P11dRowChangeEventHandler

        Friend Sub New()
            MyBase.New("P11d")
            Me.InitClass()
        End Sub

        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table.TableName)
        End Sub

        Friend ReadOnly Property l2AmmtLoanDishargedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnl2AmmtLoanDisharged
            End Get
        End Property

        Friend ReadOnly Property l1MaxAmmtOutstandingColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnl1MaxAmmtOutstanding
            End Get
        End Property

        Friend ReadOnly Property l2MaxAmmtOutstandingColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnl2MaxAmmtOutstanding
            End Get
        End Property

        Friend ReadOnly Property l1TotalIntPaidColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnl1TotalIntPaid
            End Get
        End Property

        Friend ReadOnly Property l2TotalIntPaidColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnl2TotalIntPaid
            End Get
        End Property

        Friend ReadOnly Property l1DateLoanMadeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnl1DateLoanMade
            End Get
        End Property

        Friend ReadOnly Property l2DateLoanMadeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnl2DateLoanMade
            End Get
        End Property

        Friend ReadOnly Property l1DateLoanDischargedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnl1DateLoanDischarged
            End Get
        End Property

        Friend ReadOnly Property l2DateLoanDischargedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnl2DateLoanDischarged
            End Get
        End Property

        Friend ReadOnly Property l1CashEquivColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnl1CashEquiv
            End Get
        End Property

        Friend ReadOnly Property l2CashEquivColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnl2CashEquiv
            End Get
        End Property

        Friend ReadOnly Property PrivateMedicalCostColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPrivateMedicalCost
            End Get
        End Property

        Friend ReadOnly Property PrivateMedicalDedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPrivateMedicalDed
            End Get
        End Property

        Friend ReadOnly Property PrivateMedicalCashEquivColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPrivateMedicalCashEquiv
            End Get
        End Property

        Friend ReadOnly Property QualifyingRelocationColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnQualifyingRelocation
            End Get
        End Property

        Friend ReadOnly Property ServicesSuppliedCostColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnServicesSuppliedCost
            End Get
        End Property

        Friend ReadOnly Property ServicesSuppliedDedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnServicesSuppliedDed
            End Get
        End Property

        Friend ReadOnly Property ServicesSuppliedCashEquivColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnServicesSuppliedCashEquiv
            End Get
        End Property

        Friend ReadOnly Property AssetsDisposalDescColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAssetsDisposalDesc
            End Get
        End Property

        Friend ReadOnly Property AssetsDisposalAnnualValueColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAssetsDisposalAnnualValue
            End Get
        End Property

        Friend ReadOnly Property AssetsDisposalDedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAssetsDisposalDed
            End Get
        End Property

        Friend ReadOnly Property AssetsDisposalCashEquivColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAssetsDisposalCashEquiv
            End Get
        End Property

        Friend ReadOnly Property SharesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnShares
            End Get
        End Property

        Friend ReadOnly Property _1OtherItemsDescColumn() As Global.System.Data.DataColumn
            Get
                Return Me.column_1OtherItemsDesc
            End Get
        End Property

        Friend ReadOnly Property _1OtherItemsCostColumn() As Global.System.Data.DataColumn
            Get
                Return Me.column_1OtherItemsCost
            End Get
        End Property

        Friend ReadOnly Property _1OtherItemsDedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.column_1OtherItemsDed
            End Get
        End Property

        Friend ReadOnly Property _1OtherItemsCashEquivColumn() As Global.System.Data.DataColumn
            Get
                Return Me.column_1OtherItemsCashEquiv
            End Get
        End Property

        Friend ReadOnly Property _2OtherItemsDescColumn() As Global.System.Data.DataColumn
            Get
                Return Me.column_2OtherItemsDesc
            End Get
        End Property

        Friend ReadOnly Property _2OtherItemsCostColumn() As Global.System.Data.DataColumn
            Get
                Return Me.column_2OtherItemsCost
            End Get
        End Property

        Friend ReadOnly Property _2OtherItemsDedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.column_2OtherItemsDed
            End Get
        End Property

        Friend ReadOnly Property _2OtherItemsCashEquivColumn() As Global.System.Data.DataColumn
            Get
                Return Me.column_2OtherItemsCashEquiv
            End Get
        End Property

        Friend ReadOnly Property OtherItemsTaxPaidColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOtherItemsTaxPaid
            End Get
        End Property

        Friend ReadOnly Property ExpPayTravelleingCostColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnExpPayTravelleingCost
            End Get
        End Property

        Friend ReadOnly Property ExpPayTavellingDedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnExpPayTavellingDed
            End Get
        End Property

        Friend ReadOnly Property ExpPayTravellingCashEquivColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnExpPayTravellingCashEquiv
            End Get
        End Property

        Friend ReadOnly Property ExpPayEntertainmentYesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnExpPayEntertainmentYes
            End Get
        End Property

        Friend ReadOnly Property ExpPayEntertainmentCostColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnExpPayEntertainmentCost
            End Get
        End Property

        Friend ReadOnly Property ExpPayEntertainmentDedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnExpPayEntertainmentDed
            End Get
        End Property

        Friend ReadOnly Property ExpPayEntertainmentCashEquivColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnExpPayEntertainmentCashEquiv
            End Get
        End Property

        Friend ReadOnly Property ExpPayGeneralCostColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnExpPayGeneralCost
            End Get
        End Property

        Friend ReadOnly Property ExpPayGeneralDedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnExpPayGeneralDed
            End Get
        End Property

        Friend ReadOnly Property ExpPayGeneralCashEquivColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnExpPayGeneralCashEquiv
            End Get
        End Property

        Friend ReadOnly Property ExpPayPhoneCostColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnExpPayPhoneCost
            End Get
        End Property

        Friend ReadOnly Property ExpPayPhoneDedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnExpPayPhoneDed
            End Get
        End Property

        Friend ReadOnly Property ExpPayPhoneCashEquivColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnExpPayPhoneCashEquiv
            End Get
        End Property

        Friend ReadOnly Property ExpPayRelocationCostColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnExpPayRelocationCost
            End Get
        End Property

        Friend ReadOnly Property ExpPayRelocationDedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnExpPayRelocationDed
            End Get
        End Property

        Friend ReadOnly Property ExpPayRelocationCashEquivColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnExpPayRelocationCashEquiv
            End Get
        End Property

        Friend ReadOnly Property AssetsCostColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAssetsCost
            End Get
        End Property

        Friend ReadOnly Property AssetsDeductionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAssetsDeduction
            End Get
        End Property

        Friend ReadOnly Property AssetsTotalColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAssetsTotal
            End Get
        End Property

        Friend ReadOnly Property PaymentsDescColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPaymentsDesc
            End Get
        End Property

        Friend ReadOnly Property PaymentsTotalAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPaymentsTotalA
            End Get
        End Property

        Friend ReadOnly Property PaymentsTotalBColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPaymentsTotalB
            End Get
        End Property

        Friend ReadOnly Property VouchersGrossColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVouchersGross
            End Get
        End Property

        Friend ReadOnly Property VouchersDeductionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVouchersDeduction
            End Get
        End Property

        Friend ReadOnly Property VouchersTotalColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVouchersTotal
            End Get
        End Property

        Friend ReadOnly Property LivingAccommodationTotalColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLivingAccommodationTotal
            End Get
        End Property

        Friend ReadOnly Property MileageAllowanceTotalColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMileageAllowanceTotal
            End Get
        End Property

        Friend ReadOnly Property C1MakeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnC1Make
            End Get
        End Property

        Friend ReadOnly Property C2MakeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnC2Make
            End Get
        End Property

        Friend ReadOnly Property C1DateRegColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnC1DateReg
            End Get
        End Property

        Friend ReadOnly Property C2DateRegColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnC2DateReg
            End Get
        End Property

        Friend ReadOnly Property C1AvailFromColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnC1AvailFrom
            End Get
        End Property

        Friend ReadOnly Property C2AvailFromColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnC2AvailFrom
            End Get
        End Property

        Friend ReadOnly Property C1AvailToColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnC1AvailTo
            End Get
        End Property

        Friend ReadOnly Property C2AvailColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnC2Avail
            End Get
        End Property

        Friend ReadOnly Property C1CO2EmissionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnC1CO2Emission
            End Get
        End Property

        Friend ReadOnly Property C2CO2EmissionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnC2CO2Emission
            End Get
        End Property

        Friend ReadOnly Property c1NoApprovedCO2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnc1NoApprovedCO2
            End Get
        End Property

        Friend ReadOnly Property c2NoApprovedCO2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnc2NoApprovedCO2
            End Get
        End Property

        Friend ReadOnly Property C1EngineSizeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnC1EngineSize
            End Get
        End Property

        Friend ReadOnly Property C2EngineSizeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnC2EngineSize
            End Get
        End Property

        Friend ReadOnly Property C1FuelColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnC1Fuel
            End Get
        End Property

        Friend ReadOnly Property C2FuelColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnC2Fuel
            End Get
        End Property

        Friend ReadOnly Property c1ListPriceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnc1ListPrice
            End Get
        End Property

        Friend ReadOnly Property c2ListPriceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnc2ListPrice
            End Get
        End Property

        Friend ReadOnly Property c1AccessoriesAtPurchaseColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnc1AccessoriesAtPurchase
            End Get
        End Property

        Friend ReadOnly Property c2AccessoriesAtPurchaseColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnc2AccessoriesAtPurchase
            End Get
        End Property

        Friend ReadOnly Property c1AccessoriesAddedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnc1AccessoriesAdded
            End Get
        End Property

        Friend ReadOnly Property c2AccessoriesAddedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnc2AccessoriesAdded
            End Get
        End Property

        Friend ReadOnly Property c1CapitalContributionsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnc1CapitalContributions
            End Get
        End Property

        Friend ReadOnly Property c2CapitalContributionsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnc2CapitalContributions
            End Get
        End Property

        Friend ReadOnly Property c1PaidByEmployeeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnc1PaidByEmployee
            End Get
        End Property

        Friend ReadOnly Property c2PaidByEmployeeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnc2PaidByEmployee
            End Get
        End Property

        Friend ReadOnly Property c1CashEquivColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnc1CashEquiv
            End Get
        End Property

        Friend ReadOnly Property c2CashEquivColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnc2CashEquiv
            End Get
        End Property

        Friend ReadOnly Property TotalCashEquivColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTotalCashEquiv
            End Get
        End Property

        Friend ReadOnly Property c1FuelCashEquivColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnc1FuelCashEquiv
            End Get
        End Property

        Friend ReadOnly Property c2FuelCashEquivColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnc2FuelCashEquiv
            End Get
        End Property

        Friend ReadOnly Property TotalFuelCashEquivColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTotalFuelCashEquiv
            End Get
        End Property

        Friend ReadOnly Property VansCashEqivColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVansCashEqiv
            End Get
        End Property

        Friend ReadOnly Property l1JointBorrowersColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnl1JointBorrowers
            End Get
        End Property

        Friend ReadOnly Property l2JointBorrowersColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnl2JointBorrowers
            End Get
        End Property

        Friend ReadOnly Property l1AmmtLoanMadeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnl1AmmtLoanMade
            End Get
        End Property

        Friend ReadOnly Property l2AmmtLoanMadeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnl2AmmtLoanMade
            End Get
        End Property

        Friend ReadOnly Property l1AmmtLoanDishargedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnl1AmmtLoanDisharged
            End Get
        End Property

        Friend ReadOnly Property ExpPayOtherDescColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnExpPayOtherDesc
            End Get
        End Property

        Friend ReadOnly Property ExpPayOtherCostColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnExpPayOtherCost
            End Get
        End Property

        Friend ReadOnly Property ExpPayOtherDedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnExpPayOtherDed
            End Get
        End Property

        Friend ReadOnly Property ExpPayOtherCashEquivColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnExpPayOtherCashEquiv
            End Get
        End Property

        Friend ReadOnly Property DateFuelWithdrawnColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDateFuelWithdrawn
            End Get
        End Property

        Friend ReadOnly Property c1DateFuelWithdrawnColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnc1DateFuelWithdrawn
            End Get
        End Property

        Friend ReadOnly Property c2DateFuelWithdrawnColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnc2DateFuelWithdrawn
            End Get
        End Property

        Friend ReadOnly Property ReinstatedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnReinstated
            End Get
        End Property

        Friend ReadOnly Property c1ReinstatedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnc1Reinstated
            End Get
        End Property

        Friend ReadOnly Property c2ReinstatedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnc2Reinstated
            End Get
        End Property

        Friend ReadOnly Property LoansCountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLoansCount
            End Get
        End Property

        Friend ReadOnly Property EmployersNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEmployersName
            End Get
        End Property

        Friend ReadOnly Property EmployeesNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEmployeesName
            End Get
        End Property

        Friend ReadOnly Property IsDirectorColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIsDirector
            End Get
        End Property

        Friend ReadOnly Property PAYETaxRefColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPAYETaxRef
            End Get
        End Property

        Friend ReadOnly Property WorksNoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnWorksNo
            End Get
        End Property

        Friend ReadOnly Property NINoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNINo
            End Get
        End Property

        Friend ReadOnly Property AssetsDescColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAssetsDesc
            End Get
        End Property

        Friend ReadOnly Property ClientIdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnClientId
            End Get
        End Property
    End Class

    Partial Public Class WS3DataTable

        Friend Sub New()
            MyBase.New("WS3")
            Me.InitClass()
        End Sub

        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table.TableName)
        End Sub

        Friend ReadOnly Property ws3IdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnws3Id
            End Get
        End Property

        Friend ReadOnly Property ClientIdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnClientId
            End Get
        End Property

        Friend ReadOnly Property EmployerNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEmployerName
            End Get
        End Property

        Friend ReadOnly Property EmployeeNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEmployeeName
            End Get
        End Property

        Friend ReadOnly Property PAYETaxRefColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPAYETaxRef
            End Get
        End Property

        Friend ReadOnly Property WorksNumberColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnWorksNumber
            End Get
        End Property

        Friend ReadOnly Property NINoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNINo
            End Get
        End Property

        Friend ReadOnly Property StandardCharge1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnStandardCharge1
            End Get
        End Property

        Friend ReadOnly Property Days1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnDays1
            End Get
        End Property

        Friend ReadOnly Property Days2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnDays2
            End Get
        End Property

        Friend ReadOnly Property Days3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnDays3
            End Get
        End Property

        Friend ReadOnly Property Days4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnDays4
            End Get
        End Property

        Friend ReadOnly Property DaysTotalColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDaysTotal
            End Get
        End Property

        Friend ReadOnly Property CalcBColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCalcB
            End Get
        End Property

        Friend ReadOnly Property CalcCColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCalcC
            End Get
        End Property

        Friend ReadOnly Property ContributionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnContribution
            End Get
        End Property

        Friend ReadOnly Property CalcEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCalcE
            End Get
        End Property

        Friend ReadOnly Property ShareVansColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnShareVans
            End Get
        End Property

        Friend ReadOnly Property ContributionMadeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnContributionMade
            End Get
        End Property

        Friend ReadOnly Property CalcHColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCalcH
            End Get
        End Property

        Friend ReadOnly Property CalcJColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCalcJ
            End Get
        End Property

        Friend ReadOnly Property StandardCharge2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnStandardCharge2
            End Get
        End Property

        Friend ReadOnly Property SharedDays1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSharedDays1
            End Get
        End Property

        Friend ReadOnly Property SharedDays2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSharedDays2
            End Get
        End Property

        Friend ReadOnly Property SharedDays3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSharedDays3
            End Get
        End Property

        Friend ReadOnly Property SharedDays4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSharedDays4
            End Get
        End Property

        Friend ReadOnly Property SharedDaysTotalColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSharedDaysTotal
            End Get
        End Property

        Friend ReadOnly Property CalcLColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCalcL
            End Get
        End Property
    End Class

    Partial Public Class WS4DataTable

        Public Event WS4RowChanged As WS4RowChangeEventHandler

        Public Event WS4RowChanging As WS4RowChangeEventHandler

        Public Event WS4RowDeleted As WS4RowChangeEventHandler

        Public Event WS4RowDeleting As WS4RowChangeEventHandler

        Friend Sub New()
            MyBase.New("WS4")
            Me.InitClass()
        End Sub

        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table.TableName)
        End Sub

        Friend ReadOnly Property ClientIdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnClientId
            End Get
        End Property

        Friend ReadOnly Property EmployerNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEmployerName
            End Get
        End Property

        Friend ReadOnly Property EmployeeNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEmployeeName
            End Get
        End Property

        Friend ReadOnly Property PAYETaxRefColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPAYETaxRef
            End Get
        End Property

        Friend ReadOnly Property WorksNumberColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnWorksNumber
            End Get
        End Property

        Friend ReadOnly Property NINoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNINo
            End Get
        End Property

        Friend ReadOnly Property Loan1MaxColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLoan1Max
            End Get
        End Property

        Friend ReadOnly Property Loan2MaxColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLoan2Max
            End Get
        End Property

        Friend ReadOnly Property Loan3MaxColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLoan3Max
            End Get
        End Property

        Friend ReadOnly Property Loan4MaxColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLoan4Max
            End Get
        End Property

        Friend ReadOnly Property Loan5MaxColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLoan5Max
            End Get
        End Property

        Friend ReadOnly Property Loan1CurrencyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLoan1Currency
            End Get
        End Property

        Friend ReadOnly Property Loan2CurrencyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLoan2Currency
            End Get
        End Property

        Friend ReadOnly Property Loan3CurrencyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLoan3Currency
            End Get
        End Property

        Friend ReadOnly Property Loan4CurrencyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLoan4Currency
            End Get
        End Property

        Friend ReadOnly Property Loan5CurrencyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLoan5Currency
            End Get
        End Property

        Friend ReadOnly Property Loan1AColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLoan1A
            End Get
        End Property

        Friend ReadOnly Property Loan2AColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLoan2A
            End Get
        End Property

        Friend ReadOnly Property Loan3AColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLoan3A
            End Get
        End Property

        Friend ReadOnly Property Loan4AColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLoan4A
            End Get
        End Property

        Friend ReadOnly Property Loan5AColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLoan5A
            End Get
        End Property

        Friend ReadOnly Property Loan1BColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLoan1B
            End Get
        End Property

        Friend ReadOnly Property Loan2BColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLoan2B
            End Get
        End Property

        Friend ReadOnly Property Loan3BColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLoan3B
            End Get
        End Property

        Friend ReadOnly Property Loan4BColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLoan4B
            End Get
        End Property

        Friend ReadOnly Property Loan5BColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLoan5B
            End Get
        End Property

        Friend ReadOnly Property Loan1CColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLoan1C
            End Get
        End Property

        Friend ReadOnly Property Loan2CColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLoan2C
            End Get
        End Property

        Friend ReadOnly Property Loan3CColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLoan3C
            End Get
        End Property

        Friend ReadOnly Property Loan4CColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLoan4C
            End Get
        End Property

        Friend ReadOnly Property Loan5CColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLoan5C
            End Get
        End Property

        Friend ReadOnly Property Loan1DColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLoan1D
            End Get
        End Property

        Friend ReadOnly Property Loan2DColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLoan2D
            End Get
        End Property

        Friend ReadOnly Property Loan3DColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLoan3D
            End Get
        End Property

        Friend ReadOnly Property Loan4DColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLoan4D
            End Get
        End Property

        Friend ReadOnly Property Loan5DColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLoan5D
            End Get
        End Property

        Friend ReadOnly Property Loan1EColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLoan1E
            End Get
        End Property

        Friend ReadOnly Property Loan2EColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLoan2E
            End Get
        End Property

        Friend ReadOnly Property Loan3EColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLoan3E
            End Get
        End Property

        Friend ReadOnly Property Loan4EColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLoan4E
            End Get
        End Property

        Friend ReadOnly Property Loan5EColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLoan5E
            End Get
        End Property

        Friend ReadOnly Property Loan1FColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLoan1F
            End Get
        End Property

        Friend ReadOnly Property Loan2FColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLoan2F
            End Get
        End Property

        Friend ReadOnly Property Loan3FColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLoan3F
            End Get
        End Property

        Friend ReadOnly Property Loan4FColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLoan4F
            End Get
        End Property

        Friend ReadOnly Property Loan5FColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLoan5F
            End Get
        End Property

        Friend ReadOnly Property Loan1GColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLoan1G
            End Get
        End Property

        Friend ReadOnly Property Loan2GColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLoan2G
            End Get
        End Property

        Friend ReadOnly Property Loan3GColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLoan3G
            End Get
        End Property

        Friend ReadOnly Property Loan4GColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLoan4G
            End Get
        End Property

        Friend ReadOnly Property Loan5GColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLoan5G
            End Get
        End Property

        Friend ReadOnly Property Loan1HColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLoan1H
            End Get
        End Property

        Friend ReadOnly Property Loan2HColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLoan2H
            End Get
        End Property

        Friend ReadOnly Property Loan3HColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLoan3H
            End Get
        End Property

        Friend ReadOnly Property Loan4HColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLoan4H
            End Get
        End Property

        Friend ReadOnly Property Loan5HColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLoan5H
            End Get
        End Property

        Friend ReadOnly Property Loan1JColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLoan1J
            End Get
        End Property

        Friend ReadOnly Property Loan2JColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLoan2J
            End Get
        End Property

        Friend ReadOnly Property Loan3JColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLoan3J
            End Get
        End Property

        Friend ReadOnly Property Loan4JColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLoan4J
            End Get
        End Property

        Friend ReadOnly Property Loan5JColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLoan5J
            End Get
        End Property

        Friend ReadOnly Property Loan1KColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLoan1K
            End Get
        End Property

        Friend ReadOnly Property ws4IdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnws4Id
            End Get
        End Property
    End Class

End Class
