''' <summary>
''' Typed data set of the loans form: Loans (daLoans), LoanTypes (daLoanTypes) and InterestRate
''' (daRates), with the columns those adapters map, in their select order.
''' </summary>
Partial Public Class dsRecords
    Inherits Global.System.Data.DataSet

    Private tableLoans As LoansDataTable
    Private tableLoanTypes As LoanTypesDataTable
    Private tableInterestRate As InterestRateDataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "dsRecords"
        Me.Locale = New Global.System.Globalization.CultureInfo("en-GB")
        Me.tableLoans = New LoansDataTable()
        MyBase.Tables.Add(Me.tableLoans)
        Me.tableLoanTypes = New LoanTypesDataTable()
        MyBase.Tables.Add(Me.tableLoanTypes)
        Me.tableInterestRate = New InterestRateDataTable()
        MyBase.Tables.Add(Me.tableInterestRate)
    End Sub

    Public ReadOnly Property Loans() As LoansDataTable
        Get
            Return Me.tableLoans
        End Get
    End Property

    Public ReadOnly Property LoanTypes() As LoanTypesDataTable
        Get
            Return Me.tableLoanTypes
        End Get
    End Property

    Public ReadOnly Property InterestRate() As InterestRateDataTable
        Get
            Return Me.tableInterestRate
        End Get
    End Property

    Public Class LoansDataTable
        Inherits Global.System.Data.DataTable

        Private columnReference As Global.System.Data.DataColumn

        Friend Sub New()
            MyBase.New("Loans")
            MyBase.Columns.Add("CashEquivalent", GetType(Decimal))
            MyBase.Columns.Add("ClientID", GetType(Integer))
            MyBase.Columns.Add("DateDischarged", GetType(Date))
            MyBase.Columns.Add("DateMade", GetType(Date))
            MyBase.Columns.Add("InterestPaid", GetType(Decimal))
            MyBase.Columns.Add("JointBorrowers", GetType(Integer))
            MyBase.Columns.Add("LoanID", GetType(String))
            MyBase.Columns.Add("LoanType", GetType(String))
            MyBase.Columns.Add("MaximumOutstanding", GetType(Decimal))
            MyBase.Columns.Add("Notes", GetType(String))
            MyBase.Columns.Add("OutstandingDischarged", GetType(Decimal))
            MyBase.Columns.Add("OutstandingMade", GetType(Decimal))
            MyBase.Columns.Add("TaxYear", GetType(Integer))
            Me.columnReference = MyBase.Columns.Add("Reference", GetType(Integer))
        End Sub

        Public ReadOnly Property ReferenceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnReference
            End Get
        End Property
    End Class

    Public Class LoanTypesDataTable
        Inherits Global.System.Data.DataTable

        Friend Sub New()
            MyBase.New("LoanTypes")
            MyBase.Columns.Add("Description", GetType(String))
            Me.PrimaryKey = New Global.System.Data.DataColumn() {MyBase.Columns.Add("ID", GetType(String))}
        End Sub

        Public Function FindByID(ByVal ID As String) As Global.System.Data.DataRow
            Return Me.Rows.Find(New Object() {ID})
        End Function
    End Class

    Public Class InterestRateDataTable
        Inherits Global.System.Data.DataTable

        Private columnInterestRate As Global.System.Data.DataColumn

        Friend Sub New()
            MyBase.New("InterestRate")
            MyBase.Columns.Add("DateFrom", GetType(Date))
            MyBase.Columns.Add("DateTo", GetType(Date))
            Me.columnInterestRate = MyBase.Columns.Add("InterestRate", GetType(Double))
        End Sub

        Friend ReadOnly Property InterestRateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInterestRate
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As InterestRateRow
            Get
                Return CType(Me.Rows(index), InterestRateRow)
            End Get
        End Property

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New InterestRateRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(InterestRateRow)
        End Function
    End Class

    Public Class InterestRateRow
        Inherits Global.System.Data.DataRow

        Private tableInterestRate As InterestRateDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableInterestRate = CType(Me.Table, InterestRateDataTable)
        End Sub

        Public Property InterestRate() As Double
            Get
                Try
                    Return CType(Me(Me.tableInterestRate.InterestRateColumn), Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Double)
                Me(Me.tableInterestRate.InterestRateColumn) = value
            End Set
        End Property
    End Class

End Class
