' Declares the typed data set's row-change delegate types, one per table, each taking a sender and
' an event-argument class of its own. The file also holds part of the S198Claim row class and that
' table's event-argument class. The row helpers read and clear two column values by looking the
' columns up through the row's table. The event-argument class bundles a row with the
' DataRowAction applied to it, so a handler of the matching delegate receives both together.
Partial Public Class NewDataSet
    Inherits DataSet

#Region "Schema"
    ''' <summary>
    ''' Each delegate's second parameter is a table-specific event class, such as
    ''' S198ClaimRowChangeEvent below, so handlers get a typed row rather than a plain DataRow.
    ''' </summary>
    Public Delegate Sub AccommodationRecordsRowChangeEventHandler(ByVal sender As Object, ByVal e As AccommodationRecordsRowChangeEvent)
    Public Delegate Sub BenefitDescriptionRowChangeEventHandler(ByVal sender As Object, ByVal e As BenefitDescriptionRowChangeEvent)
    Public Delegate Sub CarsReportRowChangeEventHandler(ByVal sender As Object, ByVal e As CarsReportRowChangeEvent)
    Public Delegate Sub CarsRowChangeEventHandler(ByVal sender As Object, ByVal e As CarsRowChangeEvent)
    Public Delegate Sub ClientCarsRowChangeEventHandler(ByVal sender As Object, ByVal e As ClientCarsRowChangeEvent)
    Public Delegate Sub ClientStatusRowChangeEventHandler(ByVal sender As Object, ByVal e As ClientStatusRowChangeEvent)
    Public Delegate Sub GeneralRowChangeEventHandler(ByVal sender As Object, ByVal e As GeneralRowChangeEvent)
    Public Delegate Sub InfoRowChangeEventHandler(ByVal sender As Object, ByVal e As InfoRowChangeEvent)
    Public Delegate Sub InterestRateRowChangeEventHandler(ByVal sender As Object, ByVal e As InterestRateRowChangeEvent)
    Public Delegate Sub LoanTypesRowChangeEventHandler(ByVal sender As Object, ByVal e As LoanTypesRowChangeEvent)
    Public Delegate Sub LoansRowChangeEventHandler(ByVal sender As Object, ByVal e As LoansRowChangeEvent)
    Public Delegate Sub MileageRowChangeEventHandler(ByVal sender As Object, ByVal e As MileageRowChangeEvent)
    Public Delegate Sub NICAdjustmentsRowChangeEventHandler(ByVal sender As Object, ByVal e As NICAdjustmentsRowChangeEvent)
    Public Delegate Sub P9dRowChangeEventHandler(ByVal sender As Object, ByVal e As P9dRowChangeEvent)
    Public Delegate Sub P11dRowChangeEventHandler(ByVal sender As Object, ByVal e As P11dRowChangeEvent)
    Public Delegate Sub P11dbRowChangeEventHandler(ByVal sender As Object, ByVal e As P11dbRowChangeEvent)
    Public Delegate Sub P46CarsRowChangeEventHandler(ByVal sender As Object, ByVal e As P46CarsRowChangeEvent)
    Public Delegate Sub RelocationRowChangeEventHandler(ByVal sender As Object, ByVal e As RelocationRowChangeEvent)
    Public Delegate Sub S198ClaimRowChangeEventHandler(ByVal sender As Object, ByVal e As S198ClaimRowChangeEvent)
    Public Delegate Sub SubBenefitRowChangeEventHandler(ByVal sender As Object, ByVal e As SubBenefitRowChangeEvent)
    Public Delegate Sub TaxRatesRowChangeEventHandler(ByVal sender As Object, ByVal e As TaxRatesRowChangeEvent)
    Public Delegate Sub VehicleTypesRowChangeEventHandler(ByVal sender As Object, ByVal e As VehicleTypesRowChangeEvent)
    Public Delegate Sub WS1RowChangeEventHandler(ByVal sender As Object, ByVal e As WS1RowChangeEvent)
    Public Delegate Sub WS2RowChangeEventHandler(ByVal sender As Object, ByVal e As WS2RowChangeEvent)
    Public Delegate Sub WS3RowChangeEventHandler(ByVal sender As Object, ByVal e As WS3RowChangeEvent)
    Public Delegate Sub WS4RowChangeEventHandler(ByVal sender As Object, ByVal e As WS4RowChangeEvent)
    Public Delegate Sub WS5RowChangeEventHandler(ByVal sender As Object, ByVal e As WS5RowChangeEvent)
    Public Delegate Sub WS6RowChangeEventHandler(ByVal sender As Object, ByVal e As WS6RowChangeEvent)


#End Region 'Schema

#Region "S198ClaimRow"
    Partial Public Class S198ClaimRow
        Inherits DataRow

        ''' <summary>
        ''' The row's table; every helper below dereferences it to find column objects, so it must
        ''' reference the table before any of them is called.
        ''' </summary>
        Private tableS198Claim As S198ClaimDataTable

        ''' <summary>
        ''' Storing DBNull through the column indexer marks the value as null; a column with
        ''' AllowDBNull set to False makes the DataRow throw instead.
        ''' </summary>
        Public Sub SetClientNameNull()
            Me(Me.tableS198Claim.ClientNameColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' DataRow.IsNull is True only when the stored value is DBNull, so a typed getter can be
        ''' guarded by checking this first.
        ''' </summary>
        Public Function IsTaxYearNull() As Boolean
            Return Me.IsNull(Me.tableS198Claim.TaxYearColumn)
        End Function

        ''' <summary>
        ''' After this call IsTaxYearNull returns True until a non-null value is assigned.
        ''' </summary>
        Public Sub SetTaxYearNull()
            Me(Me.tableS198Claim.TaxYearColumn) = System.Convert.DBNull
        End Sub
    End Class

#End Region 'S198ClaimRow

#Region "S198ClaimRowChangeEvent"
    ''' <summary>
    ''' DebuggerStepThrough makes the debugger step over these members rather than into them.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> Public Class S198ClaimRowChangeEvent
        Inherits EventArgs

        ''' <summary>
        ''' Both fields are set only in the constructor, so an instance never changes after
        ''' creation.
        ''' </summary>
        Private eventRow As S198ClaimRow
        Private eventAction As DataRowAction

        ''' <summary>
        ''' No argument is validated, so a Nothing row is stored and returned as is.
        ''' </summary>
        Public Sub New(ByVal row As S198ClaimRow, ByVal action As DataRowAction)
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As S198ClaimRow
            Get
                Return Me.eventRow
            End Get
        End Property

        ''' <summary>
        ''' Tells a handler what happened to Row, for example Add, Change or Delete.
        ''' </summary>
        Public ReadOnly Property Action() As DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class

#End Region 'S198ClaimRowChangeEvent

End Class
