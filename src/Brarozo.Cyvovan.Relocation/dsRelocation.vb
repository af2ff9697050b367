Option Strict Off
Option Explicit On

''' <summary>
''' Typed dataset for frmRelocation: the Relocation table as daRelocation maps it.
''' </summary>
Partial Public Class dsRelocation
    Inherits Global.System.Data.DataSet

    Private tableRelocation As RelocationDataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "dsRelocation"
        Me.tableRelocation = New RelocationDataTable()
        MyBase.Tables.Add(Me.tableRelocation)
    End Sub

    Public ReadOnly Property Relocation() As RelocationDataTable
        Get
            Return Me.tableRelocation
        End Get
    End Property

    ''' <summary>
    ''' No primary key is set and no typed row class exists. Rows are plain DataRow objects read by
    ''' column name, and duplicate rows are not refused.
    ''' </summary>
    Public Class RelocationDataTable
        Inherits Global.System.Data.DataTable

        Private columnReference As Global.System.Data.DataColumn

        Friend Sub New()
            MyBase.New("Relocation")
            MyBase.Columns.Add("ClientId", GetType(Integer))
            MyBase.Columns.Add("CostEmployee", GetType(Decimal))
            MyBase.Columns.Add("CostEmployer", GetType(Decimal))
            MyBase.Columns.Add("GrossExpense", GetType(Decimal))
            MyBase.Columns.Add("QualifyingExpenses", GetType(Decimal))
            Me.columnReference = MyBase.Columns.Add("Reference", GetType(Integer))
            MyBase.Columns.Add("CostAccommodation", GetType(Decimal))
            MyBase.Columns.Add("TaxYear", GetType(Integer))
        End Sub

        ''' <summary>
        ''' Friend, so only code in this assembly can reach it. It returns the same DataColumn that
        ''' the constructor added to Columns, not a copy.
        ''' </summary>
        Friend ReadOnly Property ReferenceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnReference
            End Get
        End Property
    End Class
End Class
