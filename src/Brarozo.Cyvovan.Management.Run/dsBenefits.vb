Option Strict Off
Option Explicit On

' The rest of the typed dataset whose Mileage and Cars pieces are in dsBenefits.Designer.vb: the
' tables frmMain's grids bind to and its adapters fill (table names as the adapters map them).
Partial Public Class dsBenefits
    Inherits Global.System.Data.DataSet

    ''' <summary>
    ''' One field per table. Each is created in the constructor and returned unchanged by its
    ''' property, so the same table instance is filled, bound and enumerated.
    ''' </summary>
    Private tableGeneral As GeneralDataTable
    Private tableLoans As LoansDataTable
    Private tableAccommodationRecords As AccommodationRecordsDataTable
    Private tableRelocation As RelocationDataTable
    Private tableClientStatus As ClientStatusDataTable
    Private tableMileage As MileageDataTable
    Private tableCars As CarsDataTable
    Private tableBusinessCars As BusinessCarsDataTable
    Private tableClient As ClientDataTable

    ''' <summary>
    ''' Creates all nine tables and adds them in one AddRange. Tables keeps the order of the array,
    ''' so Tables(0) is General and Tables(8) is Client.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        Me.DataSetName = "dsBenefits"
        Me.tableGeneral = New GeneralDataTable
        Me.tableLoans = New LoansDataTable
        Me.tableAccommodationRecords = New AccommodationRecordsDataTable
        Me.tableRelocation = New RelocationDataTable
        Me.tableClientStatus = New ClientStatusDataTable
        Me.tableMileage = New MileageDataTable
        Me.tableCars = New CarsDataTable
        Me.tableBusinessCars = New BusinessCarsDataTable
        Me.tableClient = New ClientDataTable
        ' A table must be in Tables for dataset-wide calls such as Clear, AcceptChanges and
        ' GetChanges to reach it. AddRange throws if a table name is already present, so every
        ' table name must stay distinct.
        MyBase.Tables.AddRange(New Global.System.Data.DataTable() {Me.tableGeneral, Me.tableLoans, Me.tableAccommodationRecords, Me.tableRelocation, Me.tableClientStatus, Me.tableMileage, Me.tableCars, Me.tableBusinessCars, Me.tableClient})
    End Sub

    ''' <summary>
    ''' The table properties only return their fields and never create a table, so on a constructed
    ''' dataset none of them returns Nothing.
    ''' </summary>
    Public ReadOnly Property General() As GeneralDataTable
        Get
            Return Me.tableGeneral
        End Get
    End Property

    Public ReadOnly Property Loans() As LoansDataTable
        Get
            Return Me.tableLoans
        End Get
    End Property

    Public ReadOnly Property AccommodationRecords() As AccommodationRecordsDataTable
        Get
            Return Me.tableAccommodationRecords
        End Get
    End Property

    Public ReadOnly Property Relocation() As RelocationDataTable
        Get
            Return Me.tableRelocation
        End Get
    End Property

    Public ReadOnly Property ClientStatus() As ClientStatusDataTable
        Get
            Return Me.tableClientStatus
        End Get
    End Property

    Public ReadOnly Property Mileage() As MileageDataTable
        Get
            Return Me.tableMileage
        End Get
    End Property

    Public ReadOnly Property Cars() As CarsDataTable
        Get
            Return Me.tableCars
        End Get
    End Property

    Public ReadOnly Property BusinessCars() As BusinessCarsDataTable
        Get
            Return Me.tableBusinessCars
        End Get
    End Property

    Public ReadOnly Property Client() As ClientDataTable
        Get
            Return Me.tableClient
        End Get
    End Property

    ''' <summary>
    ''' The handler signature for the Mileage table's typed row events. Handlers receive the sender
    ''' and a MileageRowChangeEvent.
    ''' </summary>
    Public Delegate Sub MileageRowChangeEventHandler(ByVal sender As Object, ByVal e As MileageRowChangeEvent)

    ''' <summary>
    ''' The same handler shape for the Cars table, paired with CarsRowChangeEvent below. Its Row and
    ''' Action report which row changed and how.
    ''' </summary>
    Public Delegate Sub CarsRowChangeEventHandler(ByVal sender As Object, ByVal e As CarsRowChangeEvent)

    Partial Public Class MileageDataTable

        ''' <summary>
        ''' The name passed to the base constructor is the TableName that a fill or table mapping
        ''' must use to reach this table. InitClass then builds the columns before any row can be
        ''' made.
        ''' </summary>
        Friend Sub New()
            MyBase.New("Mileage")
            Me.InitClass()
        End Sub

        ''' <summary>
        ''' Four typed events share MileageRowChangeEventHandler, so one handler method can serve
        ''' all of them. Subscribe with AddHandler or a WithEvents variable.
        ''' </summary>
        Public Event MileageRowChanged As MileageRowChangeEventHandler

        Public Event MileageRowChanging As MileageRowChangeEventHandler

        Public Event MileageRowDeleted As MileageRowChangeEventHandler

        Public Event MileageRowDeleting As MileageRowChangeEventHandler

        ''' <summary>
        ''' Implementing IEnumerable.GetEnumerator lets For Each run over the table itself. It
        ''' yields the Rows in order as Object, so each item needs a cast to a row. Rows marked
        ''' Deleted are included until AcceptChanges.
        ''' </summary>
        Public Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        ''' <summary>
        ''' The column accessors are Friend, so only code in this assembly can use them. They return
        ''' the stored DataColumn objects, which lets callers index a row by column object instead
        ''' of by name.
        ''' </summary>
        Friend ReadOnly Property ClientIdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnClientId
            End Get
        End Property

        Friend ReadOnly Property MileageAllowanceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMileageAllowance
            End Get
        End Property

        Friend ReadOnly Property MileageIdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMileageId
            End Get
        End Property

        ''' <summary>
        ''' Passenger columns come in five numbered pairs of business miles and extra paid. Each
        ''' column has its own field and accessor, so a sixth passenger would need two more fields,
        ''' two more columns and two more accessors.
        ''' </summary>
        Friend ReadOnly Property Passenger1BusinessMilesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPassenger1BusinessMiles
            End Get
        End Property

        Friend ReadOnly Property Passenger1ExtraPaidColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPassenger1ExtraPaid
            End Get
        End Property

        Friend ReadOnly Property Passenger2BusinessMilesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPassenger2BusinessMiles
            End Get
        End Property

        Friend ReadOnly Property Passenger2ExtraPaidColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPassenger2ExtraPaid
            End Get
        End Property

        Friend ReadOnly Property Passenger3BusinessMilesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPassenger3BusinessMiles
            End Get
        End Property

        Friend ReadOnly Property Passenger3ExtraPaidColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPassenger3ExtraPaid
            End Get
        End Property

        Friend ReadOnly Property Passenger4BusinessMilesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPassenger4BusinessMiles
            End Get
        End Property

        Friend ReadOnly Property Passenger4ExtraPaidColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPassenger4ExtraPaid
            End Get
        End Property

        Friend ReadOnly Property Passenger5BusinessMilesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPassenger5BusinessMiles
            End Get
        End Property

        Friend ReadOnly Property Passenger5ExtraPaidColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPassenger5ExtraPaid
            End Get
        End Property

        Friend ReadOnly Property TaxYearColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTaxYear
            End Get
        End Property

        Friend ReadOnly Property TotalEmployerPaidColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTotalEmployerPaid
            End Get
        End Property

        Friend ReadOnly Property TotalMileageColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTotalMileage
            End Get
        End Property

        Friend ReadOnly Property VehicleTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVehicleType
            End Get
        End Property

        Friend ReadOnly Property TotalPassengerMilesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTotalPassengerMiles
            End Get
        End Property

        Friend ReadOnly Property TotalPassengerPaidColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTotalPassengerPaid
            End Get
        End Property

        Friend ReadOnly Property DescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDescription
            End Get
        End Property
    End Class

    Partial Public Class CarsDataTable

        ''' <summary>
        ''' Builds the twelve Cars columns, storing each in its field before adding it. The Friend
        ''' accessors and the Columns collection therefore refer to the same objects. No key is set,
        ''' so duplicate carsId values are accepted and Rows.Find throws MissingPrimaryKeyException
        ''' here.
        ''' </summary>
        Private Sub InitClass()
            Me.columncarsId = New Global.System.Data.DataColumn("carsId", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncarsId)
            ' Expr1 keeps that exact name because row values are matched to columns by name.
            ' Renaming it would stop a fill that supplies Expr1 from landing in this column.
            Me.columnExpr1 = New Global.System.Data.DataColumn("Expr1", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnExpr1)
            Me.columnClientId = New Global.System.Data.DataColumn("ClientId", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnClientId)
            Me.columnDescription = New Global.System.Data.DataColumn("Description", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDescription)
            Me.columnMake = New Global.System.Data.DataColumn("Make", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMake)
            Me.columnModel = New Global.System.Data.DataColumn("Model", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnModel)
            Me.columnregNo = New Global.System.Data.DataColumn("regNo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnregNo)
            Me.columnClientCarsId = New Global.System.Data.DataColumn("ClientCarsId", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnClientCarsId)
            ' DateAvailable and DateWithdrawn are Date columns that accept DBNull. A car with no
            ' withdrawal date reads as DBNull.Value through the indexer, not as a Date, so test
            ' for it before casting.
            Me.columnDateAvailable = New Global.System.Data.DataColumn("DateAvailable", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDateAvailable)
            Me.columnDateWithdrawn = New Global.System.Data.DataColumn("DateWithdrawn", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDateWithdrawn)
            Me.columnRecordType = New Global.System.Data.DataColumn("RecordType", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRecordType)
            Me.columnReplacingRegNo = New Global.System.Data.DataColumn("ReplacingRegNo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnReplacingRegNo)
        End Sub

        ''' <summary>
        ''' For Each over the table yields its Rows as Object, in row order, including rows marked
        ''' Deleted until AcceptChanges.
        ''' </summary>
        Public Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        ''' <summary>
        ''' Makes each row this table builds, through NewRow or a fill, a CarsRow. GetRowType below
        ''' must name the same class.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New CarsRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(CarsRow)
        End Function
    End Class

    ''' <summary>
    ''' CarsRow adds no typed properties, so its values are read and written through the DataRow
    ''' indexer by column name or column object.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerStepThrough()> _
    Public Class CarsRow
        Inherits Global.System.Data.DataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub
    End Class

    ''' <summary>
    ''' The row and action are fixed when the arguments are constructed and can only be read
    ''' afterwards, through Row and Action.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerStepThrough()> _
    Public Class CarsRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As CarsRow

        Private eventAction As Global.System.Data.DataRowAction

        ''' <summary>
        ''' Both arguments are stored as given, with no check. The action is the DataRowAction, such
        ''' as Add, Change or Delete, that the event reports.
        ''' </summary>
        Public Sub New(ByVal row As CarsRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As CarsRow
            Get
                Return Me.eventRow
            End Get
        End Property

        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class

    <Global.System.Diagnostics.DebuggerStepThrough()> _
    Partial Public Class ClientStatusDataTable
        Inherits Global.System.Data.DataTable

        Private columnClientId As Global.System.Data.DataColumn

        Private columnP11dStatus As Global.System.Data.DataColumn

        Private columnP9dClient As Global.System.Data.DataColumn

        ''' <summary>
        ''' Builds the three columns in the order ClientId, P11dStatus, P9dClient, keeping each in
        ''' its field for the Friend accessors the typed row uses.
        ''' </summary>
        Friend Sub New()
            MyBase.New("ClientStatus")
            Me.columnClientId = New Global.System.Data.DataColumn("ClientId", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnClientId)
            Me.columnP11dStatus = New Global.System.Data.DataColumn("P11dStatus", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnP11dStatus)
            Me.columnP9dClient = New Global.System.Data.DataColumn("P9dClient", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnP9dClient)
            ' The True flag makes ClientId the primary key, which has three effects. Each client
            ' has one status row at most, and a second row with the same id throws
            ' ConstraintException. ClientId rejects DBNull, and FindByClientId relies on this key.
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("ClientStatusKey1", New Global.System.Data.DataColumn() {Me.columnClientId}, True))
        End Sub

        Friend ReadOnly Property ClientIdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnClientId
            End Get
        End Property

        Friend ReadOnly Property P11dStatusColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnP11dStatus
            End Get
        End Property

        Friend ReadOnly Property P9dClientColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnP9dClient
            End Get
        End Property

        ''' <summary>
        ''' The cast holds because NewRow builds through NewRowFromBuilder. The new row stays
        ''' detached until it is added to Rows, and until then FindByClientId will not return it.
        ''' </summary>
        Public Function NewClientStatusRow() As ClientStatusRow
            Return CType(Me.NewRow, ClientStatusRow)
        End Function

        ''' <summary>
        ''' Returns Nothing when no row has the id, for example FindByClientId(42) on an empty
        ''' table. Callers must test for Nothing before reading P11dStatus or P9dClient.
        ''' </summary>
        Public Function FindByClientId(ByVal ClientId As Integer) As ClientStatusRow
            Return CType(Me.Rows.Find(New Object() {ClientId}), ClientStatusRow)
        End Function

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New ClientStatusRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(ClientStatusRow)
        End Function
    End Class

    <Global.System.Diagnostics.DebuggerStepThrough()> _
    Public Class ClientStatusRow
        Inherits Global.System.Data.DataRow

        ''' <summary>
        ''' A cached reference to the owning table. Each property uses it to reach its column object
        ''' without casting Table again.
        ''' </summary>
        Private tableClientStatus As ClientStatusDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            ' The DataRowBuilder has already attached the row to its table when the base
            ' constructor returns. The cast relies on the row being built by
            ' ClientStatusDataTable's NewRowFromBuilder; a row built by another table would fail
            ' here.
            Me.tableClientStatus = CType(Me.Table, ClientStatusDataTable)
        End Sub

        ''' <summary>
        ''' Unlike P9dClient, this getter has no DBNull guard. On a detached row whose ClientId was
        ''' never set, the cast throws a plain InvalidCastException. Once the row is in the table,
        ''' the key keeps the value non-null.
        ''' </summary>
        Public Property ClientId() As Integer
            Get
                Return CType(Me(Me.tableClientStatus.ClientIdColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableClientStatus.ClientIdColumn) = value
            End Set
        End Property

        ' A status never set reads as Nothing (the schema's null value), as GetP11dStatus expects.
        Public Property P11dStatus() As String
            Get
                If Me.IsNull(Me.tableClientStatus.P11dStatusColumn) Then Return Nothing
                Return CType(Me(Me.tableClientStatus.P11dStatusColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableClientStatus.P11dStatusColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' P9dClient has no default, so reading it where the value is DBNull throws
        ''' StrongTypingException. Test IsNull on P9dClientColumn first when the source may leave it
        ''' empty.
        ''' </summary>
        Public Property P9dClient() As Boolean
            Get
                Try
                    Return CType(Me(Me.tableClientStatus.P9dClientColumn), Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableClientStatus.P9dClientColumn) = value
            End Set
        End Property
    End Class

    ' The clients the tree shows (CentralDb's ClientData rows, filled by FillClientDataSet).
    <Global.System.Diagnostics.DebuggerStepThrough()> _
    Partial Public Class ClientDataTable
        Inherits Global.System.Data.DataTable

        ''' <summary>
        ''' Eight columns and no key, so several rows may share a ClientID and Rows.Find cannot be
        ''' used. Inital and SurName keep those exact spellings, because they are the names row
        ''' values are matched on.
        ''' </summary>
        Friend Sub New()
            MyBase.New("Client")
            MyBase.Columns.Add(New Global.System.Data.DataColumn("ClientID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element))
            MyBase.Columns.Add(New Global.System.Data.DataColumn("ClientType", GetType(String), Nothing, Global.System.Data.MappingType.Element))
            MyBase.Columns.Add(New Global.System.Data.DataColumn("EmployerID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element))
            MyBase.Columns.Add(New Global.System.Data.DataColumn("BusName", GetType(String), Nothing, Global.System.Data.MappingType.Element))
            MyBase.Columns.Add(New Global.System.Data.DataColumn("Title", GetType(String), Nothing, Global.System.Data.MappingType.Element))
            MyBase.Columns.Add(New Global.System.Data.DataColumn("FirstName", GetType(String), Nothing, Global.System.Data.MappingType.Element))
            MyBase.Columns.Add(New Global.System.Data.DataColumn("Inital", GetType(String), Nothing, Global.System.Data.MappingType.Element))
            MyBase.Columns.Add(New Global.System.Data.DataColumn("SurName", GetType(String), Nothing, Global.System.Data.MappingType.Element))
        End Sub

        ''' <summary>
        ''' Each row this table builds is a ClientRow, and GetRowType below must report the same
        ''' type.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New ClientRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(ClientRow)
        End Function
    End Class

    ''' <summary>
    ''' ClientRow has no typed accessors, so its values go through the indexer by name, for example
    ''' row("BusName").
    ''' </summary>
    <Global.System.Diagnostics.DebuggerStepThrough()> _
    Public Class ClientRow
        Inherits Global.System.Data.DataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub
    End Class

    <Global.System.Diagnostics.DebuggerStepThrough()> _
    Partial Public Class GeneralDataTable
        Inherits Global.System.Data.DataTable

        ''' <summary>
        ''' InitClass runs here so the columns exist before any row is made. Like the other benefit
        ''' tables below, General has no primary key, so its rows are reached only by scanning or
        ''' filtering.
        ''' </summary>
        Friend Sub New()
            MyBase.New("General")
            Me.InitClass()
        End Sub

        Private Sub InitClass()
            MyBase.Columns.Add(New Global.System.Data.DataColumn("AmountGood", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element))
            MyBase.Columns.Add(New Global.System.Data.DataColumn("BenefitDescription", GetType(String), Nothing, Global.System.Data.MappingType.Element))
            MyBase.Columns.Add(New Global.System.Data.DataColumn("BenefitID", GetType(String), Nothing, Global.System.Data.MappingType.Element))
            MyBase.Columns.Add(New Global.System.Data.DataColumn("ClientID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element))
            MyBase.Columns.Add(New Global.System.Data.DataColumn("Cost", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element))
            MyBase.Columns.Add(New Global.System.Data.DataColumn("DescriptionText", GetType(String), Nothing, Global.System.Data.MappingType.Element))
            MyBase.Columns.Add(New Global.System.Data.DataColumn("Reference", GetType(Integer), Nothing, Global.System.Data.MappingType.Element))
            MyBase.Columns.Add(New Global.System.Data.DataColumn("Total", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element))
            ' YesNo is Boolean, but when it is DBNull the indexer returns DBNull.Value rather than
            ' False.
            MyBase.Columns.Add(New Global.System.Data.DataColumn("YesNo", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element))
        End Sub
    End Class

    <Global.System.Diagnostics.DebuggerStepThrough()> _
    Partial Public Class LoansDataTable
        Inherits Global.System.Data.DataTable

        ''' <summary>
        ''' Thirteen columns, added by InitClass in the order listed there. Code that reads by
        ''' ordinal depends on that order.
        ''' </summary>
        Friend Sub New()
            MyBase.New("Loans")
            Me.InitClass()
        End Sub

        Private Sub InitClass()
            MyBase.Columns.Add(New Global.System.Data.DataColumn("CashEquivalent", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element))
            MyBase.Columns.Add(New Global.System.Data.DataColumn("ClientID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element))
            ' DateDischarged and DateMade are Date columns that accept DBNull, so test for DBNull
            ' before casting either of them to Date.
            MyBase.Columns.Add(New Global.System.Data.DataColumn("DateDischarged", GetType(Date), Nothing, Global.System.Data.MappingType.Element))
            MyBase.Columns.Add(New Global.System.Data.DataColumn("DateMade", GetType(Date), Nothing, Global.System.Data.MappingType.Element))
            MyBase.Columns.Add(New Global.System.Data.DataColumn("InterestPaid", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element))
            MyBase.Columns.Add(New Global.System.Data.DataColumn("JointBorrowers", GetType(Integer), Nothing, Global.System.Data.MappingType.Element))
            MyBase.Columns.Add(New Global.System.Data.DataColumn("LoanID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element))
            MyBase.Columns.Add(New Global.System.Data.DataColumn("LoanType", GetType(String), Nothing, Global.System.Data.MappingType.Element))
            MyBase.Columns.Add(New Global.System.Data.DataColumn("MaximumOutstanding", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element))
            MyBase.Columns.Add(New Global.System.Data.DataColumn("Notes", GetType(String), Nothing, Global.System.Data.MappingType.Element))
            MyBase.Columns.Add(New Global.System.Data.DataColumn("OutstandingDischarged", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element))
            MyBase.Columns.Add(New Global.System.Data.DataColumn("OutstandingMade", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element))
            MyBase.Columns.Add(New Global.System.Data.DataColumn("Reference", GetType(Integer), Nothing, Global.System.Data.MappingType.Element))
        End Sub
    End Class

    <Global.System.Diagnostics.DebuggerStepThrough()> _
    Partial Public Class AccommodationRecordsDataTable
        Inherits Global.System.Data.DataTable

        ''' <summary>
        ''' Thirteen columns. CashEquivalent is added last, after ToDate, so its ordinal is 12 and
        ''' not beside the other money columns.
        ''' </summary>
        Friend Sub New()
            MyBase.New("AccommodationRecords")
            Me.InitClass()
        End Sub

        Private Sub InitClass()
            MyBase.Columns.Add(New Global.System.Data.DataColumn("AccommodationCost", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element))
            MyBase.Columns.Add(New Global.System.Data.DataColumn("AnnualValue", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element))
            MyBase.Columns.Add(New Global.System.Data.DataColumn("ClientID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element))
            MyBase.Columns.Add(New Global.System.Data.DataColumn("Description", GetType(String), Nothing, Global.System.Data.MappingType.Element))
            MyBase.Columns.Add(New Global.System.Data.DataColumn("EmployerRentPaid", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element))
            MyBase.Columns.Add(New Global.System.Data.DataColumn("FromDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element))
            MyBase.Columns.Add(New Global.System.Data.DataColumn("MadeGood", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element))
            MyBase.Columns.Add(New Global.System.Data.DataColumn("PaymentsMadeToCost", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element))
            MyBase.Columns.Add(New Global.System.Data.DataColumn("PropertyAddress", GetType(String), Nothing, Global.System.Data.MappingType.Element))
            MyBase.Columns.Add(New Global.System.Data.DataColumn("Reference", GetType(Integer), Nothing, Global.System.Data.MappingType.Element))
            MyBase.Columns.Add(New Global.System.Data.DataColumn("RentpaidByEmployee", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element))
            MyBase.Columns.Add(New Global.System.Data.DataColumn("ToDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element))
            MyBase.Columns.Add(New Global.System.Data.DataColumn("CashEquivalent", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element))
        End Sub
    End Class

    <Global.System.Diagnostics.DebuggerStepThrough()> _
    Partial Public Class RelocationDataTable
        Inherits Global.System.Data.DataTable

        ''' <summary>
        ''' Seven columns. This table spells its client column ClientId, as Cars and ClientStatus
        ''' do, while General, Loans and AccommodationRecords use ClientID. Column lookup by name
        ''' falls back to a case-insensitive match when no exact match exists, so row("ClientID")
        ''' still finds this column.
        ''' </summary>
        Friend Sub New()
            MyBase.New("Relocation")
            Me.InitClass()
        End Sub

        Private Sub InitClass()
            MyBase.Columns.Add(New Global.System.Data.DataColumn("ClientId", GetType(Integer), Nothing, Global.System.Data.MappingType.Element))
            MyBase.Columns.Add(New Global.System.Data.DataColumn("CostAccommodation", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element))
            MyBase.Columns.Add(New Global.System.Data.DataColumn("CostEmployee", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element))
            MyBase.Columns.Add(New Global.System.Data.DataColumn("CostEmployer", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element))
            MyBase.Columns.Add(New Global.System.Data.DataColumn("GrossExpense", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element))
            MyBase.Columns.Add(New Global.System.Data.DataColumn("QualifyingExpenses", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element))
            MyBase.Columns.Add(New Global.System.Data.DataColumn("Reference", GetType(Integer), Nothing, Global.System.Data.MappingType.Element))
        End Sub
    End Class

    <Global.System.Diagnostics.DebuggerStepThrough()> _
    Partial Public Class BusinessCarsDataTable
        Inherits Global.System.Data.DataTable

        ''' <summary>
        ''' Fourteen columns. BusinessCars has a carsId column like the Cars table, but no
        ''' DataRelation or constraint links the two tables. So a BusinessCars row may name a carsId
        ''' that Cars does not hold.
        ''' </summary>
        Friend Sub New()
            MyBase.New("BusinessCars")
            Me.InitClass()
        End Sub

        Private Sub InitClass()
            MyBase.Columns.Add(New Global.System.Data.DataColumn("BusinessId", GetType(Integer), Nothing, Global.System.Data.MappingType.Element))
            MyBase.Columns.Add(New Global.System.Data.DataColumn("carsId", GetType(Integer), Nothing, Global.System.Data.MappingType.Element))
            MyBase.Columns.Add(New Global.System.Data.DataColumn("co2Emmission", GetType(Integer), Nothing, Global.System.Data.MappingType.Element))
            MyBase.Columns.Add(New Global.System.Data.DataColumn("DateAvailableFrom", GetType(Date), Nothing, Global.System.Data.MappingType.Element))
            MyBase.Columns.Add(New Global.System.Data.DataColumn("DateAvailableTo", GetType(Date), Nothing, Global.System.Data.MappingType.Element))
            MyBase.Columns.Add(New Global.System.Data.DataColumn("DateFirstRegistered", GetType(Date), Nothing, Global.System.Data.MappingType.Element))
            MyBase.Columns.Add(New Global.System.Data.DataColumn("Description", GetType(String), Nothing, Global.System.Data.MappingType.Element))
            MyBase.Columns.Add(New Global.System.Data.DataColumn("EngineSize", GetType(Integer), Nothing, Global.System.Data.MappingType.Element))
            MyBase.Columns.Add(New Global.System.Data.DataColumn("FuelType", GetType(String), Nothing, Global.System.Data.MappingType.Element))
            MyBase.Columns.Add(New Global.System.Data.DataColumn("Make", GetType(String), Nothing, Global.System.Data.MappingType.Element))
            MyBase.Columns.Add(New Global.System.Data.DataColumn("Model", GetType(String), Nothing, Global.System.Data.MappingType.Element))
            ' PriceAccessories and PriceNew are Decimal, so amounts are stored exactly, without
            ' the binary rounding a Double column would bring.
            MyBase.Columns.Add(New Global.System.Data.DataColumn("PriceAccessories", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element))
            MyBase.Columns.Add(New Global.System.Data.DataColumn("PriceNew", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element))
            MyBase.Columns.Add(New Global.System.Data.DataColumn("regNo", GetType(String), Nothing, Global.System.Data.MappingType.Element))
        End Sub
    End Class

End Class
