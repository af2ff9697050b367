Option Strict Off
Option Explicit On

''' <summary>
''' Typed dataset for frmAccommodation: AccommodationRecords as OleDbDataAdapter1 maps it, and
''' InterestRate as daInterestRates maps it.
''' </summary>
Partial Public Class dsAccommodationRecords
    Inherits Global.System.Data.DataSet

    Private tableAccommodationRecords As AccommodationRecordsDataTable
    ''' <summary>
    ''' InterestRate is a plain DataTable built in the constructor, not a typed subclass, so its
    ''' rows are ordinary DataRow objects and their columns are reached by name.
    ''' </summary>
    Private tableInterestRate As Global.System.Data.DataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "dsAccommodationRecords"
        ' The constructor creates and registers both tables, so neither property returns Nothing
        ' once the dataset exists.
        Me.tableAccommodationRecords = New AccommodationRecordsDataTable()
        MyBase.Tables.Add(Me.tableAccommodationRecords)
        ' Tables.Add with a name creates the table and returns it, which is how the field gets its
        ' reference; a second table with the same name would make Add throw.
        Me.tableInterestRate = MyBase.Tables.Add("InterestRate")
        Me.tableInterestRate.Columns.Add("DateFrom", GetType(Date))
        Me.tableInterestRate.Columns.Add("DateTo", GetType(Date))
        Me.tableInterestRate.Columns.Add("InterestRate", GetType(Double))
    End Sub

    Public ReadOnly Property AccommodationRecords() As AccommodationRecordsDataTable
        Get
            Return Me.tableAccommodationRecords
        End Get
    End Property

    Public ReadOnly Property InterestRate() As Global.System.Data.DataTable
        Get
            Return Me.tableInterestRate
        End Get
    End Property

    Public Class AccommodationRecordsDataTable
        Inherits Global.System.Data.DataTable

        Friend Sub New()
            MyBase.New("AccommodationRecords")
            ' Columns get their positions in the order of these Add calls, so code that reads by
            ' index relies on it: AccommodationCost is 0 and ClientID is 3.
            For Each name As String In New String() {"AccommodationCost", "AnnualValue", "CashEquivalent"}
                MyBase.Columns.Add(name, GetType(Decimal))
            Next
            MyBase.Columns.Add("ClientID", GetType(String))
            MyBase.Columns.Add("Description", GetType(String))
            MyBase.Columns.Add("EmployerRentPaid", GetType(Decimal))
            MyBase.Columns.Add("FromDate", GetType(Date))
            MyBase.Columns.Add("MadeGood", GetType(Decimal))
            MyBase.Columns.Add("PaymentsMadeToCost", GetType(Decimal))
            MyBase.Columns.Add("PropertyAddress", GetType(String))
            ' AutoIncrement uses the default seed 0 and step 1, so rows added in memory get
            ' Reference values 0, 1, 2 and so on.
            MyBase.Columns.Add("Reference", GetType(Integer)).AutoIncrement = True
            MyBase.Columns.Add("RentpaidByEmployee", GetType(Decimal))
            MyBase.Columns.Add("ToDate", GetType(Date))
            For Each name As String In New String() {"FurnitureBen", "FurnitureVal", "Heating", "Lighting", "Other"}
                MyBase.Columns.Add(name, GetType(Decimal))
            Next
            MyBase.Columns.Add("OtherDescription", GetType(String))
            For Each name As String In New String() {"Repairs", "Expenses", "FullTaxYear"}
                MyBase.Columns.Add(name, GetType(Decimal))
            Next
            MyBase.Columns.Add("TaxYear", GetType(Integer))
            MyBase.Columns.Add("RateableValue", GetType(Decimal))
        End Sub

        ''' <summary>
        ''' NewRow calls this, so every row the table creates is an AccommodationRecordsRow, and
        ''' GetRowType below must name the same type.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New AccommodationRecordsRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(AccommodationRecordsRow)
        End Function
    End Class

    Public Class AccommodationRecordsRow
        Inherits Global.System.Data.DataRow

        ''' <summary>
        ''' The row constructor is Friend and takes the builder the table supplies, so rows come
        ''' only from the table's NewRow.
        ''' </summary>
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub
    End Class
End Class
