' Holds a typed table of report records, one row per record, and its matching row class.
' CarsReportDataTable builds its columns and ReportId key in InitClass, keeps each DataColumn in a
' field, and InitVars looks them up again by name after cloning. CarsReportRow reads and writes
' through those column objects, and its getters turn a DBNull cast failure into
' StrongTypingException. Rows come from NewRowFromBuilder, whose constructor keeps a reference to
' the owning table. Base row events are re-raised as typed events after the base handler runs.
Partial Public Class NewDataSet
    Inherits DataSet
    
    Partial Public Class CarsReportDataTable
        Inherits DataTable
        Implements System.Collections.IEnumerable
        
        ''' <summary>
        ''' Each column field holds the DataColumn object that InitClass creates or InitVars finds
        ''' by name; row properties index by these objects rather than by name, so the fields must
        ''' point at columns of this very table instance.
        ''' </summary>
        Private columnReportId As DataColumn
        
        Private columnClientId As DataColumn
        
        Private columnTaxYear As DataColumn
        
        Private columnEmployersName As DataColumn
        
        Private columnEmployeesName As DataColumn
        
        Private columnIsDirector As DataColumn
        
        Private columnPAYETaxRef As DataColumn
        
        Private columnWorksNo As DataColumn
        
        Private columnNINo As DataColumn
        
        Private columnC1Make As DataColumn
        
        Private columnC1DateReg As DataColumn
        
        Private columnC1AvailFrom As DataColumn
        
        Private columnC1AvailTo As DataColumn
        
        Private columnC1CO2Emission As DataColumn
        
        Private columnc1NoApprovedCO2 As DataColumn
        
        Private columnC1EngineSize As DataColumn
        
        Private columnC1Fuel As DataColumn
        
        Private columnc1ListPrice As DataColumn
        
        Private columnc1AccessoriesAtPurchase As DataColumn
        
        Private columnc1AccessoriesAdded As DataColumn
        
        Private columnc1CapitalContributions As DataColumn
        
        Private columnc1PaidByEmployee As DataColumn
        
        Private columnc1CashEquiv As DataColumn
        
        Private columnc1FuelCashEquiv As DataColumn
        
        ''' <summary>
        ''' The Friend column properties let CarsReportRow reach the cached columns; they return
        ''' whatever the field holds at that time.
        ''' </summary>
        Friend ReadOnly Property C1MakeColumn() As DataColumn
            Get
                Return Me.columnC1Make
            End Get
        End Property
        
        Friend ReadOnly Property C1DateRegColumn() As DataColumn
            Get
                Return Me.columnC1DateReg
            End Get
        End Property
        
        Friend ReadOnly Property C1AvailFromColumn() As DataColumn
            Get
                Return Me.columnC1AvailFrom
            End Get
        End Property
        
        Friend ReadOnly Property C1AvailToColumn() As DataColumn
            Get
                Return Me.columnC1AvailTo
            End Get
        End Property
        
        Friend ReadOnly Property C1CO2EmissionColumn() As DataColumn
            Get
                Return Me.columnC1CO2Emission
            End Get
        End Property
        
        Friend ReadOnly Property c1NoApprovedCO2Column() As DataColumn
            Get
                Return Me.columnc1NoApprovedCO2
            End Get
        End Property
        
        Friend ReadOnly Property C1EngineSizeColumn() As DataColumn
            Get
                Return Me.columnC1EngineSize
            End Get
        End Property
        
        Friend ReadOnly Property C1FuelColumn() As DataColumn
            Get
                Return Me.columnC1Fuel
            End Get
        End Property
        
        Friend ReadOnly Property c1ListPriceColumn() As DataColumn
            Get
                Return Me.columnc1ListPrice
            End Get
        End Property
        
        Friend ReadOnly Property c1AccessoriesAtPurchaseColumn() As DataColumn
            Get
                Return Me.columnc1AccessoriesAtPurchase
            End Get
        End Property
        
        Friend ReadOnly Property c1AccessoriesAddedColumn() As DataColumn
            Get
                Return Me.columnc1AccessoriesAdded
            End Get
        End Property
        
        Friend ReadOnly Property c1CapitalContributionsColumn() As DataColumn
            Get
                Return Me.columnc1CapitalContributions
            End Get
        End Property
        
        Friend ReadOnly Property c1PaidByEmployeeColumn() As DataColumn
            Get
                Return Me.columnc1PaidByEmployee
            End Get
        End Property
        
        Friend ReadOnly Property c1CashEquivColumn() As DataColumn
            Get
                Return Me.columnc1CashEquiv
            End Get
        End Property
        
        Friend ReadOnly Property c1FuelCashEquivColumn() As DataColumn
            Get
                Return Me.columnc1FuelCashEquiv
            End Get
        End Property
        
        ''' <summary>
        ''' Rows(index) throws for an index outside 0 to Count-1; the cast succeeds because rows
        ''' built by this table come from NewRowFromBuilder as CarsReportRow.
        ''' </summary>
        Public Default ReadOnly Property Item(ByVal index As Integer) As CarsReportRow
            Get
                Return CType(Me.Rows(index),CarsReportRow)
            End Get
        End Property
        
        ''' <summary>
        ''' These typed events are raised from the OnRow* overrides below, only when a handler is
        ''' attached, and always after the base DataTable event for the same change.
        ''' </summary>
        Public Event CarsReportRowChanged As CarsReportRowChangeEventHandler
        
        Public Event CarsReportRowChanging As CarsReportRowChangeEventHandler
        
        Public Event CarsReportRowDeleted As CarsReportRowChangeEventHandler
        
        Public Event CarsReportRowDeleting As CarsReportRowChangeEventHandler
        
        ''' <summary>
        ''' The row should come from NewCarsReportRow on this table; Rows.Add rejects a row that
        ''' already belongs to a table and throws a ConstraintException if its ReportId duplicates
        ''' an existing key.
        ''' </summary>
        Public Overloads Sub AddCarsReportRow(ByVal row As CarsReportRow)
            Me.Rows.Add(row)
        End Sub
        
        ''' <summary>
        ''' Builds, fills and attaches a row in one call and returns it, so the caller can read the
        ''' ReportId it was given.
        ''' </summary>
        Public Overloads Function AddCarsReportRow( _
                    ByVal ClientId As Integer,  _
                    ByVal TaxYear As Integer,  _
                    ByVal EmployersName As String,  _
                    ByVal EmployeesName As String,  _
                    ByVal IsDirector As Boolean,  _
                    ByVal PAYETaxRef As String,  _
                    ByVal WorksNo As String,  _
                    ByVal NINo As String,  _
                    ByVal C1Make As String,  _
                    ByVal C1DateReg As Date,  _
                    ByVal C1AvailFrom As Date,  _
                    ByVal C1AvailTo As Date,  _
                    ByVal C1CO2Emission As Integer,  _
                    ByVal c1NoApprovedCO2 As Boolean,  _
                    ByVal C1EngineSize As Integer,  _
                    ByVal C1Fuel As String,  _
                    ByVal c1ListPrice As Decimal,  _
                    ByVal c1AccessoriesAtPurchase As Decimal,  _
                    ByVal c1AccessoriesAdded As Decimal,  _
                    ByVal c1CapitalContributions As Decimal,  _
                    ByVal c1PaidByEmployee As Decimal,  _
                    ByVal c1CashEquiv As Decimal,  _
                    ByVal c1FuelCashEquiv As Decimal) As CarsReportRow
            ' NewRow goes through NewRowFromBuilder and assigns the next auto-increment ReportId
            ' before any values are copied in.
            Dim rowCarsReportRow As CarsReportRow = CType(Me.NewRow(),CarsReportRow)
            ' Values must follow the column order added in InitClass. The leading Nothing is for
            ' ReportId, so ItemArray leaves the auto-assigned key in place. With the default seed
            ' 0 and step 1, a table that already holds ReportIds 0 and 1 gives this row 2.
            Dim columnValuesArray() As Object = New Object() {Nothing, ClientId, TaxYear, EmployersName, EmployeesName, IsDirector, PAYETaxRef, WorksNo, NINo, C1Make, C1DateReg, C1AvailFrom, C1AvailTo, C1CO2Emission, c1NoApprovedCO2, C1EngineSize, C1Fuel, c1ListPrice, c1AccessoriesAtPurchase, c1AccessoriesAdded, c1CapitalContributions, c1PaidByEmployee, c1CashEquiv, c1FuelCashEquiv}
            ' Assigning ItemArray converts and checks every value at once; a string over 50
            ' characters in a limited column, such as EmployersName, throws here before the row is
            ' added.
            rowCarsReportRow.ItemArray = columnValuesArray
            ' The row becomes part of the table only here; this raises the Changing and Changed
            ' events with the Add action.
            Me.Rows.Add(rowCarsReportRow)
            Return rowCarsReportRow
        End Function
        
        ''' <summary>
        ''' Rows.Find needs a primary key, which the UniqueConstraint in InitClass sets on ReportId;
        ''' it returns Nothing when no row matches, and CType passes Nothing through.
        ''' </summary>
        Public Function FindByReportId(ByVal ReportId As Integer) As CarsReportRow
            Return CType(Me.Rows.Find(New Object() {ReportId}),CarsReportRow)
        End Function
        
        ''' <summary>
        ''' Lets For Each run over the table itself; it yields the rows in Rows order, each typed as
        ''' DataRow, which can be cast to CarsReportRow.
        ''' </summary>
        Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        ''' <summary>
        ''' The base Clone copies the schema into a new instance made by CreateInstance, with new
        ''' DataColumn objects; InitVars must then rebind the fields, or the clone's rows would
        ''' index with the source table's columns.
        ''' </summary>
        Public Overrides Function Clone() As DataTable
            Dim cln As CarsReportDataTable = CType(MyBase.Clone,CarsReportDataTable)
            cln.InitVars
            Return cln
        End Function
        
        ''' <summary>
        ''' Base cloning and copying call this, so the copy is a CarsReportDataTable and the CType
        ''' in Clone succeeds.
        ''' </summary>
        Protected Overrides Function CreateInstance() As DataTable
            Return New CarsReportDataTable
        End Function
        
        ''' <summary>
        ''' Rebinds every column field by name on an existing schema; the names must match those
        ''' given in InitClass, because a name that is not found leaves the field as Nothing.
        ''' </summary>
        Friend Sub InitVars()
            Me.columnReportId = Me.Columns("ReportId")
            Me.columnClientId = Me.Columns("ClientId")
            Me.columnTaxYear = Me.Columns("TaxYear")
            Me.columnEmployersName = Me.Columns("EmployersName")
            Me.columnEmployeesName = Me.Columns("EmployeesName")
            Me.columnIsDirector = Me.Columns("IsDirector")
            Me.columnPAYETaxRef = Me.Columns("PAYETaxRef")
            Me.columnWorksNo = Me.Columns("WorksNo")
            Me.columnNINo = Me.Columns("NINo")
            Me.columnC1Make = Me.Columns("C1Make")
            Me.columnC1DateReg = Me.Columns("C1DateReg")
            Me.columnC1AvailFrom = Me.Columns("C1AvailFrom")
            Me.columnC1AvailTo = Me.Columns("C1AvailTo")
            Me.columnC1CO2Emission = Me.Columns("C1CO2Emission")
            Me.columnc1NoApprovedCO2 = Me.Columns("c1NoApprovedCO2")
            Me.columnC1EngineSize = Me.Columns("C1EngineSize")
            Me.columnC1Fuel = Me.Columns("C1Fuel")
            Me.columnc1ListPrice = Me.Columns("c1ListPrice")
            Me.columnc1AccessoriesAtPurchase = Me.Columns("c1AccessoriesAtPurchase")
            Me.columnc1AccessoriesAdded = Me.Columns("c1AccessoriesAdded")
            Me.columnc1CapitalContributions = Me.Columns("c1CapitalContributions")
            Me.columnc1PaidByEmployee = Me.Columns("c1PaidByEmployee")
            Me.columnc1CashEquiv = Me.Columns("c1CashEquiv")
            Me.columnc1FuelCashEquiv = Me.Columns("c1FuelCashEquiv")
        End Sub
        
        ''' <summary>
        ''' Defines the schema on a new table. The order of Columns.Add sets the ordinal positions
        ''' that the value array in AddCarsReportRow depends on.
        ''' </summary>
        Private Sub InitClass()
            Me.columnReportId = New DataColumn("ReportId", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnReportId)
            Me.columnClientId = New DataColumn("ClientId", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnClientId)
            Me.columnTaxYear = New DataColumn("TaxYear", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnTaxYear)
            Me.columnEmployersName = New DataColumn("EmployersName", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnEmployersName)
            Me.columnEmployeesName = New DataColumn("EmployeesName", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnEmployeesName)
            Me.columnIsDirector = New DataColumn("IsDirector", GetType(Boolean), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnIsDirector)
            Me.columnPAYETaxRef = New DataColumn("PAYETaxRef", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnPAYETaxRef)
            Me.columnWorksNo = New DataColumn("WorksNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnWorksNo)
            Me.columnNINo = New DataColumn("NINo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnNINo)
            Me.columnC1Make = New DataColumn("C1Make", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnC1Make)
            Me.columnC1DateReg = New DataColumn("C1DateReg", GetType(System.DateTime), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnC1DateReg)
            Me.columnC1AvailFrom = New DataColumn("C1AvailFrom", GetType(System.DateTime), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnC1AvailFrom)
            Me.columnC1AvailTo = New DataColumn("C1AvailTo", GetType(System.DateTime), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnC1AvailTo)
            Me.columnC1CO2Emission = New DataColumn("C1CO2Emission", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnC1CO2Emission)
            Me.columnc1NoApprovedCO2 = New DataColumn("c1NoApprovedCO2", GetType(Boolean), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnc1NoApprovedCO2)
            Me.columnC1EngineSize = New DataColumn("C1EngineSize", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnC1EngineSize)
            Me.columnC1Fuel = New DataColumn("C1Fuel", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnC1Fuel)
            Me.columnc1ListPrice = New DataColumn("c1ListPrice", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnc1ListPrice)
            Me.columnc1AccessoriesAtPurchase = New DataColumn("c1AccessoriesAtPurchase", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnc1AccessoriesAtPurchase)
            Me.columnc1AccessoriesAdded = New DataColumn("c1AccessoriesAdded", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnc1AccessoriesAdded)
            Me.columnc1CapitalContributions = New DataColumn("c1CapitalContributions", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnc1CapitalContributions)
            Me.columnc1PaidByEmployee = New DataColumn("c1PaidByEmployee", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnc1PaidByEmployee)
            Me.columnc1CashEquiv = New DataColumn("c1CashEquiv", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnc1CashEquiv)
            Me.columnc1FuelCashEquiv = New DataColumn("c1FuelCashEquiv", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnc1FuelCashEquiv)
            ' The last argument, True, makes ReportId the table's PrimaryKey; FindByReportId
            ' depends on this.
            Me.Constraints.Add(New UniqueConstraint("Constraint1", New DataColumn() {Me.columnReportId}, true))
            ' ReportId is filled by the table on NewRow and may never hold DBNull, so the ReportId
            ' getter can cast without a DBNull guard.
            Me.columnReportId.AutoIncrement = true
            Me.columnReportId.AllowDBNull = false
            Me.columnReportId.Unique = true
            ' MaxLength applies to the seven string columns; assigning a longer string, for
            ' example a 51-character NINo, throws instead of cutting the value short.
            Me.columnEmployersName.MaxLength = 50
            Me.columnEmployeesName.MaxLength = 50
            Me.columnPAYETaxRef.MaxLength = 50
            Me.columnWorksNo.MaxLength = 50
            Me.columnNINo.MaxLength = 50
            Me.columnC1Make.MaxLength = 50
            Me.columnC1Fuel.MaxLength = 50
        End Sub
        
        ''' <summary>
        ''' Returns a detached row whose ReportId is already assigned; it counts as part of the
        ''' table only after AddCarsReportRow.
        ''' </summary>
        Public Function NewCarsReportRow() As CarsReportRow
            Return CType(Me.NewRow,CarsReportRow)
        End Function
        
        ''' <summary>
        ''' DataTable calls this for each new row, which makes every row this table creates a
        ''' CarsReportRow.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New CarsReportRow(builder)
        End Function
        
        ''' <summary>
        ''' Tells the base class which row type this table uses, so typed row arrays have the right
        ''' element type.
        ''' </summary>
        Protected Overrides Function GetRowType() As System.Type
            Return GetType(CarsReportRow)
        End Function
        
        ''' <summary>
        ''' Base first, so handlers on the plain RowChanged event run before the typed event;
        ''' CarsReportRowChangedEvent is the backing delegate VB creates for the event, and it is
        ''' Nothing when no handler is attached.
        ''' </summary>
        Protected Overrides Sub OnRowChanged(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.CarsReportRowChangedEvent) Is Nothing) Then
                RaiseEvent CarsReportRowChanged(Me, New CarsReportRowChangeEvent(CType(e.Row,CarsReportRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Runs before the change is committed; an exception thrown by a handler propagates out of
        ''' the edit or add that caused it.
        ''' </summary>
        Protected Overrides Sub OnRowChanging(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.CarsReportRowChangingEvent) Is Nothing) Then
                RaiseEvent CarsReportRowChanging(Me, New CarsReportRowChangeEvent(CType(e.Row,CarsReportRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Raised once the row is marked Deleted; that row's current values can no longer be read
        ''' through its typed properties.
        ''' </summary>
        Protected Overrides Sub OnRowDeleted(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.CarsReportRowDeletedEvent) Is Nothing) Then
                RaiseEvent CarsReportRowDeleted(Me, New CarsReportRowChangeEvent(CType(e.Row,CarsReportRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Raised before a row is marked deleted, while its values can still be read.
        ''' </summary>
        Protected Overrides Sub OnRowDeleting(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.CarsReportRowDeletingEvent) Is Nothing) Then
                RaiseEvent CarsReportRowDeleting(Me, New CarsReportRowChangeEvent(CType(e.Row,CarsReportRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Rows.Remove deletes the row and accepts the change at once, so no Deleted row remains in
        ''' the table to mark it for removal elsewhere.
        ''' </summary>
        Public Sub RemoveCarsReportRow(ByVal row As CarsReportRow)
            Me.Rows.Remove(row)
        End Sub
        
    End Class
    
    <System.Diagnostics.DebuggerStepThrough()>  _
    Partial Public Class CarsReportRow
        Inherits DataRow
        
        ''' <summary>
        ''' Keeps the owning table, set once in the constructor, so each property reaches its column
        ''' without casting Me.Table again.
        ''' </summary>
        Private tableCarsReport As CarsReportDataTable
        
        ''' <summary>
        ''' The base constructor attaches the row to the table named in the builder, so Me.Table is
        ''' already set when it is cast here.
        ''' </summary>
        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
            Me.tableCarsReport = CType(Me.Table,CarsReportDataTable)
        End Sub
        
        ''' <summary>
        ''' No DBNull guard here: InitClass makes ReportId non-null and auto-numbered, so a row made
        ''' by this table always has a value.
        ''' </summary>
        Public Property ReportId() As Integer
            Get
                Return CType(Me(Me.tableCarsReport.ReportIdColumn),Integer)
            End Get
            Set
                Me(Me.tableCarsReport.ReportIdColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Getter pattern used by every property below: CType on a DBNull value throws
        ''' InvalidCastException, which is rethrown as StrongTypingException with the original as
        ''' inner exception. Callers should check IsClientIdNull first. Each setter writes through
        ''' the row indexer, which raises the row change events when the row is attached.
        ''' </summary>
        Public Property ClientId() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableCarsReport.ClientIdColumn),Integer)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCarsReport.ClientIdColumn) = value
            End Set
        End Property
        
        Public Property TaxYear() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableCarsReport.TaxYearColumn),Integer)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCarsReport.TaxYearColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' DBNull cannot be cast to String either, so an unset name throws instead of giving
        ''' Nothing; the setter is limited to 50 characters by MaxLength.
        ''' </summary>
        Public Property EmployersName() As String
            Get
                Try 
                    Return CType(Me(Me.tableCarsReport.EmployersNameColumn),String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCarsReport.EmployersNameColumn) = value
            End Set
        End Property
        
        Public Property EmployeesName() As String
            Get
                Try 
                    Return CType(Me(Me.tableCarsReport.EmployeesNameColumn),String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCarsReport.EmployeesNameColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' An unset Boolean throws instead of reading as False, so False and unset stay distinct.
        ''' </summary>
        Public Property IsDirector() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableCarsReport.IsDirectorColumn),Boolean)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCarsReport.IsDirectorColumn) = value
            End Set
        End Property
        
        Public Property PAYETaxRef() As String
            Get
                Try 
                    Return CType(Me(Me.tableCarsReport.PAYETaxRefColumn),String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCarsReport.PAYETaxRefColumn) = value
            End Set
        End Property
        
        Public Property WorksNo() As String
            Get
                Try 
                    Return CType(Me(Me.tableCarsReport.WorksNoColumn),String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCarsReport.WorksNoColumn) = value
            End Set
        End Property
        
        Public Property NINo() As String
            Get
                Try 
                    Return CType(Me(Me.tableCarsReport.NINoColumn),String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCarsReport.NINoColumn) = value
            End Set
        End Property
        
        Public Property C1Make() As String
            Get
                Try 
                    Return CType(Me(Me.tableCarsReport.C1MakeColumn),String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCarsReport.C1MakeColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' The Date getters throw for DBNull instead of returning a default date.
        ''' </summary>
        Public Property C1DateReg() As Date
            Get
                Try 
                    Return CType(Me(Me.tableCarsReport.C1DateRegColumn),Date)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCarsReport.C1DateRegColumn) = value
            End Set
        End Property
        
        Public Property C1AvailFrom() As Date
            Get
                Try 
                    Return CType(Me(Me.tableCarsReport.C1AvailFromColumn),Date)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCarsReport.C1AvailFromColumn) = value
            End Set
        End Property
        
        Public Property C1AvailTo() As Date
            Get
                Try 
                    Return CType(Me(Me.tableCarsReport.C1AvailToColumn),Date)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCarsReport.C1AvailToColumn) = value
            End Set
        End Property
        
        Public Property C1CO2Emission() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableCarsReport.C1CO2EmissionColumn),Integer)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCarsReport.C1CO2EmissionColumn) = value
            End Set
        End Property
        
        Public Property c1NoApprovedCO2() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableCarsReport.c1NoApprovedCO2Column),Boolean)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCarsReport.c1NoApprovedCO2Column) = value
            End Set
        End Property
        
        Public Property C1EngineSize() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableCarsReport.C1EngineSizeColumn),Integer)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCarsReport.C1EngineSizeColumn) = value
            End Set
        End Property
        
        Public Property C1Fuel() As String
            Get
                Try 
                    Return CType(Me(Me.tableCarsReport.C1FuelColumn),String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCarsReport.C1FuelColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' The Decimal getters throw for DBNull instead of reading as 0, so an amount never entered
        ''' is not mistaken for zero.
        ''' </summary>
        Public Property c1ListPrice() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableCarsReport.c1ListPriceColumn),Decimal)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCarsReport.c1ListPriceColumn) = value
            End Set
        End Property
        
        Public Property c1AccessoriesAtPurchase() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableCarsReport.c1AccessoriesAtPurchaseColumn),Decimal)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCarsReport.c1AccessoriesAtPurchaseColumn) = value
            End Set
        End Property
        
        Public Property c1AccessoriesAdded() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableCarsReport.c1AccessoriesAddedColumn),Decimal)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCarsReport.c1AccessoriesAddedColumn) = value
            End Set
        End Property
        
        Public Property c1CapitalContributions() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableCarsReport.c1CapitalContributionsColumn),Decimal)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCarsReport.c1CapitalContributionsColumn) = value
            End Set
        End Property
        
        Public Property c1PaidByEmployee() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableCarsReport.c1PaidByEmployeeColumn),Decimal)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCarsReport.c1PaidByEmployeeColumn) = value
            End Set
        End Property
        
        Public Property c1CashEquiv() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableCarsReport.c1CashEquivColumn),Decimal)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCarsReport.c1CashEquivColumn) = value
            End Set
        End Property
        
        Public Property c1FuelCashEquiv() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableCarsReport.c1FuelCashEquivColumn),Decimal)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCarsReport.c1FuelCashEquivColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Each Is...Null and Set...Null pair tests or stores DBNull for one column, and the
        ''' matching getter throws StrongTypingException whenever the test returns True.
        ''' </summary>
        Public Function IsClientIdNull() As Boolean
            Return Me.IsNull(Me.tableCarsReport.ClientIdColumn)
        End Function
        
        ''' <summary>
        ''' After this call ClientId reads throw until a value is assigned again.
        ''' </summary>
        Public Sub SetClientIdNull()
            Me(Me.tableCarsReport.ClientIdColumn) = System.Convert.DBNull
        End Sub
        
        Public Function IsTaxYearNull() As Boolean
            Return Me.IsNull(Me.tableCarsReport.TaxYearColumn)
        End Function
        
        Public Sub SetTaxYearNull()
            Me(Me.tableCarsReport.TaxYearColumn) = System.Convert.DBNull
        End Sub
        
        Public Function IsEmployersNameNull() As Boolean
            Return Me.IsNull(Me.tableCarsReport.EmployersNameColumn)
        End Function
        
        Public Sub SetEmployersNameNull()
            Me(Me.tableCarsReport.EmployersNameColumn) = System.Convert.DBNull
        End Sub
        
        Public Function IsEmployeesNameNull() As Boolean
            Return Me.IsNull(Me.tableCarsReport.EmployeesNameColumn)
        End Function
        
        Public Sub SetEmployeesNameNull()
            Me(Me.tableCarsReport.EmployeesNameColumn) = System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Use before reading IsDirector, since DBNull there would make its getter throw.
        ''' </summary>
        Public Function IsIsDirectorNull() As Boolean
            Return Me.IsNull(Me.tableCarsReport.IsDirectorColumn)
        End Function
        
        Public Sub SetIsDirectorNull()
            Me(Me.tableCarsReport.IsDirectorColumn) = System.Convert.DBNull
        End Sub
        
        Public Function IsPAYETaxRefNull() As Boolean
            Return Me.IsNull(Me.tableCarsReport.PAYETaxRefColumn)
        End Function
        
        Public Sub SetPAYETaxRefNull()
            Me(Me.tableCarsReport.PAYETaxRefColumn) = System.Convert.DBNull
        End Sub
        
        Public Function IsWorksNoNull() As Boolean
            Return Me.IsNull(Me.tableCarsReport.WorksNoColumn)
        End Function
        
        Public Sub SetWorksNoNull()
            Me(Me.tableCarsReport.WorksNoColumn) = System.Convert.DBNull
        End Sub
        
        Public Function IsNINoNull() As Boolean
            Return Me.IsNull(Me.tableCarsReport.NINoColumn)
        End Function
        
        Public Sub SetNINoNull()
            Me(Me.tableCarsReport.NINoColumn) = System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Lets callers test C1Make for DBNull before the C1Make getter would throw.
        ''' </summary>
        Public Function IsC1MakeNull() As Boolean
            Return Me.IsNull(Me.tableCarsReport.C1MakeColumn)
        End Function
        
        ''' <summary>
        ''' Stores DBNull in C1Make, which is allowed because only ReportId is set to reject DBNull.
        ''' </summary>
        Public Sub SetC1MakeNull()
            Me(Me.tableCarsReport.C1MakeColumn) = System.Convert.DBNull
        End Sub
        
    End Class
    
End Class
