Option Strict Off
Option Explicit On

' Typed dataset of the MileageRates table (P11d.mdb) that frmMileageRates edits.
Partial Public Class DSMileageRates
    Inherits Global.System.Data.DataSet

    ''' <summary>
    ''' The only table in this dataset. The constructor adds it to Tables and the MileageRates
    ''' property returns this same instance, so edits made through either one reach the same rows.
    ''' </summary>
    Private tableMileageRates As MileageRatesDataTable

    ''' <summary>
    ''' Builds the dataset with its table already attached, so rows can be filled or added straight
    ''' after construction with no schema load.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        Me.DataSetName = "DSMileageRates"
        Me.tableMileageRates = New MileageRatesDataTable
        MyBase.Tables.Add(Me.tableMileageRates)
    End Sub

    ''' <summary>
    ''' Hands back the table itself rather than a copy, so callers can fill it, add rows to it or
    ''' bind to it directly.
    ''' </summary>
    Public ReadOnly Property MileageRates() As MileageRatesDataTable
        Get
            Return Me.tableMileageRates
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerStepThrough()> _
    Partial Public Class MileageRatesDataTable
        Inherits Global.System.Data.DataTable

        ''' <summary>
        ''' Every column is Integer and none has a default value, so a new row holds DBNull in all
        ''' eight columns until each is set. The add order fixes the ordinals: ClientID is 0, the CV
        ''' pair 1 and 2, the CY pair 3 and 4, the MC pair 5 and 6, and TaxYear 7.
        ''' </summary>
        Friend Sub New()
            MyBase.New("MileageRates")
            MyBase.Columns.Add(New Global.System.Data.DataColumn("ClientID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element))
            MyBase.Columns.Add(New Global.System.Data.DataColumn("CVAbove", GetType(Integer), Nothing, Global.System.Data.MappingType.Element))
            MyBase.Columns.Add(New Global.System.Data.DataColumn("CVBelow", GetType(Integer), Nothing, Global.System.Data.MappingType.Element))
            MyBase.Columns.Add(New Global.System.Data.DataColumn("CYAbove", GetType(Integer), Nothing, Global.System.Data.MappingType.Element))
            MyBase.Columns.Add(New Global.System.Data.DataColumn("CYBelow", GetType(Integer), Nothing, Global.System.Data.MappingType.Element))
            MyBase.Columns.Add(New Global.System.Data.DataColumn("MCAbove", GetType(Integer), Nothing, Global.System.Data.MappingType.Element))
            MyBase.Columns.Add(New Global.System.Data.DataColumn("MCBelow", GetType(Integer), Nothing, Global.System.Data.MappingType.Element))
            MyBase.Columns.Add(New Global.System.Data.DataColumn("TaxYear", GetType(Integer), Nothing, Global.System.Data.MappingType.Element))
        End Sub

        ''' <summary>
        ''' Rows.Count includes rows marked Deleted until changes are accepted, so this count does
        ''' too.
        ''' </summary>
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' The cast holds because NewRow goes through NewRowFromBuilder below, which returns a
        ''' MileageRatesRow. The new row stays detached until AddMileageRatesRow or Rows.Add is
        ''' called.
        ''' </summary>
        Public Function NewMileageRatesRow() As MileageRatesRow
            Return CType(Me.NewRow, MileageRatesRow)
        End Function

        Public Sub AddMileageRatesRow(ByVal row As MileageRatesRow)
            Me.Rows.Add(row)
        End Sub

        ''' <summary>
        ''' The table calls this whenever it creates a row, so the rows it holds are MileageRatesRow
        ''' objects and the typed accessors can be used on them.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New MileageRatesRow(builder)
        End Function

        ''' <summary>
        ''' Reports the same row type that NewRowFromBuilder creates, so the table's view of its row
        ''' type matches the rows it actually holds.
        ''' </summary>
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(MileageRatesRow)
        End Function
    End Class

    ''' <summary>
    ''' The debugger steps over this class's members instead of stepping into the accessors.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerStepThrough()> _
    Public Class MileageRatesRow
        Inherits Global.System.Data.DataRow

        ''' <summary>
        ''' Friend, so code outside the assembly gets rows only through the table's
        ''' NewMileageRatesRow.
        ''' </summary>
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

        ''' <summary>
        ''' TaxYear has no typed property on this class, so it is read and written as
        ''' row("TaxYear").
        ''' </summary>
        Public Property ClientID() As Integer
            Get
                Try
                    ' Casting a DBNull cell to Integer throws InvalidCastException, which is
                    ' rethrown here with the DBNull message. For example, reading ClientID on a
                    ' row fresh from NewMileageRatesRow throws StrongTypingException.
                    Return CType(Me("ClientID"), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me("ClientID") = value
            End Set
        End Property

        ''' <summary>
        ''' The six rate accessors follow the ClientID pattern: getters throw StrongTypingException
        ''' on DBNull and setters write by column name. Their order here differs from the column
        ''' order, which matters only to code that uses ordinals.
        ''' </summary>
        Public Property CVBelow() As Integer
            Get
                Try
                    Return CType(Me("CVBelow"), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me("CVBelow") = value
            End Set
        End Property

        Public Property CVAbove() As Integer
            Get
                Try
                    Return CType(Me("CVAbove"), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me("CVAbove") = value
            End Set
        End Property

        Public Property MCBelow() As Integer
            Get
                Try
                    Return CType(Me("MCBelow"), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me("MCBelow") = value
            End Set
        End Property

        Public Property MCAbove() As Integer
            Get
                Try
                    Return CType(Me("MCAbove"), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me("MCAbove") = value
            End Set
        End Property

        Public Property CYBelow() As Integer
            Get
                Try
                    Return CType(Me("CYBelow"), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me("CYBelow") = value
            End Set
        End Property

        Public Property CYAbove() As Integer
            Get
                Try
                    Return CType(Me("CYAbove"), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me("CYAbove") = value
            End Set
        End Property
    End Class

End Class
