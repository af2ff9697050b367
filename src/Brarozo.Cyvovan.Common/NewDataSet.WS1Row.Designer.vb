Option Strict Off
Option Explicit On

Imports System

Partial Public Class NewDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class WS1DataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Public Event WS1RowDeleting As WS1RowChangeEventHandler
        
        Public Event WS1RowDeleted As WS1RowChangeEventHandler
        
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.WS1RowDeletedEvent) Is Nothing) Then
                RaiseEvent WS1RowDeleted(Me, New WS1RowChangeEvent(CType(e.Row,WS1Row), e.Action))
            End If
        End Sub
        
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.WS1RowDeletingEvent) Is Nothing) Then
                RaiseEvent WS1RowDeleting(Me, New WS1RowChangeEvent(CType(e.Row,WS1Row), e.Action))
            End If
        End Sub
        
        Public Sub RemoveWS1Row(ByVal row As WS1Row)
            Me.Rows.Remove(row)
        End Sub
        
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <System.Diagnostics.DebuggerStepThrough()>  _
    Partial Public Class WS1Row
        Inherits Global.System.Data.DataRow
        
        Private tableWS1 As WS1DataTable
        
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableWS1 = CType(Me.Table,WS1DataTable)
        End Sub
        
        Public Property ws1Id As Integer
            Get
                Return CType(Me(Me.tableWS1.ws1IdColumn),Integer)
            End Get
            Set
                Me(Me.tableWS1.ws1IdColumn) = value
            End Set
        End Property
        
        Public Property ClientId As Integer
            Get
                Try 
                    Return CType(Me(Me.tableWS1.ClientIdColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS1.ClientIdColumn) = value
            End Set
        End Property
        
        Public Property EmployerName As String
            Get
                Try 
                    Return CType(Me(Me.tableWS1.EmployerNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS1.EmployerNameColumn) = value
            End Set
        End Property
        
        Public Property EmployeeName As String
            Get
                Try 
                    Return CType(Me(Me.tableWS1.EmployeeNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS1.EmployeeNameColumn) = value
            End Set
        End Property
        
        Public Property PAYETaxRef As String
            Get
                Try 
                    Return CType(Me(Me.tableWS1.PAYETaxRefColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS1.PAYETaxRefColumn) = value
            End Set
        End Property
        
        Public Property WorkNumber As String
            Get
                Try 
                    Return CType(Me(Me.tableWS1.WorkNumberColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS1.WorkNumberColumn) = value
            End Set
        End Property
        
        Public Property NINo As String
            Get
                Try 
                    Return CType(Me(Me.tableWS1.NINoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS1.NINoColumn) = value
            End Set
        End Property
        
        Public Property Address As String
            Get
                Try 
                    Return CType(Me(Me.tableWS1.AddressColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS1.AddressColumn) = value
            End Set
        End Property
        
        Public Property Rent As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableWS1.RentColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS1.RentColumn) = value
            End Set
        End Property
        
        Public Property Accomodation As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableWS1.AccomodationColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS1.AccomodationColumn) = value
            End Set
        End Property
        
        Public Property RentAccom As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableWS1.RentAccomColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS1.RentAccomColumn) = value
            End Set
        End Property
        
        Public Property AmountGood As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableWS1.AmountGoodColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS1.AmountGoodColumn) = value
            End Set
        End Property
        
        Public Property ECalc As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableWS1.ECalcColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS1.ECalcColumn) = value
            End Set
        End Property
        
        Public Property CostAccom As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableWS1.CostAccomColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS1.CostAccomColumn) = value
            End Set
        End Property
        
        Public Property Payments As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableWS1.PaymentsColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS1.PaymentsColumn) = value
            End Set
        End Property
        
        Public Property HCalc As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableWS1.HCalcColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS1.HCalcColumn) = value
            End Set
        End Property
        
        Public Property Excess As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableWS1.ExcessColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS1.ExcessColumn) = value
            End Set
        End Property
        
        Public Property KCalc As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableWS1.KCalcColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS1.KCalcColumn) = value
            End Set
        End Property
        
        Public Property Days As Integer
            Get
                Try 
                    Return CType(Me(Me.tableWS1.DaysColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS1.DaysColumn) = value
            End Set
        End Property
        
        Public Property LCalc As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableWS1.LCalcColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS1.LCalcColumn) = value
            End Set
        End Property
        
        Public Property RentM As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableWS1.RentMColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS1.RentMColumn) = value
            End Set
        End Property
        
        Public Property IncludedRent As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableWS1.IncludedRentColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS1.IncludedRentColumn) = value
            End Set
        End Property
        
        Public Property PCalc As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableWS1.PCalcColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS1.PCalcColumn) = value
            End Set
        End Property
        
        Public Property QResult As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableWS1.QResultColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS1.QResultColumn) = value
            End Set
        End Property
        
        Public Property FromE As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableWS1.FromEColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS1.FromEColumn) = value
            End Set
        End Property
        
        Public Property RCalc As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableWS1.RCalcColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS1.RCalcColumn) = value
            End Set
        End Property
        
        Public Property OtherBenefits As String
            Get
                Try 
                    Return CType(Me(Me.tableWS1.OtherBenefitsColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS1.OtherBenefitsColumn) = value
            End Set
        End Property
        
        Public Property bFullTaxYear As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableWS1.bFullTaxYearColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS1.bFullTaxYearColumn) = value
            End Set
        End Property
        
        Public Property bExpenses As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableWS1.bExpensesColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS1.bExpensesColumn) = value
            End Set
        End Property
        
        Public Property bHeating As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableWS1.bHeatingColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS1.bHeatingColumn) = value
            End Set
        End Property
        
        Public Property bLighting As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableWS1.bLightingColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS1.bLightingColumn) = value
            End Set
        End Property
        
        Public Property bRepairs As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableWS1.bRepairsColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS1.bRepairsColumn) = value
            End Set
        End Property
        
        Public Property bOther As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableWS1.bOtherColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS1.bOtherColumn) = value
            End Set
        End Property
        
        Public Property bFurnitureVal As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableWS1.bFurnitureValColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS1.bFurnitureValColumn) = value
            End Set
        End Property
        
        Public Property bFurnitureBen As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableWS1.bFurnitureBenColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS1.bFurnitureBenColumn) = value
            End Set
        End Property
        
        Public Property RateableValue As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableWS1.RateableValueColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWS1.RateableValueColumn) = value
            End Set
        End Property
        
        Public Function IsClientIdNull() As Boolean
            Return Me.IsNull(Me.tableWS1.ClientIdColumn)
        End Function
        
        Public Sub SetClientIdNull()
            Me(Me.tableWS1.ClientIdColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsEmployerNameNull() As Boolean
            Return Me.IsNull(Me.tableWS1.EmployerNameColumn)
        End Function
        
        Public Sub SetEmployerNameNull()
            Me(Me.tableWS1.EmployerNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsEmployeeNameNull() As Boolean
            Return Me.IsNull(Me.tableWS1.EmployeeNameColumn)
        End Function
        
        Public Sub SetEmployeeNameNull()
            Me(Me.tableWS1.EmployeeNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsPAYETaxRefNull() As Boolean
            Return Me.IsNull(Me.tableWS1.PAYETaxRefColumn)
        End Function
        
        Public Sub SetPAYETaxRefNull()
            Me(Me.tableWS1.PAYETaxRefColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsWorkNumberNull() As Boolean
            Return Me.IsNull(Me.tableWS1.WorkNumberColumn)
        End Function
        
        Public Sub SetWorkNumberNull()
            Me(Me.tableWS1.WorkNumberColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsNINoNull() As Boolean
            Return Me.IsNull(Me.tableWS1.NINoColumn)
        End Function
        
        Public Sub SetNINoNull()
            Me(Me.tableWS1.NINoColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsAddressNull() As Boolean
            Return Me.IsNull(Me.tableWS1.AddressColumn)
        End Function
        
        Public Sub SetAddressNull()
            Me(Me.tableWS1.AddressColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsRentNull() As Boolean
            Return Me.IsNull(Me.tableWS1.RentColumn)
        End Function
        
        Public Sub SetRentNull()
            Me(Me.tableWS1.RentColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsAccomodationNull() As Boolean
            Return Me.IsNull(Me.tableWS1.AccomodationColumn)
        End Function
        
        Public Sub SetAccomodationNull()
            Me(Me.tableWS1.AccomodationColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsRentAccomNull() As Boolean
            Return Me.IsNull(Me.tableWS1.RentAccomColumn)
        End Function
        
        Public Sub SetRentAccomNull()
            Me(Me.tableWS1.RentAccomColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsAmountGoodNull() As Boolean
            Return Me.IsNull(Me.tableWS1.AmountGoodColumn)
        End Function
        
        Public Sub SetAmountGoodNull()
            Me(Me.tableWS1.AmountGoodColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsECalcNull() As Boolean
            Return Me.IsNull(Me.tableWS1.ECalcColumn)
        End Function
        
        Public Sub SetECalcNull()
            Me(Me.tableWS1.ECalcColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsCostAccomNull() As Boolean
            Return Me.IsNull(Me.tableWS1.CostAccomColumn)
        End Function
        
        Public Sub SetCostAccomNull()
            Me(Me.tableWS1.CostAccomColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsPaymentsNull() As Boolean
            Return Me.IsNull(Me.tableWS1.PaymentsColumn)
        End Function
        
        Public Sub SetPaymentsNull()
            Me(Me.tableWS1.PaymentsColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsHCalcNull() As Boolean
            Return Me.IsNull(Me.tableWS1.HCalcColumn)
        End Function
        
        Public Sub SetHCalcNull()
            Me(Me.tableWS1.HCalcColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsExcessNull() As Boolean
            Return Me.IsNull(Me.tableWS1.ExcessColumn)
        End Function
        
        Public Sub SetExcessNull()
            Me(Me.tableWS1.ExcessColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsKCalcNull() As Boolean
            Return Me.IsNull(Me.tableWS1.KCalcColumn)
        End Function
        
        Public Sub SetKCalcNull()
            Me(Me.tableWS1.KCalcColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsDaysNull() As Boolean
            Return Me.IsNull(Me.tableWS1.DaysColumn)
        End Function
        
        Public Sub SetDaysNull()
            Me(Me.tableWS1.DaysColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsLCalcNull() As Boolean
            Return Me.IsNull(Me.tableWS1.LCalcColumn)
        End Function
        
        Public Sub SetLCalcNull()
            Me(Me.tableWS1.LCalcColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsRentMNull() As Boolean
            Return Me.IsNull(Me.tableWS1.RentMColumn)
        End Function
        
        Public Sub SetRentMNull()
            Me(Me.tableWS1.RentMColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsIncludedRentNull() As Boolean
            Return Me.IsNull(Me.tableWS1.IncludedRentColumn)
        End Function
        
        Public Sub SetIncludedRentNull()
            Me(Me.tableWS1.IncludedRentColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsPCalcNull() As Boolean
            Return Me.IsNull(Me.tableWS1.PCalcColumn)
        End Function
        
        Public Sub SetPCalcNull()
            Me(Me.tableWS1.PCalcColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsQResultNull() As Boolean
            Return Me.IsNull(Me.tableWS1.QResultColumn)
        End Function
        
        Public Sub SetQResultNull()
            Me(Me.tableWS1.QResultColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsFromENull() As Boolean
            Return Me.IsNull(Me.tableWS1.FromEColumn)
        End Function
        
        Public Sub SetFromENull()
            Me(Me.tableWS1.FromEColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsRCalcNull() As Boolean
            Return Me.IsNull(Me.tableWS1.RCalcColumn)
        End Function
        
        Public Sub SetRCalcNull()
            Me(Me.tableWS1.RCalcColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsOtherBenefitsNull() As Boolean
            Return Me.IsNull(Me.tableWS1.OtherBenefitsColumn)
        End Function
        
        Public Sub SetOtherBenefitsNull()
            Me(Me.tableWS1.OtherBenefitsColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsbFullTaxYearNull() As Boolean
            Return Me.IsNull(Me.tableWS1.bFullTaxYearColumn)
        End Function
        
        Public Sub SetbFullTaxYearNull()
            Me(Me.tableWS1.bFullTaxYearColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsbExpensesNull() As Boolean
            Return Me.IsNull(Me.tableWS1.bExpensesColumn)
        End Function
        
        Public Sub SetbExpensesNull()
            Me(Me.tableWS1.bExpensesColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsbHeatingNull() As Boolean
            Return Me.IsNull(Me.tableWS1.bHeatingColumn)
        End Function
        
        Public Sub SetbHeatingNull()
            Me(Me.tableWS1.bHeatingColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsbLightingNull() As Boolean
            Return Me.IsNull(Me.tableWS1.bLightingColumn)
        End Function
        
        Public Sub SetbLightingNull()
            Me(Me.tableWS1.bLightingColumn) = Global.System.Convert.DBNull
        End Sub
        
    End Class
    
End Class
