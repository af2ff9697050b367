Option Strict Off
Option Explicit On

''' <summary>
''' Typed dataset for frmMileageAllowance: the Mileage table as daMileage maps it, keyed on
''' MileageId.
''' </summary>
Partial Public Class dsAllowance
    Inherits Global.System.Data.DataSet

    ''' <summary>
    ''' The one table of this dataset, made in the constructor and handed out unchanged by the
    ''' Mileage property, so every caller works on the same rows.
    ''' </summary>
    Private tableMileage As MileageDataTable

    ''' <summary>
    ''' Adding the typed table to Tables lets DataSet-wide calls reach these typed rows instead of a
    ''' plain table made on the fly. Such calls include Clear, AcceptChanges, GetChanges, or a
    ''' DataAdapter Fill that targets the table name Mileage.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        Me.DataSetName = "dsAllowance"
        Me.tableMileage = New MileageDataTable()
        MyBase.Tables.Add(Me.tableMileage)
    End Sub

    Public ReadOnly Property Mileage() As MileageDataTable
        Get
            Return Me.tableMileage
        End Get
    End Property

    ''' <summary>
    ''' Columns are created by name and type only, with no defaults. Only MileageId is kept
    ''' non-null, through the primary key. A fill matches source columns to these by name, so a
    ''' source column whose name matches none of them is added as an extra untyped column under the
    ''' adapter's default MissingSchemaAction.
    ''' </summary>
    Public Class MileageDataTable
        Inherits Global.System.Data.DataTable

        ''' <summary>
        ''' Kept so the constructor can turn on AutoIncrement and build the primary key from
        ''' MileageId after all the columns are added.
        ''' </summary>
        Private columnMileageId As Global.System.Data.DataColumn

        Friend Sub New()
            MyBase.New("Mileage")
            MyBase.Columns.Add("ClientId", GetType(Integer))
            MyBase.Columns.Add("MileageAllowance", GetType(Decimal))
            MyBase.Columns.Add("Passenger1BusinessMiles", GetType(Integer))
            MyBase.Columns.Add("Passenger1ExtraPaid", GetType(Decimal))
            MyBase.Columns.Add("Passenger2BusinessMiles", GetType(Integer))
            MyBase.Columns.Add("Passenger2ExtraPaid", GetType(Decimal))
            MyBase.Columns.Add("Passenger3BusinessMiles", GetType(Integer))
            MyBase.Columns.Add("Passenger3ExtraPaid", GetType(Decimal))
            MyBase.Columns.Add("Passenger4BusinessMiles", GetType(Integer))
            MyBase.Columns.Add("Passenger4ExtraPaid", GetType(Decimal))
            MyBase.Columns.Add("Passenger5BusinessMiles", GetType(Integer))
            MyBase.Columns.Add("Passenger5ExtraPaid", GetType(Decimal))
            MyBase.Columns.Add("TaxYear", GetType(Integer))
            MyBase.Columns.Add("TotalEmployerPaid", GetType(Decimal))
            MyBase.Columns.Add("TotalMileage", GetType(Integer))
            MyBase.Columns.Add("VehicleType", GetType(Integer))
            Me.columnMileageId = MyBase.Columns.Add("MileageId", GetType(Integer))
            MyBase.Columns.Add("TotalPassengerMiles", GetType(Integer))
            MyBase.Columns.Add("TotalPassengerPaid", GetType(Decimal))
            MyBase.Columns.Add("taxDeducted", GetType(Decimal))
            ' S232Claim has no typed property on MileageRow, so code reads and writes it through
            ' the row indexer, where an unset value comes back as DBNull.Value.
            MyBase.Columns.Add("S232Claim", GetType(Boolean))
            ' With the default seed of 0 and step of 1, rows that do not supply their own
            ' MileageId are numbered 0, 1, 2 and onward.
            Me.columnMileageId.AutoIncrement = True
            ' The key makes MileageId unique and non-null across the table, and it is what
            ' Rows.Find in FindByMileageId searches. Adding a second row with an id already
            ' present throws a ConstraintException.
            MyBase.PrimaryKey = New Global.System.Data.DataColumn() {Me.columnMileageId}
        End Sub

        ''' <summary>
        ''' Looks the id up through the primary-key index rather than scanning the rows. When no row
        ''' has that id, Rows.Find gives Nothing and so does this method, so callers must test the
        ''' result before reading its properties.
        ''' </summary>
        Public Function FindByMileageId(ByVal MileageId As Integer) As MileageRow
            Return CType(Me.Rows.Find(New Object() {MileageId}), MileageRow)
        End Function

        ''' <summary>
        ''' The new row is detached, and columns not yet set hold DBNull. Reading a typed property
        ''' for one of them throws InvalidCastException. The row joins the table only through
        ''' AddMileageRow.
        ''' </summary>
        Public Function NewMileageRow() As MileageRow
            Return CType(Me.NewRow(), MileageRow)
        End Function

        ''' <summary>
        ''' Rows.Add checks the primary key, so a row whose MileageId is already in the table
        ''' throws. A row that belongs to another table, or that was already added, is also refused
        ''' with an exception.
        ''' </summary>
        Public Sub AddMileageRow(ByVal row As MileageRow)
            Me.Rows.Add(row)
        End Sub

        ''' <summary>
        ''' DataTable calls this for every row it creates, both through NewRow and during loads such
        ''' as a DataAdapter fill. That is why the casts to MileageRow in FindByMileageId and
        ''' NewMileageRow hold.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New MileageRow(builder)
        End Function

        ''' <summary>
        ''' Reports MileageRow as the row type, matching NewRowFromBuilder, for DataTable code that
        ''' creates rows or row arrays by type.
        ''' </summary>
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(MileageRow)
        End Function
    End Class

    ''' <summary>
    ''' Each property maps to the column of the same name through the string indexer. The getters
    ''' make no IsNull check, so a column holding DBNull throws InvalidCastException on read; this
    ''' covers a fresh row and a database null brought in by a fill. A name that matches no column
    ''' throws ArgumentException.
    ''' </summary>
    Public Class MileageRow
        Inherits Global.System.Data.DataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

        ''' <summary>
        ''' ClientId, like TaxYear further down, is a plain data column. Nothing in this table keys
        ''' on it or makes it unique, so several rows may share a client and year.
        ''' </summary>
        Public Property ClientId() As Integer
            Get
                Return CType(Me("ClientId"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("ClientId") = value
            End Set
        End Property

        Public Property MileageAllowance() As Decimal
            Get
                Return CType(Me("MileageAllowance"), Decimal)
            End Get
            Set(ByVal value As Decimal)
                Me("MileageAllowance") = value
            End Set
        End Property

        ''' <summary>
        ''' Passengers 1 to 5 each have a miles property and a paid property built on this same
        ''' pattern, and setting one changes no other column.
        ''' </summary>
        Public Property Passenger1BusinessMiles() As Integer
            Get
                Return CType(Me("Passenger1BusinessMiles"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("Passenger1BusinessMiles") = value
            End Set
        End Property

        Public Property Passenger1ExtraPaid() As Decimal
            Get
                Return CType(Me("Passenger1ExtraPaid"), Decimal)
            End Get
            Set(ByVal value As Decimal)
                Me("Passenger1ExtraPaid") = value
            End Set
        End Property

        Public Property Passenger2BusinessMiles() As Integer
            Get
                Return CType(Me("Passenger2BusinessMiles"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("Passenger2BusinessMiles") = value
            End Set
        End Property

        Public Property Passenger2ExtraPaid() As Decimal
            Get
                Return CType(Me("Passenger2ExtraPaid"), Decimal)
            End Get
            Set(ByVal value As Decimal)
                Me("Passenger2ExtraPaid") = value
            End Set
        End Property

        Public Property Passenger3BusinessMiles() As Integer
            Get
                Return CType(Me("Passenger3BusinessMiles"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("Passenger3BusinessMiles") = value
            End Set
        End Property

        Public Property Passenger3ExtraPaid() As Decimal
            Get
                Return CType(Me("Passenger3ExtraPaid"), Decimal)
            End Get
            Set(ByVal value As Decimal)
                Me("Passenger3ExtraPaid") = value
            End Set
        End Property

        Public Property Passenger4BusinessMiles() As Integer
            Get
                Return CType(Me("Passenger4BusinessMiles"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("Passenger4BusinessMiles") = value
            End Set
        End Property

        Public Property Passenger4ExtraPaid() As Decimal
            Get
                Return CType(Me("Passenger4ExtraPaid"), Decimal)
            End Get
            Set(ByVal value As Decimal)
                Me("Passenger4ExtraPaid") = value
            End Set
        End Property

        Public Property Passenger5BusinessMiles() As Integer
            Get
                Return CType(Me("Passenger5BusinessMiles"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("Passenger5BusinessMiles") = value
            End Set
        End Property

        Public Property Passenger5ExtraPaid() As Decimal
            Get
                Return CType(Me("Passenger5ExtraPaid"), Decimal)
            End Get
            Set(ByVal value As Decimal)
                Me("Passenger5ExtraPaid") = value
            End Set
        End Property

        Public Property TaxYear() As Integer
            Get
                Return CType(Me("TaxYear"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("TaxYear") = value
            End Set
        End Property

        Public Property TotalEmployerPaid() As Decimal
            Get
                Return CType(Me("TotalEmployerPaid"), Decimal)
            End Get
            Set(ByVal value As Decimal)
                Me("TotalEmployerPaid") = value
            End Set
        End Property

        Public Property TotalMileage() As Integer
            Get
                Return CType(Me("TotalMileage"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("TotalMileage") = value
            End Set
        End Property

        Public Property VehicleType() As Integer
            Get
                Return CType(Me("VehicleType"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("VehicleType") = value
            End Set
        End Property

        ''' <summary>
        ''' Stored, not summed from the five passenger miles columns, so keeping it in step with
        ''' them is left to the code that sets it. TotalPassengerPaid below works the same way.
        ''' </summary>
        Public Property TotalPassengerMiles() As Integer
            Get
                Return CType(Me("TotalPassengerMiles"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("TotalPassengerMiles") = value
            End Set
        End Property

        Public Property TotalPassengerPaid() As Decimal
            Get
                Return CType(Me("TotalPassengerPaid"), Decimal)
            End Get
            Set(ByVal value As Decimal)
                Me("TotalPassengerPaid") = value
            End Set
        End Property

        ''' <summary>
        ''' DataRow looks columns up by name without regard to letter case when no two columns
        ''' differ only by case. The string still has to name the column added in the table
        ''' constructor.
        ''' </summary>
        Public Property taxDeducted() As Decimal
            Get
                Return CType(Me("taxDeducted"), Decimal)
            End Get
            Set(ByVal value As Decimal)
                Me("taxDeducted") = value
            End Set
        End Property

    End Class
End Class
