Option Strict Off
Option Explicit On

''' <summary>
''' Typed dataset for frmMileageAllowance: the employer's MileageRates as daMileageRates maps
''' them, in pence a mile.
''' </summary>
Partial Public Class dsMileageRates
    Inherits Global.System.Data.DataSet

    ''' <summary>
    ''' The only table of this dataset, made in the constructor and returned by MileageRates, so
    ''' every caller sees the same rows.
    ''' </summary>
    Private tableMileageRates As MileageRatesDataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "dsMileageRates"
        Me.tableMileageRates = New MileageRatesDataTable()
        MyBase.Tables.Add(Me.tableMileageRates)
    End Sub

    Public ReadOnly Property MileageRates() As MileageRatesDataTable
        Get
            Return Me.tableMileageRates
        End Get
    End Property

    ''' <summary>
    ''' No primary key is set, so Rows.Find on this table throws MissingPrimaryKeyException, and
    ''' duplicate ClientID and TaxYear pairs are not refused. Rows are reached by position or
    ''' through Select instead.
    ''' </summary>
    Public Class MileageRatesDataTable
        Inherits Global.System.Data.DataTable

        Friend Sub New()
            MyBase.New("MileageRates")
            MyBase.Columns.Add("ClientID", GetType(Integer))
            MyBase.Columns.Add("CVAbove", GetType(Integer))
            MyBase.Columns.Add("CVBelow", GetType(Integer))
            MyBase.Columns.Add("CYAbove", GetType(Integer))
            MyBase.Columns.Add("CYBelow", GetType(Integer))
            MyBase.Columns.Add("MCAbove", GetType(Integer))
            MyBase.Columns.Add("MCBelow", GetType(Integer))
            MyBase.Columns.Add("TaxYear", GetType(Integer))
        End Sub

        ''' <summary>
        ''' The same number as Rows.Count, which stays zero until rows are loaded.
        ''' </summary>
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' Makes every row the table creates a MileageRatesRow, including rows from a fill, so
        ''' callers can cast Rows items to it.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New MileageRatesRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(MileageRatesRow)
        End Function
    End Class

    ''' <summary>
    ''' All six properties are read-only and cast without an IsNull check, so a DBNull in a rate
    ''' column throws InvalidCastException on read. ClientID and TaxYear have no typed property and
    ''' are read through the indexer.
    ''' </summary>
    Public Class MileageRatesRow
        Inherits Global.System.Data.DataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public ReadOnly Property CVAbove() As Integer
            Get
                Return CType(Me("CVAbove"), Integer)
            End Get
        End Property

        Public ReadOnly Property CVBelow() As Integer
            Get
                Return CType(Me("CVBelow"), Integer)
            End Get
        End Property

        Public ReadOnly Property CYAbove() As Integer
            Get
                Return CType(Me("CYAbove"), Integer)
            End Get
        End Property

        Public ReadOnly Property CYBelow() As Integer
            Get
                Return CType(Me("CYBelow"), Integer)
            End Get
        End Property

        Public ReadOnly Property MCAbove() As Integer
            Get
                Return CType(Me("MCAbove"), Integer)
            End Get
        End Property

        Public ReadOnly Property MCBelow() As Integer
            Get
                Return CType(Me("MCBelow"), Integer)
            End Get
        End Property

    End Class
End Class
