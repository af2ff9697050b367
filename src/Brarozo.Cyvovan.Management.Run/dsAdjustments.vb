Option Strict Off
Option Explicit On

' Typed dataset of the NICAdjustments table (P11d.mdb) that frmAdjustmentsP11db edits.
Partial Public Class dsAdjustments
    Inherits Global.System.Data.DataSet

    ''' <summary>
    ''' The only table in this dataset; the constructor creates it once and the NICAdjustments
    ''' property hands out this same instance, so fills and bindings work on one object.
    ''' </summary>
    Private tableNICAdjustments As NICAdjustmentsDataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "dsAdjustments"
        Me.tableNICAdjustments = New NICAdjustmentsDataTable
        ' Adding the table to Tables lets dataset-wide calls such as Clear, AcceptChanges,
        ' GetChanges and HasChanges reach its rows. A table left out would still work through the
        ' property, but those calls would not see it.
        MyBase.Tables.Add(Me.tableNICAdjustments)
    End Sub

    Public ReadOnly Property NICAdjustments() As NICAdjustmentsDataTable
        Get
            Return Me.tableNICAdjustments
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerStepThrough()> _
    Partial Public Class NICAdjustmentsDataTable
        Inherits Global.System.Data.DataTable

        ''' <summary>
        ''' Defines the eleven columns by name and type. Rows are matched to columns by these names,
        ''' and a value set on a row is converted to the column's declared type.
        ''' </summary>
        Friend Sub New()
            MyBase.New("NICAdjustments")
            MyBase.Columns.Add(New Global.System.Data.DataColumn("AllPayments", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element))
            MyBase.Columns.Add(New Global.System.Data.DataColumn("AlreadySent", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element))
            MyBase.Columns.Add(New Global.System.Data.DataColumn("NICAdjustmentAddedAmount", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element))
            MyBase.Columns.Add(New Global.System.Data.DataColumn("ClientID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element))
            MyBase.Columns.Add(New Global.System.Data.DataColumn("NICAdjustmentAddedDesc", GetType(String), Nothing, Global.System.Data.MappingType.Element))
            MyBase.Columns.Add(New Global.System.Data.DataColumn("NICAdjustmentRemovedAmount", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element))
            MyBase.Columns.Add(New Global.System.Data.DataColumn("NICAdjustmentRemovedDesc", GetType(String), Nothing, Global.System.Data.MappingType.Element))
            MyBase.Columns.Add(New Global.System.Data.DataColumn("NoPayments", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element))
            MyBase.Columns.Add(New Global.System.Data.DataColumn("SentOn", GetType(Date), Nothing, Global.System.Data.MappingType.Element))
            MyBase.Columns.Add(New Global.System.Data.DataColumn("SentToIROffice", GetType(String), Nothing, Global.System.Data.MappingType.Element))
            MyBase.Columns.Add(New Global.System.Data.DataColumn("IRAddress", GetType(String), Nothing, Global.System.Data.MappingType.Element))
            ' The True flag makes ClientID the primary key, which has three effects. Each client
            ' has at most one adjustments row, and adding a second row with the same ClientID
            ' throws ConstraintException. ClientID no longer accepts DBNull, and FindByClientID
            ' can look rows up by it.
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("NICAdjustmentsKey1", New Global.System.Data.DataColumn() {MyBase.Columns("ClientID")}, True))
        End Sub

        ''' <summary>
        ''' Counts every entry in Rows, including rows marked Deleted, until AcceptChanges removes
        ''' them. So after deleting one of three rows, Count still returns 3.
        ''' </summary>
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' NewRow builds through NewRowFromBuilder, so the cast succeeds. The row has the schema
        ''' but stays detached, and Find cannot see it, until AddNICAdjustmentsRow adds it.
        ''' </summary>
        Public Function NewNICAdjustmentsRow() As NICAdjustmentsRow
            Return CType(Me.NewRow, NICAdjustmentsRow)
        End Function

        Public Sub AddNICAdjustmentsRow(ByVal row As NICAdjustmentsRow)
            Me.Rows.Add(row)
        End Sub

        ''' <summary>
        ''' Searches on the ClientID primary key. For an id with no row, Find returns Nothing and
        ''' the cast passes Nothing through, so callers must test the result.
        ''' </summary>
        Public Function FindByClientID(ByVal ClientID As Integer) As NICAdjustmentsRow
            Return CType(Me.Rows.Find(New Object() {ClientID}), NICAdjustmentsRow)
        End Function

        ''' <summary>
        ''' This override is why each row the table builds, through NewRow or a fill, is a
        ''' NICAdjustmentsRow rather than a plain DataRow.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New NICAdjustmentsRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(NICAdjustmentsRow)
        End Function
    End Class

    <Global.System.Diagnostics.DebuggerStepThrough()> _
    Public Class NICAdjustmentsRow
        Inherits Global.System.Data.DataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

        ''' <summary>
        ''' A DBNull ClientID fails the Integer cast. The InvalidCastException is rethrown as
        ''' StrongTypingException, with the original kept as the inner exception.
        ''' </summary>
        Public Property ClientID() As Integer
            Get
                Try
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
        ''' NoPayments has no default, so on a new row this getter throws StrongTypingException
        ''' until the value is set. Test IsNull on the column first when it may be empty.
        ''' </summary>
        Public Property NoPayments() As Boolean
            Get
                Try
                    Return CType(Me("NoPayments"), Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Boolean)
                Me("NoPayments") = value
            End Set
        End Property
    End Class

End Class
