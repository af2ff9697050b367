#If Not uibase Then

Option Strict Off
Option Explicit On


Partial Public Class dsBenefits
    Inherits Global.System.Data.DataSet

    Partial Public Class MileageDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable

        Private columnClientId As Global.System.Data.DataColumn

        Private columnMileageAllowance As Global.System.Data.DataColumn

        Private columnMileageId As Global.System.Data.DataColumn

        Private columnPassenger1BusinessMiles As Global.System.Data.DataColumn

        Private columnPassenger1ExtraPaid As Global.System.Data.DataColumn

        Private columnPassenger2BusinessMiles As Global.System.Data.DataColumn

        Private columnPassenger2ExtraPaid As Global.System.Data.DataColumn

        Private columnPassenger3BusinessMiles As Global.System.Data.DataColumn

        Private columnPassenger3ExtraPaid As Global.System.Data.DataColumn

        Private columnPassenger4BusinessMiles As Global.System.Data.DataColumn

        Private columnPassenger4ExtraPaid As Global.System.Data.DataColumn

        Private columnPassenger5BusinessMiles As Global.System.Data.DataColumn

        Private columnPassenger5ExtraPaid As Global.System.Data.DataColumn

        Private columnTaxYear As Global.System.Data.DataColumn

        Private columnTotalEmployerPaid As Global.System.Data.DataColumn

        Private columnTotalMileage As Global.System.Data.DataColumn

        Private columnVehicleType As Global.System.Data.DataColumn

        Private columnTotalPassengerMiles As Global.System.Data.DataColumn

        Private columnTotalPassengerPaid As Global.System.Data.DataColumn

        Private columnDescription As Global.System.Data.DataColumn

        Friend Sub InitVars()
            Me.columnClientId = MyBase.Columns("ClientId")
            Me.columnMileageAllowance = MyBase.Columns("MileageAllowance")
            Me.columnMileageId = MyBase.Columns("MileageId")
            Me.columnPassenger1BusinessMiles = MyBase.Columns("Passenger1BusinessMiles")
            Me.columnPassenger1ExtraPaid = MyBase.Columns("Passenger1ExtraPaid")
            Me.columnPassenger2BusinessMiles = MyBase.Columns("Passenger2BusinessMiles")
            Me.columnPassenger2ExtraPaid = MyBase.Columns("Passenger2ExtraPaid")
            Me.columnPassenger3BusinessMiles = MyBase.Columns("Passenger3BusinessMiles")
            Me.columnPassenger3ExtraPaid = MyBase.Columns("Passenger3ExtraPaid")
            Me.columnPassenger4BusinessMiles = MyBase.Columns("Passenger4BusinessMiles")
            Me.columnPassenger4ExtraPaid = MyBase.Columns("Passenger4ExtraPaid")
            Me.columnPassenger5BusinessMiles = MyBase.Columns("Passenger5BusinessMiles")
            Me.columnPassenger5ExtraPaid = MyBase.Columns("Passenger5ExtraPaid")
            Me.columnTaxYear = MyBase.Columns("TaxYear")
            Me.columnTotalEmployerPaid = MyBase.Columns("TotalEmployerPaid")
            Me.columnTotalMileage = MyBase.Columns("TotalMileage")
            Me.columnVehicleType = MyBase.Columns("VehicleType")
            Me.columnTotalPassengerMiles = MyBase.Columns("TotalPassengerMiles")
            Me.columnTotalPassengerPaid = MyBase.Columns("TotalPassengerPaid")
            Me.columnDescription = MyBase.Columns("Description")
        End Sub

        Private Sub InitClass()
            Me.columnClientId = New Global.System.Data.DataColumn("ClientId", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnClientId)
            Me.columnMileageAllowance = New Global.System.Data.DataColumn("MileageAllowance", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMileageAllowance)
            Me.columnMileageId = New Global.System.Data.DataColumn("MileageId", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMileageId)
            Me.columnPassenger1BusinessMiles = New Global.System.Data.DataColumn("Passenger1BusinessMiles", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPassenger1BusinessMiles)
            Me.columnPassenger1ExtraPaid = New Global.System.Data.DataColumn("Passenger1ExtraPaid", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPassenger1ExtraPaid)
            Me.columnPassenger2BusinessMiles = New Global.System.Data.DataColumn("Passenger2BusinessMiles", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPassenger2BusinessMiles)
            Me.columnPassenger2ExtraPaid = New Global.System.Data.DataColumn("Passenger2ExtraPaid", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPassenger2ExtraPaid)
            Me.columnPassenger3BusinessMiles = New Global.System.Data.DataColumn("Passenger3BusinessMiles", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPassenger3BusinessMiles)
            Me.columnPassenger3ExtraPaid = New Global.System.Data.DataColumn("Passenger3ExtraPaid", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPassenger3ExtraPaid)
            Me.columnPassenger4BusinessMiles = New Global.System.Data.DataColumn("Passenger4BusinessMiles", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPassenger4BusinessMiles)
            Me.columnPassenger4ExtraPaid = New Global.System.Data.DataColumn("Passenger4ExtraPaid", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPassenger4ExtraPaid)
            Me.columnPassenger5BusinessMiles = New Global.System.Data.DataColumn("Passenger5BusinessMiles", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPassenger5BusinessMiles)
            Me.columnPassenger5ExtraPaid = New Global.System.Data.DataColumn("Passenger5ExtraPaid", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPassenger5ExtraPaid)
            Me.columnTaxYear = New Global.System.Data.DataColumn("TaxYear", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTaxYear)
            Me.columnTotalEmployerPaid = New Global.System.Data.DataColumn("TotalEmployerPaid", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTotalEmployerPaid)
            Me.columnTotalMileage = New Global.System.Data.DataColumn("TotalMileage", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTotalMileage)
            Me.columnVehicleType = New Global.System.Data.DataColumn("VehicleType", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVehicleType)
            Me.columnTotalPassengerMiles = New Global.System.Data.DataColumn("TotalPassengerMiles", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTotalPassengerMiles)
            Me.columnTotalPassengerPaid = New Global.System.Data.DataColumn("TotalPassengerPaid", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTotalPassengerPaid)
            Me.columnDescription = New Global.System.Data.DataColumn("Description", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDescription)
            Me.columnMileageId.AutoIncrement = True
        End Sub

        Public Function NewMileageRow() As MileageRow
            Return CType(Me.NewRow, MileageRow)
        End Function

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New MileageRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(MileageRow)
        End Function

        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.MileageRowChangedEvent) Is Nothing) Then
                RaiseEvent MileageRowChanged(Me, New MileageRowChangeEvent(CType(e.Row, MileageRow), e.Action))
            End If
        End Sub

        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.MileageRowChangingEvent) Is Nothing) Then
                RaiseEvent MileageRowChanging(Me, New MileageRowChangeEvent(CType(e.Row, MileageRow), e.Action))
            End If
        End Sub

        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.MileageRowDeletedEvent) Is Nothing) Then
                RaiseEvent MileageRowDeleted(Me, New MileageRowChangeEvent(CType(e.Row, MileageRow), e.Action))
            End If
        End Sub

        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.MileageRowDeletingEvent) Is Nothing) Then
                RaiseEvent MileageRowDeleting(Me, New MileageRowChangeEvent(CType(e.Row, MileageRow), e.Action))
            End If
        End Sub

        Public Sub RemoveMileageRow(ByVal row As MileageRow)
            Me.Rows.Remove(row)
        End Sub

    End Class

    <Global.System.Diagnostics.DebuggerStepThrough()> _
    Public Class MileageRow
        Inherits Global.System.Data.DataRow

        Private tableMileage As MileageDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableMileage = CType(Me.Table, MileageDataTable)
        End Sub

        Public Property ClientId() As Integer
            Get
                Try
                    Return CType(Me(Me.tableMileage.ClientIdColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableMileage.ClientIdColumn) = value
            End Set
        End Property

        Public Property MileageAllowance() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableMileage.MileageAllowanceColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableMileage.MileageAllowanceColumn) = value
            End Set
        End Property

        Public Property MileageId() As Integer
            Get
                Try
                    Return CType(Me(Me.tableMileage.MileageIdColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableMileage.MileageIdColumn) = value
            End Set
        End Property

        Public Property Passenger1BusinessMiles() As Integer
            Get
                Try
                    Return CType(Me(Me.tableMileage.Passenger1BusinessMilesColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableMileage.Passenger1BusinessMilesColumn) = value
            End Set
        End Property

        Public Property Passenger1ExtraPaid() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableMileage.Passenger1ExtraPaidColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableMileage.Passenger1ExtraPaidColumn) = value
            End Set
        End Property

        Public Property Passenger2BusinessMiles() As Integer
            Get
                Try
                    Return CType(Me(Me.tableMileage.Passenger2BusinessMilesColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableMileage.Passenger2BusinessMilesColumn) = value
            End Set
        End Property

        Public Property Passenger2ExtraPaid() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableMileage.Passenger2ExtraPaidColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableMileage.Passenger2ExtraPaidColumn) = value
            End Set
        End Property

        Public Property Passenger3BusinessMiles() As Integer
            Get
                Try
                    Return CType(Me(Me.tableMileage.Passenger3BusinessMilesColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableMileage.Passenger3BusinessMilesColumn) = value
            End Set
        End Property

        Public Property Passenger3ExtraPaid() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableMileage.Passenger3ExtraPaidColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableMileage.Passenger3ExtraPaidColumn) = value
            End Set
        End Property

        Public Property Passenger4BusinessMiles() As Integer
            Get
                Try
                    Return CType(Me(Me.tableMileage.Passenger4BusinessMilesColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableMileage.Passenger4BusinessMilesColumn) = value
            End Set
        End Property

        Public Property Passenger4ExtraPaid() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableMileage.Passenger4ExtraPaidColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableMileage.Passenger4ExtraPaidColumn) = value
            End Set
        End Property

        Public Property Passenger5BusinessMiles() As Integer
            Get
                Try
                    Return CType(Me(Me.tableMileage.Passenger5BusinessMilesColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableMileage.Passenger5BusinessMilesColumn) = value
            End Set
        End Property

        Public Property Passenger5ExtraPaid() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableMileage.Passenger5ExtraPaidColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableMileage.Passenger5ExtraPaidColumn) = value
            End Set
        End Property

        Public Property TaxYear() As Integer
            Get
                Try
                    Return CType(Me(Me.tableMileage.TaxYearColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableMileage.TaxYearColumn) = value
            End Set
        End Property

        Public Property TotalEmployerPaid() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableMileage.TotalEmployerPaidColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableMileage.TotalEmployerPaidColumn) = value
            End Set
        End Property

        Public Property TotalMileage() As Integer
            Get
                Try
                    Return CType(Me(Me.tableMileage.TotalMileageColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableMileage.TotalMileageColumn) = value
            End Set
        End Property

        Public Property VehicleType() As Integer
            Get
                Try
                    Return CType(Me(Me.tableMileage.VehicleTypeColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableMileage.VehicleTypeColumn) = value
            End Set
        End Property

        Public Property TotalPassengerMiles() As Integer
            Get
                Try
                    Return CType(Me(Me.tableMileage.TotalPassengerMilesColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableMileage.TotalPassengerMilesColumn) = value
            End Set
        End Property

        Public Property TotalPassengerPaid() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableMileage.TotalPassengerPaidColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableMileage.TotalPassengerPaidColumn) = value
            End Set
        End Property

        Public Property Description() As String
            Get
                Try
                    Return CType(Me(Me.tableMileage.DescriptionColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableMileage.DescriptionColumn) = value
            End Set
        End Property

        Public Function IsClientIdNull() As Boolean
            Return Me.IsNull(Me.tableMileage.ClientIdColumn)
        End Function

        Public Sub SetClientIdNull()
            Me(Me.tableMileage.ClientIdColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsMileageAllowanceNull() As Boolean
            Return Me.IsNull(Me.tableMileage.MileageAllowanceColumn)
        End Function

        Public Sub SetMileageAllowanceNull()
            Me(Me.tableMileage.MileageAllowanceColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsMileageIdNull() As Boolean
            Return Me.IsNull(Me.tableMileage.MileageIdColumn)
        End Function

        Public Sub SetMileageIdNull()
            Me(Me.tableMileage.MileageIdColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsPassenger1BusinessMilesNull() As Boolean
            Return Me.IsNull(Me.tableMileage.Passenger1BusinessMilesColumn)
        End Function

        Public Sub SetPassenger1BusinessMilesNull()
            Me(Me.tableMileage.Passenger1BusinessMilesColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsPassenger1ExtraPaidNull() As Boolean
            Return Me.IsNull(Me.tableMileage.Passenger1ExtraPaidColumn)
        End Function

        Public Sub SetPassenger1ExtraPaidNull()
            Me(Me.tableMileage.Passenger1ExtraPaidColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsPassenger2BusinessMilesNull() As Boolean
            Return Me.IsNull(Me.tableMileage.Passenger2BusinessMilesColumn)
        End Function

        Public Sub SetPassenger2BusinessMilesNull()
            Me(Me.tableMileage.Passenger2BusinessMilesColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsPassenger2ExtraPaidNull() As Boolean
            Return Me.IsNull(Me.tableMileage.Passenger2ExtraPaidColumn)
        End Function

        Public Sub SetPassenger2ExtraPaidNull()
            Me(Me.tableMileage.Passenger2ExtraPaidColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsPassenger3BusinessMilesNull() As Boolean
            Return Me.IsNull(Me.tableMileage.Passenger3BusinessMilesColumn)
        End Function

        Public Sub SetPassenger3BusinessMilesNull()
            Me(Me.tableMileage.Passenger3BusinessMilesColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsPassenger3ExtraPaidNull() As Boolean
            Return Me.IsNull(Me.tableMileage.Passenger3ExtraPaidColumn)
        End Function

        Public Sub SetPassenger3ExtraPaidNull()
            Me(Me.tableMileage.Passenger3ExtraPaidColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsPassenger4BusinessMilesNull() As Boolean
            Return Me.IsNull(Me.tableMileage.Passenger4BusinessMilesColumn)
        End Function

        Public Sub SetPassenger4BusinessMilesNull()
            Me(Me.tableMileage.Passenger4BusinessMilesColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsPassenger4ExtraPaidNull() As Boolean
            Return Me.IsNull(Me.tableMileage.Passenger4ExtraPaidColumn)
        End Function

        Public Sub SetPassenger4ExtraPaidNull()
            Me(Me.tableMileage.Passenger4ExtraPaidColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsPassenger5BusinessMilesNull() As Boolean
            Return Me.IsNull(Me.tableMileage.Passenger5BusinessMilesColumn)
        End Function

        Public Sub SetPassenger5BusinessMilesNull()
            Me(Me.tableMileage.Passenger5BusinessMilesColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsPassenger5ExtraPaidNull() As Boolean
            Return Me.IsNull(Me.tableMileage.Passenger5ExtraPaidColumn)
        End Function

        Public Sub SetPassenger5ExtraPaidNull()
            Me(Me.tableMileage.Passenger5ExtraPaidColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsTaxYearNull() As Boolean
            Return Me.IsNull(Me.tableMileage.TaxYearColumn)
        End Function

        Public Sub SetTaxYearNull()
            Me(Me.tableMileage.TaxYearColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsTotalEmployerPaidNull() As Boolean
            Return Me.IsNull(Me.tableMileage.TotalEmployerPaidColumn)
        End Function

        Public Sub SetTotalEmployerPaidNull()
            Me(Me.tableMileage.TotalEmployerPaidColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsTotalMileageNull() As Boolean
            Return Me.IsNull(Me.tableMileage.TotalMileageColumn)
        End Function

        Public Sub SetTotalMileageNull()
            Me(Me.tableMileage.TotalMileageColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsVehicleTypeNull() As Boolean
            Return Me.IsNull(Me.tableMileage.VehicleTypeColumn)
        End Function

        Public Sub SetVehicleTypeNull()
            Me(Me.tableMileage.VehicleTypeColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsTotalPassengerMilesNull() As Boolean
            Return Me.IsNull(Me.tableMileage.TotalPassengerMilesColumn)
        End Function

        Public Sub SetTotalPassengerMilesNull()
            Me(Me.tableMileage.TotalPassengerMilesColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsTotalPassengerPaidNull() As Boolean
            Return Me.IsNull(Me.tableMileage.TotalPassengerPaidColumn)
        End Function

        Public Sub SetTotalPassengerPaidNull()
            Me(Me.tableMileage.TotalPassengerPaidColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsDescriptionNull() As Boolean
            Return Me.IsNull(Me.tableMileage.DescriptionColumn)
        End Function

        Public Sub SetDescriptionNull()
            Me(Me.tableMileage.DescriptionColumn) = Global.System.Convert.DBNull
        End Sub
    End Class

    <Global.System.Diagnostics.DebuggerStepThrough()> _
    Public Class MileageRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As MileageRow

        Private eventAction As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As MileageRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As MileageRow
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
    Partial Public Class CarsDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable

        Private columncarsId As Global.System.Data.DataColumn

        Private columnExpr1 As Global.System.Data.DataColumn

        Private columnClientId As Global.System.Data.DataColumn

        Private columnDescription As Global.System.Data.DataColumn

        Private columnMake As Global.System.Data.DataColumn

        Private columnModel As Global.System.Data.DataColumn

        Private columnregNo As Global.System.Data.DataColumn

        Private columnClientCarsId As Global.System.Data.DataColumn

        Private columnDateAvailable As Global.System.Data.DataColumn

        Private columnDateWithdrawn As Global.System.Data.DataColumn

        Private columnRecordType As Global.System.Data.DataColumn

        Private columnReplacingRegNo As Global.System.Data.DataColumn

        Friend Sub New()
            MyBase.New("Cars")
            Me.InitClass()
        End Sub

        Public Event CarsRowChanged As CarsRowChangeEventHandler

        Public Event CarsRowChanging As CarsRowChangeEventHandler

        Public Event CarsRowDeleted As CarsRowChangeEventHandler

        Public Event CarsRowDeleting As CarsRowChangeEventHandler

    End Class

End Class

#End If
