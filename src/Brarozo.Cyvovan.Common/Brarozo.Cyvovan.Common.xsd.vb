' Defines a typed DataSet with one table of per-row records. Each row mixes identity text, boolean
' flags, whole numbers, one Double, one Date and many Decimal figures. WS2DataTable builds its
' column schema and key rules in InitClass, then acts as the row factory, so every row it holds is
' a WS2Row. Each WS2Row keeps a reference to its table and reads and writes values through that
' table's column objects. Getters for nullable columns turn the InvalidCastException raised by
' DBNull into a StrongTypingException. The table's row-change overrides call the base DataTable
' handling and then re-raise each change as a typed event carrying the WS2Row.
Partial Public Class NewDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class WS2DataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        ''' <summary>
        ''' Builds the table schema. Columns are added in this order, which fixes each one's
        ''' ordinal, so moving a line changes index-based access and column order in output. Column
        ''' names that begin with a digit, such as "2ListPrice", get fields prefixed with "column_"
        ''' because a Visual Basic identifier cannot start with a digit. Constraints and length
        ''' limits are applied only after every column exists, because they refer to the column
        ''' fields set here.
        ''' </summary>
        Private Sub InitClass()
            ' Integer key column. It is made auto-increment, non-null and unique further down, and
            ' it is the only column used in the table's primary key.
            Me.columnws2Id = New Global.System.Data.DataColumn("ws2Id", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnws2Id)
            ' ClientId has no null rule, so rows may hold DBNull here, and reading it through the
            ' row property then throws StrongTypingException.
            Me.columnClientId = New Global.System.Data.DataColumn("ClientId", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnClientId)
            ' First of the free-text columns. Each one is given a MaxLength below, and a longer
            ' value is rejected when it is assigned.
            Me.columnEmployerName = New Global.System.Data.DataColumn("EmployerName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEmployerName)
            Me.columnEmployeeName = New Global.System.Data.DataColumn("EmployeeName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEmployeeName)
            Me.columnPAYETaxRef = New Global.System.Data.DataColumn("PAYETaxRef", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPAYETaxRef)
            Me.columnWorksNumber = New Global.System.Data.DataColumn("WorksNumber", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnWorksNumber)
            Me.columnNINo = New Global.System.Data.DataColumn("NINo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNINo)
            Me.columnCarMake = New Global.System.Data.DataColumn("CarMake", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCarMake)
            Me.columnCarModel = New Global.System.Data.DataColumn("CarModel", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCarModel)
            Me.columnFirstReg = New Global.System.Data.DataColumn("FirstReg", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFirstReg)
            Me.columnapprovedEmissions = New Global.System.Data.DataColumn("approvedEmissions", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnapprovedEmissions)
            ' Boolean columns such as this one allow DBNull, so a flag can be unset rather than
            ' False. Callers must tell those two states apart before reading the property.
            Me.columnbWholeYear = New Global.System.Data.DataColumn("bWholeYear", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnbWholeYear)
            ' AvailFrom, AvailTo and DaysUnavail are stored as strings, so the table does no date
            ' or number checks on them. Any parsing happens wherever they are consumed.
            Me.columnAvailFrom = New Global.System.Data.DataColumn("AvailFrom", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAvailFrom)
            Me.columnAvailTo = New Global.System.Data.DataColumn("AvailTo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAvailTo)
            Me.columnDaysUnavail = New Global.System.Data.DataColumn("DaysUnavail", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDaysUnavail)
            Me.columnbOnlyCar = New Global.System.Data.DataColumn("bOnlyCar", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnbOnlyCar)
            ' WSCount is a string column despite its name, so sorting or comparing on it is
            ' textual: "10" orders before "9".
            Me.columnWSCount = New Global.System.Data.DataColumn("WSCount", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnWSCount)
            ' Decimal columns keep exact base-10 values, so sums of these fields do not pick up
            ' the binary rounding that Double would.
            Me.column_2ListPrice = New Global.System.Data.DataColumn("2ListPrice", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column_2ListPrice)
            Me.column_2Accessories = New Global.System.Data.DataColumn("2Accessories", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column_2Accessories)
            Me.column_2A = New Global.System.Data.DataColumn("2A", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column_2A)
            Me.column_2B = New Global.System.Data.DataColumn("2B", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column_2B)
            Me.column_2C = New Global.System.Data.DataColumn("2C", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column_2C)
            Me.column_2D = New Global.System.Data.DataColumn("2D", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column_2D)
            Me.column_2E = New Global.System.Data.DataColumn("2E", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column_2E)
            Me.column_3FuelType = New Global.System.Data.DataColumn("3FuelType", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column_3FuelType)
            Me.column_4aF = New Global.System.Data.DataColumn("4aF", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column_4aF)
            Me.column_4aG1 = New Global.System.Data.DataColumn("4aG1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column_4aG1)
            Me.column_4aG2 = New Global.System.Data.DataColumn("4aG2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column_4aG2)
            Me.column_4aH1 = New Global.System.Data.DataColumn("4aH1", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column_4aH1)
            Me.column_4aH2 = New Global.System.Data.DataColumn("4aH2", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column_4aH2)
            Me.column_4aJ1 = New Global.System.Data.DataColumn("4aJ1", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column_4aJ1)
            Me.column_4aJ2 = New Global.System.Data.DataColumn("4aJ2", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column_4aJ2)
            ' 4ak is one of the few Integer columns. Assigning a fractional value to it through
            ' the DataRow indexer gets converted or rejected by the column, not stored as is.
            Me.column_4ak = New Global.System.Data.DataColumn("4ak", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column_4ak)
            ' 4aL is the only Double column. Arithmetic that combines it with the Decimal columns
            ' needs an explicit conversion in one direction or the other.
            Me.column_4aL = New Global.System.Data.DataColumn("4aL", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column_4aL)
            Me.column_4aM = New Global.System.Data.DataColumn("4aM", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column_4aM)
            Me.column_4aN = New Global.System.Data.DataColumn("4aN", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column_4aN)
            Me.column_4aP = New Global.System.Data.DataColumn("4aP", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column_4aP)
            Me.column_4aQ = New Global.System.Data.DataColumn("4aQ", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column_4aQ)
            Me.column_4bG1 = New Global.System.Data.DataColumn("4bG1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column_4bG1)
            Me.column_4bG2 = New Global.System.Data.DataColumn("4bG2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column_4bG2)
            Me.column_4bH1 = New Global.System.Data.DataColumn("4bH1", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column_4bH1)
            Me.column_4bH2 = New Global.System.Data.DataColumn("4bH2", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column_4bH2)
            Me.column_4bH3 = New Global.System.Data.DataColumn("4bH3", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column_4bH3)
            Me.column_4bJ1 = New Global.System.Data.DataColumn("4bJ1", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column_4bJ1)
            Me.column_4bJ2 = New Global.System.Data.DataColumn("4bJ2", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column_4bJ2)
            Me.column_4bJ3 = New Global.System.Data.DataColumn("4bJ3", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column_4bJ3)
            Me.column_4bQ = New Global.System.Data.DataColumn("4bQ", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column_4bQ)
            Me.column_4cQ1 = New Global.System.Data.DataColumn("4cQ1", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column_4cQ1)
            Me.column_4cQ2 = New Global.System.Data.DataColumn("4cQ2", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column_4cQ2)
            Me.column_4cQ3 = New Global.System.Data.DataColumn("4cQ3", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column_4cQ3)
            Me.column_5R = New Global.System.Data.DataColumn("5R", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column_5R)
            Me.column_5S = New Global.System.Data.DataColumn("5S", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column_5S)
            Me.column_5T = New Global.System.Data.DataColumn("5T", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column_5T)
            Me.column_5U = New Global.System.Data.DataColumn("5U", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column_5U)
            Me.columnbFuelPetrol = New Global.System.Data.DataColumn("bFuelPetrol", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnbFuelPetrol)
            Me.columnbFuelDiesel = New Global.System.Data.DataColumn("bFuelDiesel", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnbFuelDiesel)
            Me.columnengineCapacity = New Global.System.Data.DataColumn("engineCapacity", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnengineCapacity)
            Me.column_6V = New Global.System.Data.DataColumn("6V", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column_6V)
            Me.column_6W = New Global.System.Data.DataColumn("6W", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column_6W)
            Me.column_6X = New Global.System.Data.DataColumn("6X", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column_6X)
            ' 5aH is the only column besides the key that is marked non-null, at the end of this
            ' method. Because it has no default value, a new row must have 5aH assigned before
            ' Rows.Add, or the add fails with a NoNullAllowedException.
            Me.column_5aH = New Global.System.Data.DataColumn("5aH", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column_5aH)
            Me.column_5aM = New Global.System.Data.DataColumn("5aM", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column_5aM)
            Me.column_5aN = New Global.System.Data.DataColumn("5aN", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column_5aN)
            Me.column_5bH = New Global.System.Data.DataColumn("5bH", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column_5bH)
            Me.column_5bJ = New Global.System.Data.DataColumn("5bJ", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column_5bJ)
            Me.column_5bN = New Global.System.Data.DataColumn("5bN", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column_5bN)
            Me.column_5cN = New Global.System.Data.DataColumn("5cN", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column_5cN)
            Me.column_5N = New Global.System.Data.DataColumn("5N", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column_5N)
            Me.column_7R = New Global.System.Data.DataColumn("7R", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column_7R)
            ' 9Q and 9W are Integer columns like ClientId and carry no null rule, so they may hold
            ' DBNull.
            Me.column_9Q = New Global.System.Data.DataColumn("9Q", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column_9Q)
            Me.column_9W = New Global.System.Data.DataColumn("9W", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column_9W)
            ' DateFuelWithdrawn is the only column typed as Date. FirstReg, AvailFrom and AvailTo
            ' stay strings, so only this field gets date validation on assignment.
            Me.columnDateFuelWithdrawn = New Global.System.Data.DataColumn("DateFuelWithdrawn", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDateFuelWithdrawn)
            Me.column_9Z = New Global.System.Data.DataColumn("9Z", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column_9Z)
            Me.column_9V = New Global.System.Data.DataColumn("9V", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column_9V)
            ' FuelReinstated is a nullable Boolean, like the other flag columns.
            Me.columnFuelReinstated = New Global.System.Data.DataColumn("FuelReinstated", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFuelReinstated)
            Me.column_9Y = New Global.System.Data.DataColumn("9Y", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column_9Y)
            ' The last argument marks this unique constraint as the primary key. The table's
            ' PrimaryKey therefore becomes ws2Id, and Rows.Find can look rows up by that value.
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnws2Id}, true))
            ' With the default seed of 0 and step of 1, generated ids run 0, 1, 2 and so on. An
            ' explicit value assigned through the ws2Id setter still has to stay unique.
            Me.columnws2Id.AutoIncrement = true
            ' Together with the constraint above, this means every row must carry a distinct,
            ' non-null ws2Id. A duplicate fails with a ConstraintException when the row is added
            ' or changed.
            Me.columnws2Id.AllowDBNull = false
            Me.columnws2Id.Unique = true
            ' MaxLength is checked on assignment. Setting EmployerName to a 51-character string
            ' throws an ArgumentException, and the row keeps its old value.
            Me.columnEmployerName.MaxLength = 50
            Me.columnEmployeeName.MaxLength = 50
            Me.columnPAYETaxRef.MaxLength = 50
            Me.columnWorksNumber.MaxLength = 50
            Me.columnNINo.MaxLength = 50
            Me.columnCarMake.MaxLength = 50
            Me.columnCarModel.MaxLength = 50
            Me.columnFirstReg.MaxLength = 50
            ' approvedEmissions takes at most 10 characters, far less than the 50 allowed for the
            ' name and reference columns above.
            Me.columnapprovedEmissions.MaxLength = 10
            Me.columnAvailFrom.MaxLength = 50
            Me.columnAvailTo.MaxLength = 50
            Me.columnDaysUnavail.MaxLength = 50
            Me.columnWSCount.MaxLength = 50
            ' 3FuelType holds a single character, so assigning "PD" throws and only one-letter
            ' codes fit.
            Me.column_3FuelType.MaxLength = 1
            Me.column_4aF.MaxLength = 10
            ' The G1 and G2 columns of groups 4a and 4b take at most 4 characters each, so "12345"
            ' would be rejected.
            Me.column_4aG1.MaxLength = 4
            Me.column_4aG2.MaxLength = 4
            ' 4aM shares the 10-character limit of 4aF. The other numeric-looking codes are typed
            ' as Decimal instead.
            Me.column_4aM.MaxLength = 10
            Me.column_4bG1.MaxLength = 4
            Me.column_4bG2.MaxLength = 4
            ' 5aH is set non-null here, after it already exists. From this point every row added
            ' to the table must supply it.
            Me.column_5aH.AllowDBNull = false
        End Sub
        
        ''' <summary>
        ''' NewRow calls the overridden NewRowFromBuilder, so the object returned is always a WS2Row
        ''' and the cast cannot fail. The row is detached until it is passed to Rows.Add, and
        ''' constraints and required columns are only checked at that point.
        ''' </summary>
        Public Function NewWS2Row() As WS2Row
            Return CType(Me.NewRow,WS2Row)
        End Function
        
        ''' <summary>
        ''' Row factory used by DataTable for every row it creates, including rows loaded from data
        ''' or XML. This is what makes every row in the table a WS2Row.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New WS2Row(builder)
        End Function
        
        ''' <summary>
        ''' DataTable uses the row type when it creates typed row arrays, for example in Select
        ''' results, so those arrays hold WS2Row elements.
        ''' </summary>
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(WS2Row)
        End Function
        
        ''' <summary>
        ''' The base handler runs first, so plain RowChanged subscribers see the change before
        ''' WS2RowChanged subscribers. The cast holds because the factory above only produces
        ''' WS2Row.
        ''' </summary>
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent WS2RowChanged(Me, New WS2RowChangeEvent(CType(e.Row,WS2Row), e.Action))
        End Sub
        
        ''' <summary>
        ''' Raised before a proposed change takes effect, after the base RowChanging handling.
        ''' e.Action tells whether the row is being added, changed or committed.
        ''' </summary>
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent WS2RowChanging(Me, New WS2RowChangeEvent(CType(e.Row,WS2Row), e.Action))
        End Sub
        
        ''' <summary>
        ''' Relays the deletion as a typed event once the row is marked deleted. The row's current
        ''' values can no longer be read through its normal version at this stage.
        ''' </summary>
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent WS2RowDeleted(Me, New WS2RowChangeEvent(CType(e.Row,WS2Row), e.Action))
        End Sub
        
        ''' <summary>
        ''' Raised before deletion, while the row's values can still be read through the WS2Row
        ''' properties.
        ''' </summary>
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent WS2RowDeleting(Me, New WS2RowChangeEvent(CType(e.Row,WS2Row), e.Action))
        End Sub
        
        ''' <summary>
        ''' Rows.Remove deletes the row and accepts that deletion at once, so the row leaves the
        ''' table entirely. It is not left in the Deleted state, and an adapter update will not see
        ''' it as a deletion.
        ''' </summary>
        Public Sub RemoveWS2Row(ByVal row As WS2Row)
            Me.Rows.Remove(row)
        End Sub
        
    End Class
    
    <Global.System.Diagnostics.DebuggerStepThrough()>  _
    Partial Public Class WS2Row
        Inherits Global.System.Data.DataRow
        
        ''' <summary>
        ''' Reachable only from within the assembly, so rows are created through the table's
        ''' factory. The table reference is cast once and cached, and every property below reads its
        ''' column objects through it.
        ''' </summary>
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableWS2 = CType(Me.Table,WS2DataTable)
        End Sub
        
        Public Property ws2Id() As Integer
            Get
                ' Reads the value through the column object rather than by name, which avoids a
                ' lookup by name on each access.
                Return CType(Me(Me.tableWS2.ws2IdColumn),Integer)
            End Get
            Set
                Me(Me.tableWS2.ws2IdColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Casting DBNull to Integer raises an InvalidCastException, which is rethrown as a
        ''' StrongTypingException with the original as its inner exception. Callers therefore get
        ''' one exception type for unset columns.
        ''' </summary>
        Public Property ClientId() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableWS2.ClientIdColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                ' The setter accepts only an Integer, so a column cannot be set back to DBNull
                ' through this property. That has to be done through the DataRow indexer.
                Me(Me.tableWS2.ClientIdColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' A string getter also throws when the cell is DBNull, rather than returning Nothing or an
        ''' empty string. An unset EmployerName is therefore an error on read.
        ''' </summary>
        Public Property EmployerName() As String
            Get
                Try 
                    Return CType(Me(Me.tableWS2.EmployerNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                ' Assigning a value longer than the 50-character MaxLength set in InitClass throws
                ' at this point.
                Me(Me.tableWS2.EmployerNameColumn) = value
            End Set
        End Property
        
        Public Property EmployeeName() As String
            Get
                Try 
                    Return CType(Me(Me.tableWS2.EmployeeNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS2.EmployeeNameColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' PAYETaxRef is plain text limited to 50 characters, and this row does not check its
        ''' format.
        ''' </summary>
        Public Property PAYETaxRef() As String
            Get
                Try 
                    Return CType(Me(Me.tableWS2.PAYETaxRefColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS2.PAYETaxRefColumn) = value
            End Set
        End Property
        
        Public Property WorksNumber() As String
            Get
                Try 
                    Return CType(Me(Me.tableWS2.WorksNumberColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS2.WorksNumberColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' NINo follows the same string pattern. No format check is applied beyond the 50-character
        ''' limit.
        ''' </summary>
        Public Property NINo() As String
            Get
                Try 
                    Return CType(Me(Me.tableWS2.NINoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS2.NINoColumn) = value
            End Set
        End Property
        
        Public Property CarMake() As String
            Get
                Try 
                    Return CType(Me(Me.tableWS2.CarMakeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS2.CarMakeColumn) = value
            End Set
        End Property
        
        Public Property CarModel() As String
            Get
                Try 
                    Return CType(Me(Me.tableWS2.CarModelColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS2.CarModelColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' FirstReg is text, not a Date, so "01/02" and "2/1" are both accepted. Any comparison
        ''' made on it is textual.
        ''' </summary>
        Public Property FirstReg() As String
            Get
                Try 
                    Return CType(Me(Me.tableWS2.FirstRegColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS2.FirstRegColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' approvedEmissions is a string with a 10-character limit, so a numeric reading must be
        ''' parsed by the caller.
        ''' </summary>
        Public Property approvedEmissions() As String
            Get
                Try 
                    Return CType(Me(Me.tableWS2.approvedEmissionsColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS2.approvedEmissionsColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' An unset flag throws on read instead of returning False. A row whose bWholeYear was
        ''' never assigned therefore fails here.
        ''' </summary>
        Public Property bWholeYear() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableWS2.bWholeYearColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS2.bWholeYearColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' AvailFrom is returned exactly as stored, with no date conversion.
        ''' </summary>
        Public Property AvailFrom() As String
            Get
                Try 
                    Return CType(Me(Me.tableWS2.AvailFromColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS2.AvailFromColumn) = value
            End Set
        End Property
        
        Public Property AvailTo() As String
            Get
                Try 
                    Return CType(Me(Me.tableWS2.AvailToColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS2.AvailToColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' DaysUnavail is a string, so totalling it across rows means parsing each value first.
        ''' </summary>
        Public Property DaysUnavail() As String
            Get
                Try 
                    Return CType(Me(Me.tableWS2.DaysUnavailColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS2.DaysUnavailColumn) = value
            End Set
        End Property
        
        Public Property bOnlyCar() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableWS2.bOnlyCarColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS2.bOnlyCarColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' WSCount is returned as text even though it looks like a count.
        ''' </summary>
        Public Property WSCount() As String
            Get
                Try 
                    Return CType(Me(Me.tableWS2.WSCountColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS2.WSCountColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Decimal getters throw on DBNull like the others, so an unset price is an error, not
        ''' zero.
        ''' </summary>
        Public Property _2ListPrice() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableWS2._2ListPriceColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                ' Value is stored as a Decimal without rounding. Any scale passed in is kept as it
                ' is.
                Me(Me.tableWS2._2ListPriceColumn) = value
            End Set
        End Property
        
        Public Property _2Accessories() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableWS2._2AccessoriesColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS2._2AccessoriesColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' 2A through 2E share this Decimal pattern. An unset value throws on read rather than
        ''' being treated as zero in a sum.
        ''' </summary>
        Public Property _2A() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableWS2._2AColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS2._2AColumn) = value
            End Set
        End Property
        
        Public Property _2B() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableWS2._2BColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS2._2BColumn) = value
            End Set
        End Property
        
        Public Property _2C() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableWS2._2CColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS2._2CColumn) = value
            End Set
        End Property
        
        Public Property _2D() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableWS2._2DColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS2._2DColumn) = value
            End Set
        End Property
        
        Public Property _2E() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableWS2._2EColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS2._2EColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' The value is at most one character because of the MaxLength of 1 set in InitClass.
        ''' Assigning a longer string through the setter throws.
        ''' </summary>
        Public Property _3FuelType() As String
            Get
                Try 
                    Return CType(Me(Me.tableWS2._3FuelTypeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS2._3FuelTypeColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' 4aF is a string limited to 10 characters, unlike most of the group 4a columns, which are
        ''' Decimal.
        ''' </summary>
        Public Property _4aF() As String
            Get
                Try 
                    Return CType(Me(Me.tableWS2._4aFColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS2._4aFColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
