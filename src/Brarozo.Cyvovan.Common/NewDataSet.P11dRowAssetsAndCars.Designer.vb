Option Strict Off
Option Explicit On

Partial Public Class NewDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class P11dRow
        Inherits Global.System.Data.DataRow
        
        Private tableP11d As P11dDataTable
        
        Public Property AssetsCost() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableP11d.AssetsCostColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableP11d.AssetsCostColumn) = value
            End Set
        End Property
        
        Public Property AssetsDeduction() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableP11d.AssetsDeductionColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableP11d.AssetsDeductionColumn) = value
            End Set
        End Property
        
        Public Property AssetsTotal() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableP11d.AssetsTotalColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableP11d.AssetsTotalColumn) = value
            End Set
        End Property
        
        Public Property PaymentsDesc() As String
            Get
                Try 
                    Return CType(Me(Me.tableP11d.PaymentsDescColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableP11d.PaymentsDescColumn) = value
            End Set
        End Property
        
        Public Property PaymentsTotalA() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableP11d.PaymentsTotalAColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableP11d.PaymentsTotalAColumn) = value
            End Set
        End Property
        
        Public Property PaymentsTotalB() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableP11d.PaymentsTotalBColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableP11d.PaymentsTotalBColumn) = value
            End Set
        End Property
        
        Public Property VouchersGross() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableP11d.VouchersGrossColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableP11d.VouchersGrossColumn) = value
            End Set
        End Property
        
        Public Property VouchersDeduction() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableP11d.VouchersDeductionColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableP11d.VouchersDeductionColumn) = value
            End Set
        End Property
        
        Public Property VouchersTotal() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableP11d.VouchersTotalColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableP11d.VouchersTotalColumn) = value
            End Set
        End Property
        
        Public Property LivingAccommodationTotal() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableP11d.LivingAccommodationTotalColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableP11d.LivingAccommodationTotalColumn) = value
            End Set
        End Property
        
        Public Property MileageAllowanceTotal() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableP11d.MileageAllowanceTotalColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableP11d.MileageAllowanceTotalColumn) = value
            End Set
        End Property
        
        Public Property C1Make() As String
            Get
                Try 
                    Return CType(Me(Me.tableP11d.C1MakeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableP11d.C1MakeColumn) = value
            End Set
        End Property
        
        Public Property C2Make() As String
            Get
                Try 
                    Return CType(Me(Me.tableP11d.C2MakeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableP11d.C2MakeColumn) = value
            End Set
        End Property
        
        Public Property C1DateReg() As Date
            Get
                Try 
                    Return CType(Me(Me.tableP11d.C1DateRegColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableP11d.C1DateRegColumn) = value
            End Set
        End Property
        
        Public Property C2DateReg() As Date
            Get
                Try 
                    Return CType(Me(Me.tableP11d.C2DateRegColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableP11d.C2DateRegColumn) = value
            End Set
        End Property
        
        Public Property C1AvailFrom() As Date
            Get
                Try 
                    Return CType(Me(Me.tableP11d.C1AvailFromColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableP11d.C1AvailFromColumn) = value
            End Set
        End Property
        
        Public Property C2AvailFrom() As Date
            Get
                Try 
                    Return CType(Me(Me.tableP11d.C2AvailFromColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableP11d.C2AvailFromColumn) = value
            End Set
        End Property
        
        Public Property C1AvailTo() As Date
            Get
                Try 
                    Return CType(Me(Me.tableP11d.C1AvailToColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableP11d.C1AvailToColumn) = value
            End Set
        End Property
        
        Public Property C2Avail() As Date
            Get
                Try 
                    Return CType(Me(Me.tableP11d.C2AvailColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableP11d.C2AvailColumn) = value
            End Set
        End Property
        
        Public Property C1CO2Emission() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableP11d.C1CO2EmissionColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableP11d.C1CO2EmissionColumn) = value
            End Set
        End Property
        
        Public Property C2CO2Emission() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableP11d.C2CO2EmissionColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableP11d.C2CO2EmissionColumn) = value
            End Set
        End Property
        
        Public Property c1NoApprovedCO2() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableP11d.c1NoApprovedCO2Column),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableP11d.c1NoApprovedCO2Column) = value
            End Set
        End Property
        
        Public Property c2NoApprovedCO2() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableP11d.c2NoApprovedCO2Column),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableP11d.c2NoApprovedCO2Column) = value
            End Set
        End Property
        
        Public Property C1EngineSize() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableP11d.C1EngineSizeColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableP11d.C1EngineSizeColumn) = value
            End Set
        End Property
        
        Public Property C2EngineSize() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableP11d.C2EngineSizeColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableP11d.C2EngineSizeColumn) = value
            End Set
        End Property
        
        Public Property C1Fuel() As String
            Get
                Try 
                    Return CType(Me(Me.tableP11d.C1FuelColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableP11d.C1FuelColumn) = value
            End Set
        End Property
        
        Public Property C2Fuel() As String
            Get
                Try 
                    Return CType(Me(Me.tableP11d.C2FuelColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableP11d.C2FuelColumn) = value
            End Set
        End Property
        
        Public Property c1ListPrice() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableP11d.c1ListPriceColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableP11d.c1ListPriceColumn) = value
            End Set
        End Property
        
        Public Property c2ListPrice() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableP11d.c2ListPriceColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableP11d.c2ListPriceColumn) = value
            End Set
        End Property
        
        Public Property c1AccessoriesAtPurchase() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableP11d.c1AccessoriesAtPurchaseColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableP11d.c1AccessoriesAtPurchaseColumn) = value
            End Set
        End Property
        
        Public Property c2AccessoriesAtPurchase() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableP11d.c2AccessoriesAtPurchaseColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableP11d.c2AccessoriesAtPurchaseColumn) = value
            End Set
        End Property
        
        Public Property c1AccessoriesAdded() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableP11d.c1AccessoriesAddedColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableP11d.c1AccessoriesAddedColumn) = value
            End Set
        End Property
        
        Public Property c2AccessoriesAdded() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableP11d.c2AccessoriesAddedColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableP11d.c2AccessoriesAddedColumn) = value
            End Set
        End Property
        
        Public Property c1CapitalContributions() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableP11d.c1CapitalContributionsColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableP11d.c1CapitalContributionsColumn) = value
            End Set
        End Property
        
        Public Property c2CapitalContributions() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableP11d.c2CapitalContributionsColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableP11d.c2CapitalContributionsColumn) = value
            End Set
        End Property
        
        Public Property c1PaidByEmployee() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableP11d.c1PaidByEmployeeColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableP11d.c1PaidByEmployeeColumn) = value
            End Set
        End Property
        
        Public Property c2PaidByEmployee() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableP11d.c2PaidByEmployeeColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableP11d.c2PaidByEmployeeColumn) = value
            End Set
        End Property
        
        Public Property c1CashEquiv() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableP11d.c1CashEquivColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableP11d.c1CashEquivColumn) = value
            End Set
        End Property
        
        Public Property c2CashEquiv() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableP11d.c2CashEquivColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableP11d.c2CashEquivColumn) = value
            End Set
        End Property
        
        Public Property TotalCashEquiv() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableP11d.TotalCashEquivColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableP11d.TotalCashEquivColumn) = value
            End Set
        End Property
        
        Public Property c1FuelCashEquiv() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableP11d.c1FuelCashEquivColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableP11d.c1FuelCashEquivColumn) = value
            End Set
        End Property
        
        Public Property c2FuelCashEquiv() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableP11d.c2FuelCashEquivColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableP11d.c2FuelCashEquivColumn) = value
            End Set
        End Property
        
        Public Property TotalFuelCashEquiv() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableP11d.TotalFuelCashEquivColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableP11d.TotalFuelCashEquivColumn) = value
            End Set
        End Property
        
        Public Property VansCashEqiv() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableP11d.VansCashEqivColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableP11d.VansCashEqivColumn) = value
            End Set
        End Property
        
        Public Property l1JointBorrowers() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableP11d.l1JointBorrowersColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableP11d.l1JointBorrowersColumn) = value
            End Set
        End Property
        
        Public Property l2JointBorrowers() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableP11d.l2JointBorrowersColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableP11d.l2JointBorrowersColumn) = value
            End Set
        End Property
        
        Public Property l1AmmtLoanMade() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableP11d.l1AmmtLoanMadeColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableP11d.l1AmmtLoanMadeColumn) = value
            End Set
        End Property
        
        Public Property l2AmmtLoanMade() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableP11d.l2AmmtLoanMadeColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableP11d.l2AmmtLoanMadeColumn) = value
            End Set
        End Property
        
        Public Property l1AmmtLoanDisharged() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableP11d.l1AmmtLoanDishargedColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableP11d.l1AmmtLoanDishargedColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
