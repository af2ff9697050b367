''' <summary>
''' Typed data set of the Records form: General (daGeneralBenefits), BenefitDescription
''' (daBenefitDescription) and SubBenefit (daSubBenefits), with the columns those adapters map.
''' </summary>
Partial Public Class dsBenefitRecords
    Inherits Global.System.Data.DataSet

    Private tableGeneral As GeneralDataTable
    Private tableBenefitDescription As BenefitDescriptionDataTable
    Private tableSubBenefit As SubBenefitDataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "dsBenefitRecords"
        Me.Locale = New Global.System.Globalization.CultureInfo("en-GB")
        Me.tableGeneral = New GeneralDataTable()
        MyBase.Tables.Add(Me.tableGeneral)
        Me.tableBenefitDescription = New BenefitDescriptionDataTable()
        MyBase.Tables.Add(Me.tableBenefitDescription)
        Me.tableSubBenefit = New SubBenefitDataTable()
        MyBase.Tables.Add(Me.tableSubBenefit)
    End Sub

    Public ReadOnly Property General() As GeneralDataTable
        Get
            Return Me.tableGeneral
        End Get
    End Property

    Public ReadOnly Property BenefitDescription() As BenefitDescriptionDataTable
        Get
            Return Me.tableBenefitDescription
        End Get
    End Property

    Public ReadOnly Property SubBenefit() As SubBenefitDataTable
        Get
            Return Me.tableSubBenefit
        End Get
    End Property

    Public Class GeneralDataTable
        Inherits Global.System.Data.DataTable

        Private columnAmountGood As Global.System.Data.DataColumn
        Private columnBenefitDescription As Global.System.Data.DataColumn
        Private columnBenefitID As Global.System.Data.DataColumn
        Private columnClientID As Global.System.Data.DataColumn
        Private columnCost As Global.System.Data.DataColumn
        Private columnDescriptionText As Global.System.Data.DataColumn
        Private columnReference As Global.System.Data.DataColumn
        Private columnTotal As Global.System.Data.DataColumn
        Private columnYesNo As Global.System.Data.DataColumn
        Private columnSubBenefitId As Global.System.Data.DataColumn
        Private columnTaxYear As Global.System.Data.DataColumn
        Private columnTrading As Global.System.Data.DataColumn
        Private columnS198Claim As Global.System.Data.DataColumn
        Private columnFuelCharge As Global.System.Data.DataColumn

        Friend Sub New()
            MyBase.New("General")
            Me.columnAmountGood = MyBase.Columns.Add("AmountGood", GetType(Decimal))
            Me.columnBenefitDescription = MyBase.Columns.Add("BenefitDescription", GetType(String))
            Me.columnBenefitID = MyBase.Columns.Add("BenefitID", GetType(Integer))
            Me.columnClientID = MyBase.Columns.Add("ClientID", GetType(Integer))
            Me.columnCost = MyBase.Columns.Add("Cost", GetType(Decimal))
            Me.columnDescriptionText = MyBase.Columns.Add("DescriptionText", GetType(String))
            Me.columnReference = MyBase.Columns.Add("Reference", GetType(Integer))
            Me.columnTotal = MyBase.Columns.Add("Total", GetType(Decimal))
            Me.columnYesNo = MyBase.Columns.Add("YesNo", GetType(Boolean))
            Me.columnSubBenefitId = MyBase.Columns.Add("SubBenefitId", GetType(Integer))
            Me.columnTaxYear = MyBase.Columns.Add("TaxYear", GetType(Integer))
            Me.columnTrading = MyBase.Columns.Add("Trading", GetType(Boolean))
            Me.columnS198Claim = MyBase.Columns.Add("S198Claim", GetType(Boolean))
            Me.columnFuelCharge = MyBase.Columns.Add("FuelCharge", GetType(Decimal))
            ' Reference is the table's AutoNumber key: the insert leaves it out, and a new row
            ' takes a number here until it is saved.
            Me.columnReference.AutoIncrement = True
            Me.columnReference.AllowDBNull = False
            Me.PrimaryKey = New Global.System.Data.DataColumn() {Me.columnReference}
        End Sub

        Friend ReadOnly Property AmountGoodColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAmountGood
            End Get
        End Property
        Friend ReadOnly Property BenefitDescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBenefitDescription
            End Get
        End Property
        Friend ReadOnly Property BenefitIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBenefitID
            End Get
        End Property
        Friend ReadOnly Property ClientIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnClientID
            End Get
        End Property
        Friend ReadOnly Property CostColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCost
            End Get
        End Property
        Friend ReadOnly Property DescriptionTextColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDescriptionText
            End Get
        End Property
        Friend ReadOnly Property TotalColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTotal
            End Get
        End Property
        Friend ReadOnly Property YesNoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnYesNo
            End Get
        End Property
        Friend ReadOnly Property SubBenefitIdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSubBenefitId
            End Get
        End Property
        Friend ReadOnly Property TaxYearColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTaxYear
            End Get
        End Property
        Friend ReadOnly Property TradingColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTrading
            End Get
        End Property
        Friend ReadOnly Property S198ClaimColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnS198Claim
            End Get
        End Property
        Friend ReadOnly Property FuelChargeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFuelCharge
            End Get
        End Property

        Public Sub AddGeneralRow(ByVal row As GeneralRow)
            Me.Rows.Add(row)
        End Sub

        Public Function FindByReference(ByVal Reference As Integer) As GeneralRow
            Return CType(Me.Rows.Find(New Object() {Reference}), GeneralRow)
        End Function

        Public Function NewGeneralRow() As GeneralRow
            Return CType(Me.NewRow(), GeneralRow)
        End Function

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New GeneralRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(GeneralRow)
        End Function
    End Class

    Public Class GeneralRow
        Inherits Global.System.Data.DataRow

        Private tableGeneral As GeneralDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableGeneral = CType(Me.Table, GeneralDataTable)
        End Sub

        ''' <summary>
        ''' Reads a typed column; a null one throws StrongTypingException, as generated rows do.
        ''' </summary>
        Private Function GetValue(ByVal column As Global.System.Data.DataColumn) As Object
            If Me.IsNull(column) Then
                Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", Nothing)
            End If
            Return Me(column)
        End Function

        Public Property AmountGood() As Decimal
            Get
                Return CType(GetValue(Me.tableGeneral.AmountGoodColumn), Decimal)
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableGeneral.AmountGoodColumn) = value
            End Set
        End Property
        Public Property BenefitDescription() As String
            Get
                Return CType(GetValue(Me.tableGeneral.BenefitDescriptionColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableGeneral.BenefitDescriptionColumn) = value
            End Set
        End Property
        Public Property BenefitID() As Integer
            Get
                Return CType(GetValue(Me.tableGeneral.BenefitIDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableGeneral.BenefitIDColumn) = value
            End Set
        End Property
        Public Property ClientID() As Integer
            Get
                Return CType(GetValue(Me.tableGeneral.ClientIDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableGeneral.ClientIDColumn) = value
            End Set
        End Property
        Public Property Cost() As Decimal
            Get
                Return CType(GetValue(Me.tableGeneral.CostColumn), Decimal)
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableGeneral.CostColumn) = value
            End Set
        End Property
        Public Property DescriptionText() As String
            Get
                Return CType(GetValue(Me.tableGeneral.DescriptionTextColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableGeneral.DescriptionTextColumn) = value
            End Set
        End Property
        Public Property Total() As Decimal
            Get
                Return CType(GetValue(Me.tableGeneral.TotalColumn), Decimal)
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableGeneral.TotalColumn) = value
            End Set
        End Property
        Public Property YesNo() As Boolean
            Get
                Return CType(GetValue(Me.tableGeneral.YesNoColumn), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableGeneral.YesNoColumn) = value
            End Set
        End Property
        Public Property SubBenefitId() As Integer
            Get
                Return CType(GetValue(Me.tableGeneral.SubBenefitIdColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableGeneral.SubBenefitIdColumn) = value
            End Set
        End Property
        Public Property TaxYear() As Integer
            Get
                Return CType(GetValue(Me.tableGeneral.TaxYearColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableGeneral.TaxYearColumn) = value
            End Set
        End Property
        Public Property Trading() As Boolean
            Get
                Return CType(GetValue(Me.tableGeneral.TradingColumn), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableGeneral.TradingColumn) = value
            End Set
        End Property
        Public Property S198Claim() As Boolean
            Get
                Return CType(GetValue(Me.tableGeneral.S198ClaimColumn), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableGeneral.S198ClaimColumn) = value
            End Set
        End Property
        Public Property FuelCharge() As Decimal
            Get
                Return CType(GetValue(Me.tableGeneral.FuelChargeColumn), Decimal)
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableGeneral.FuelChargeColumn) = value
            End Set
        End Property

        Public Function IsAmountGoodNull() As Boolean
            Return Me.IsNull(Me.tableGeneral.AmountGoodColumn)
        End Function
        Public Function IsBenefitDescriptionNull() As Boolean
            Return Me.IsNull(Me.tableGeneral.BenefitDescriptionColumn)
        End Function
        Public Function IsBenefitIDNull() As Boolean
            Return Me.IsNull(Me.tableGeneral.BenefitIDColumn)
        End Function
        Public Function IsClientIDNull() As Boolean
            Return Me.IsNull(Me.tableGeneral.ClientIDColumn)
        End Function
        Public Function IsCostNull() As Boolean
            Return Me.IsNull(Me.tableGeneral.CostColumn)
        End Function
        Public Function IsDescriptionTextNull() As Boolean
            Return Me.IsNull(Me.tableGeneral.DescriptionTextColumn)
        End Function
        Public Function IsTotalNull() As Boolean
            Return Me.IsNull(Me.tableGeneral.TotalColumn)
        End Function
        Public Function IsYesNoNull() As Boolean
            Return Me.IsNull(Me.tableGeneral.YesNoColumn)
        End Function
        Public Function IsSubBenefitIdNull() As Boolean
            Return Me.IsNull(Me.tableGeneral.SubBenefitIdColumn)
        End Function
        Public Function IsTradingNull() As Boolean
            Return Me.IsNull(Me.tableGeneral.TradingColumn)
        End Function
        Public Function IsS198ClaimNull() As Boolean
            Return Me.IsNull(Me.tableGeneral.S198ClaimColumn)
        End Function
        Public Function IsFuelChargeNull() As Boolean
            Return Me.IsNull(Me.tableGeneral.FuelChargeColumn)
        End Function
    End Class

    Public Class BenefitDescriptionDataTable
        Inherits Global.System.Data.DataTable

        Friend Sub New()
            MyBase.New("BenefitDescription")
            MyBase.Columns.Add("Description", GetType(String))
            Me.PrimaryKey = New Global.System.Data.DataColumn() {MyBase.Columns.Add("ID", GetType(Integer))}
        End Sub

        Public Function FindByID(ByVal ID As Integer) As Global.System.Data.DataRow
            Return Me.Rows.Find(New Object() {ID})
        End Function
    End Class

    Public Class SubBenefitDataTable
        Inherits Global.System.Data.DataTable

        Friend Sub New()
            MyBase.New("SubBenefit")
            MyBase.Columns.Add("BenefitId", GetType(Integer))
            MyBase.Columns.Add("Description", GetType(String))
            MyBase.Columns.Add("SubBenefitId", GetType(Integer))
        End Sub

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
    End Class

End Class
