Partial Public Class NewDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class P46CarsDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private Sub InitClass()
            Me.columnEmployersName = New Global.System.Data.DataColumn("EmployersName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEmployersName)
            Me.columnEployerPhone = New Global.System.Data.DataColumn("EployerPhone", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEployerPhone)
            Me.columnEmployerRef = New Global.System.Data.DataColumn("EmployerRef", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEmployerRef)
            Me.columnEmployeeName = New Global.System.Data.DataColumn("EmployeeName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEmployeeName)
            Me.columnEmployeeNINo = New Global.System.Data.DataColumn("EmployeeNINo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEmployeeNINo)
            Me.columnProvidedCar = New Global.System.Data.DataColumn("ProvidedCar", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnProvidedCar)
            Me.columnReplacedCar = New Global.System.Data.DataColumn("ReplacedCar", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnReplacedCar)
            Me.columnReplacedMake = New Global.System.Data.DataColumn("ReplacedMake", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnReplacedMake)
            Me.columnReplacedModel = New Global.System.Data.DataColumn("ReplacedModel", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnReplacedModel)
            Me.columnReplacedEngineSize = New Global.System.Data.DataColumn("ReplacedEngineSize", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnReplacedEngineSize)
            Me.columnProvided2ndCar = New Global.System.Data.DataColumn("Provided2ndCar", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnProvided2ndCar)
            Me.columnRateIncreased = New Global.System.Data.DataColumn("RateIncreased", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRateIncreased)
            Me.columnWithdrawnCar = New Global.System.Data.DataColumn("WithdrawnCar", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnWithdrawnCar)
            Me.columnDateWithdrawn = New Global.System.Data.DataColumn("DateWithdrawn", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDateWithdrawn)
            Me.columnWithdrawnMake = New Global.System.Data.DataColumn("WithdrawnMake", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnWithdrawnMake)
            Me.columnWithdrawnModel = New Global.System.Data.DataColumn("WithdrawnModel", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnWithdrawnModel)
            Me.columnWithdrawnEngineSize = New Global.System.Data.DataColumn("WithdrawnEngineSize", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnWithdrawnEngineSize)
            Me.columnProvidedMake = New Global.System.Data.DataColumn("ProvidedMake", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnProvidedMake)
            Me.columnProvidedEngineSize = New Global.System.Data.DataColumn("ProvidedEngineSize", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnProvidedEngineSize)
            Me.columnProvidedEngineCategory = New Global.System.Data.DataColumn("ProvidedEngineCategory", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnProvidedEngineCategory)
            Me.columnProvidedDateRegistered = New Global.System.Data.DataColumn("ProvidedDateRegistered", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnProvidedDateRegistered)
            Me.columnProvidedFuel = New Global.System.Data.DataColumn("ProvidedFuel", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnProvidedFuel)
            Me.columnCO2Grams = New Global.System.Data.DataColumn("CO2Grams", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCO2Grams)
            Me.columnCO2Before98 = New Global.System.Data.DataColumn("CO2Before98", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCO2Before98)
            Me.columnCO2After98 = New Global.System.Data.DataColumn("CO2After98", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCO2After98)
            Me.columnPriceCar = New Global.System.Data.DataColumn("PriceCar", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPriceCar)
            Me.columnPriceAccessories = New Global.System.Data.DataColumn("PriceAccessories", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPriceAccessories)
            Me.columnDateMadeAvailable = New Global.System.Data.DataColumn("DateMadeAvailable", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDateMadeAvailable)
            Me.columnCapitalContribution = New Global.System.Data.DataColumn("CapitalContribution", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCapitalContribution)
            Me.columnPrivateUse = New Global.System.Data.DataColumn("PrivateUse", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPrivateUse)
            Me.columnUseFrequency = New Global.System.Data.DataColumn("UseFrequency", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUseFrequency)
            Me.columnFuelPrivate = New Global.System.Data.DataColumn("FuelPrivate", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFuelPrivate)
            Me.columnFuelPayByEmpee = New Global.System.Data.DataColumn("FuelPayByEmpee", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFuelPayByEmpee)
            Me.columnEmployersName.MaxLength = 50
            Me.columnEployerPhone.MaxLength = 50
            Me.columnEmployerRef.MaxLength = 50
            Me.columnEmployeeName.MaxLength = 50
            Me.columnEmployeeNINo.MaxLength = 50
            Me.columnReplacedMake.MaxLength = 50
            Me.columnReplacedModel.MaxLength = 50
            Me.columnDateWithdrawn.MaxLength = 10
            Me.columnWithdrawnMake.MaxLength = 50
            Me.columnWithdrawnModel.MaxLength = 50
            Me.columnProvidedMake.MaxLength = 50
            Me.columnProvidedDateRegistered.MaxLength = 10
            Me.columnProvidedFuel.MaxLength = 50
            Me.columnDateMadeAvailable.MaxLength = 10
        End Sub
        
        Public Function NewP46CarsRow() As P46CarsRow
            Return CType(Me.NewRow,P46CarsRow)
        End Function
        
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New P46CarsRow(builder)
        End Function
        
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(P46CarsRow)
        End Function
        
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent P46CarsRowChanged(Me, New P46CarsRowChangeEvent(CType(e.Row,P46CarsRow), e.Action))
        End Sub
        
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent P46CarsRowChanging(Me, New P46CarsRowChangeEvent(CType(e.Row,P46CarsRow), e.Action))
        End Sub
        
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent P46CarsRowDeleted(Me, New P46CarsRowChangeEvent(CType(e.Row,P46CarsRow), e.Action))
        End Sub
        
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent P46CarsRowDeleting(Me, New P46CarsRowChangeEvent(CType(e.Row,P46CarsRow), e.Action))
        End Sub
        
        Public Sub RemoveP46CarsRow(ByVal row As P46CarsRow)
            Me.Rows.Remove(row)
        End Sub
        
    End Class
    
    <Global.System.Diagnostics.DebuggerStepThrough()>  _
    Partial Public Class P46CarsRow
        Inherits Global.System.Data.DataRow
        
        Private tableP46Cars As P46CarsDataTable
        
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableP46Cars = CType(Me.Table,P46CarsDataTable)
        End Sub
        
        Public Property EmployersName() As String
            Get
                Try 
                    Return CType(Me(Me.tableP46Cars.EmployersNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableP46Cars.EmployersNameColumn) = value
            End Set
        End Property
        
        Public Property EployerPhone() As String
            Get
                Try 
                    Return CType(Me(Me.tableP46Cars.EployerPhoneColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableP46Cars.EployerPhoneColumn) = value
            End Set
        End Property
        
        Public Property EmployerRef() As String
            Get
                Try 
                    Return CType(Me(Me.tableP46Cars.EmployerRefColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableP46Cars.EmployerRefColumn) = value
            End Set
        End Property
        
        Public Property EmployeeName() As String
            Get
                Try 
                    Return CType(Me(Me.tableP46Cars.EmployeeNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableP46Cars.EmployeeNameColumn) = value
            End Set
        End Property
        
        Public Property EmployeeNINo() As String
            Get
                Try 
                    Return CType(Me(Me.tableP46Cars.EmployeeNINoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableP46Cars.EmployeeNINoColumn) = value
            End Set
        End Property
        
        Public Property ProvidedCar() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableP46Cars.ProvidedCarColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableP46Cars.ProvidedCarColumn) = value
            End Set
        End Property
        
        Public Property ReplacedCar() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableP46Cars.ReplacedCarColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableP46Cars.ReplacedCarColumn) = value
            End Set
        End Property
        
        Public Property ReplacedMake() As String
            Get
                Try 
                    Return CType(Me(Me.tableP46Cars.ReplacedMakeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableP46Cars.ReplacedMakeColumn) = value
            End Set
        End Property
        
        Public Property ReplacedModel() As String
            Get
                Try 
                    Return CType(Me(Me.tableP46Cars.ReplacedModelColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableP46Cars.ReplacedModelColumn) = value
            End Set
        End Property
        
        Public Property ReplacedEngineSize() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableP46Cars.ReplacedEngineSizeColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableP46Cars.ReplacedEngineSizeColumn) = value
            End Set
        End Property
        
        Public Property Provided2ndCar() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableP46Cars.Provided2ndCarColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableP46Cars.Provided2ndCarColumn) = value
            End Set
        End Property
        
        Public Property RateIncreased() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableP46Cars.RateIncreasedColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableP46Cars.RateIncreasedColumn) = value
            End Set
        End Property
        
        Public Property WithdrawnCar() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableP46Cars.WithdrawnCarColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableP46Cars.WithdrawnCarColumn) = value
            End Set
        End Property
        
        Public Property DateWithdrawn() As String
            Get
                Try 
                    Return CType(Me(Me.tableP46Cars.DateWithdrawnColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableP46Cars.DateWithdrawnColumn) = value
            End Set
        End Property
        
        Public Property WithdrawnMake() As String
            Get
                Try 
                    Return CType(Me(Me.tableP46Cars.WithdrawnMakeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableP46Cars.WithdrawnMakeColumn) = value
            End Set
        End Property
        
        Public Property WithdrawnModel() As String
            Get
                Try 
                    Return CType(Me(Me.tableP46Cars.WithdrawnModelColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableP46Cars.WithdrawnModelColumn) = value
            End Set
        End Property
        
        Public Property WithdrawnEngineSize() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableP46Cars.WithdrawnEngineSizeColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableP46Cars.WithdrawnEngineSizeColumn) = value
            End Set
        End Property
        
        Public Property ProvidedMake() As String
            Get
                Try 
                    Return CType(Me(Me.tableP46Cars.ProvidedMakeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableP46Cars.ProvidedMakeColumn) = value
            End Set
        End Property
        
        Public Property ProvidedEngineSize() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableP46Cars.ProvidedEngineSizeColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableP46Cars.ProvidedEngineSizeColumn) = value
            End Set
        End Property
        
        Public Property ProvidedEngineCategory() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableP46Cars.ProvidedEngineCategoryColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableP46Cars.ProvidedEngineCategoryColumn) = value
            End Set
        End Property
        
        Public Property ProvidedDateRegistered() As String
            Get
                Try 
                    Return CType(Me(Me.tableP46Cars.ProvidedDateRegisteredColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableP46Cars.ProvidedDateRegisteredColumn) = value
            End Set
        End Property
        
        Public Property ProvidedFuel() As String
            Get
                Try 
                    Return CType(Me(Me.tableP46Cars.ProvidedFuelColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableP46Cars.ProvidedFuelColumn) = value
            End Set
        End Property
        
        Public Property CO2Grams() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableP46Cars.CO2GramsColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableP46Cars.CO2GramsColumn) = value
            End Set
        End Property
        
        Public Property CO2Before98() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableP46Cars.CO2Before98Column),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableP46Cars.CO2Before98Column) = value
            End Set
        End Property
        
        Public Property CO2After98() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableP46Cars.CO2After98Column),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableP46Cars.CO2After98Column) = value
            End Set
        End Property
        
        Public Property PriceCar() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableP46Cars.PriceCarColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableP46Cars.PriceCarColumn) = value
            End Set
        End Property
        
        Public Property PriceAccessories() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableP46Cars.PriceAccessoriesColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableP46Cars.PriceAccessoriesColumn) = value
            End Set
        End Property
        
        Public Property DateMadeAvailable() As String
            Get
                Try 
                    Return CType(Me(Me.tableP46Cars.DateMadeAvailableColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableP46Cars.DateMadeAvailableColumn) = value
            End Set
        End Property
        
        Public Property CapitalContribution() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableP46Cars.CapitalContributionColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableP46Cars.CapitalContributionColumn) = value
            End Set
        End Property
        
        Public Property PrivateUse() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableP46Cars.PrivateUseColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableP46Cars.PrivateUseColumn) = value
            End Set
        End Property
        
        Public Property UseFrequency() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableP46Cars.UseFrequencyColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableP46Cars.UseFrequencyColumn) = value
            End Set
        End Property
        
        Public Property FuelPrivate() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableP46Cars.FuelPrivateColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableP46Cars.FuelPrivateColumn) = value
            End Set
        End Property
        
        Public Property FuelPayByEmpee() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableP46Cars.FuelPayByEmpeeColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableP46Cars.FuelPayByEmpeeColumn) = value
            End Set
        End Property
        
        Public Function IsEmployersNameNull() As Boolean
            Return Me.IsNull(Me.tableP46Cars.EmployersNameColumn)
        End Function
        
        Public Sub SetEmployersNameNull()
            Me(Me.tableP46Cars.EmployersNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsEployerPhoneNull() As Boolean
            Return Me.IsNull(Me.tableP46Cars.EployerPhoneColumn)
        End Function
        
        Public Sub SetEployerPhoneNull()
            Me(Me.tableP46Cars.EployerPhoneColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsEmployerRefNull() As Boolean
            Return Me.IsNull(Me.tableP46Cars.EmployerRefColumn)
        End Function
        
        Public Sub SetEmployerRefNull()
            Me(Me.tableP46Cars.EmployerRefColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsEmployeeNameNull() As Boolean
            Return Me.IsNull(Me.tableP46Cars.EmployeeNameColumn)
        End Function
        
        Public Sub SetEmployeeNameNull()
            Me(Me.tableP46Cars.EmployeeNameColumn) = Global.System.Convert.DBNull
        End Sub
        
    End Class
    
End Class
