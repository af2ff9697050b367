Option Strict Off
Option Explicit On

Partial Public Class NewDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class P11dRow
        Inherits Global.System.Data.DataRow
        
        Public Property l2AmmtLoanDisharged() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableP11d.l2AmmtLoanDishargedColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableP11d.l2AmmtLoanDishargedColumn) = value
            End Set
        End Property
        
        Public Property l1MaxAmmtOutstanding() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableP11d.l1MaxAmmtOutstandingColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableP11d.l1MaxAmmtOutstandingColumn) = value
            End Set
        End Property
        
        Public Property l2MaxAmmtOutstanding() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableP11d.l2MaxAmmtOutstandingColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableP11d.l2MaxAmmtOutstandingColumn) = value
            End Set
        End Property
        
        Public Property l1TotalIntPaid() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableP11d.l1TotalIntPaidColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableP11d.l1TotalIntPaidColumn) = value
            End Set
        End Property
        
        Public Property l2TotalIntPaid() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableP11d.l2TotalIntPaidColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableP11d.l2TotalIntPaidColumn) = value
            End Set
        End Property
        
        Public Property l1DateLoanMade() As Date
            Get
                Try 
                    Return CType(Me(Me.tableP11d.l1DateLoanMadeColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableP11d.l1DateLoanMadeColumn) = value
            End Set
        End Property
        
        Public Property l2DateLoanMade() As Date
            Get
                Try 
                    Return CType(Me(Me.tableP11d.l2DateLoanMadeColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableP11d.l2DateLoanMadeColumn) = value
            End Set
        End Property
        
        Public Property l1DateLoanDischarged() As Date
            Get
                Try 
                    Return CType(Me(Me.tableP11d.l1DateLoanDischargedColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableP11d.l1DateLoanDischargedColumn) = value
            End Set
        End Property
        
        Public Property l2DateLoanDischarged() As Date
            Get
                Try 
                    Return CType(Me(Me.tableP11d.l2DateLoanDischargedColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableP11d.l2DateLoanDischargedColumn) = value
            End Set
        End Property
        
        Public Property l1CashEquiv() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableP11d.l1CashEquivColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableP11d.l1CashEquivColumn) = value
            End Set
        End Property
        
        Public Property l2CashEquiv() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableP11d.l2CashEquivColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableP11d.l2CashEquivColumn) = value
            End Set
        End Property
        
        Public Property PrivateMedicalCost() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableP11d.PrivateMedicalCostColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableP11d.PrivateMedicalCostColumn) = value
            End Set
        End Property
        
        Public Property PrivateMedicalDed() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableP11d.PrivateMedicalDedColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableP11d.PrivateMedicalDedColumn) = value
            End Set
        End Property
        
        Public Property PrivateMedicalCashEquiv() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableP11d.PrivateMedicalCashEquivColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableP11d.PrivateMedicalCashEquivColumn) = value
            End Set
        End Property
        
        Public Property QualifyingRelocation() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableP11d.QualifyingRelocationColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableP11d.QualifyingRelocationColumn) = value
            End Set
        End Property
        
        Public Property ServicesSuppliedCost() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableP11d.ServicesSuppliedCostColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableP11d.ServicesSuppliedCostColumn) = value
            End Set
        End Property
        
        Public Property ServicesSuppliedDed() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableP11d.ServicesSuppliedDedColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableP11d.ServicesSuppliedDedColumn) = value
            End Set
        End Property
        
        Public Property ServicesSuppliedCashEquiv() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableP11d.ServicesSuppliedCashEquivColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableP11d.ServicesSuppliedCashEquivColumn) = value
            End Set
        End Property
        
        Public Property AssetsDisposalDesc() As String
            Get
                Try 
                    Return CType(Me(Me.tableP11d.AssetsDisposalDescColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableP11d.AssetsDisposalDescColumn) = value
            End Set
        End Property
        
        Public Property AssetsDisposalAnnualValue() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableP11d.AssetsDisposalAnnualValueColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableP11d.AssetsDisposalAnnualValueColumn) = value
            End Set
        End Property
        
        Public Property AssetsDisposalDed() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableP11d.AssetsDisposalDedColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableP11d.AssetsDisposalDedColumn) = value
            End Set
        End Property
        
        Public Property AssetsDisposalCashEquiv() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableP11d.AssetsDisposalCashEquivColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableP11d.AssetsDisposalCashEquivColumn) = value
            End Set
        End Property
        
        Public Property Shares() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableP11d.SharesColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableP11d.SharesColumn) = value
            End Set
        End Property
        
        Public Property _1OtherItemsDesc() As String
            Get
                Try 
                    Return CType(Me(Me.tableP11d._1OtherItemsDescColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableP11d._1OtherItemsDescColumn) = value
            End Set
        End Property
        
        Public Property _1OtherItemsCost() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableP11d._1OtherItemsCostColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableP11d._1OtherItemsCostColumn) = value
            End Set
        End Property
        
        Public Property _1OtherItemsDed() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableP11d._1OtherItemsDedColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableP11d._1OtherItemsDedColumn) = value
            End Set
        End Property
        
        Public Property _1OtherItemsCashEquiv() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableP11d._1OtherItemsCashEquivColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableP11d._1OtherItemsCashEquivColumn) = value
            End Set
        End Property
        
        Public Property _2OtherItemsDesc() As String
            Get
                Try 
                    Return CType(Me(Me.tableP11d._2OtherItemsDescColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableP11d._2OtherItemsDescColumn) = value
            End Set
        End Property
        
        Public Property _2OtherItemsCost() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableP11d._2OtherItemsCostColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableP11d._2OtherItemsCostColumn) = value
            End Set
        End Property
        
        Public Property _2OtherItemsDed() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableP11d._2OtherItemsDedColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableP11d._2OtherItemsDedColumn) = value
            End Set
        End Property
        
        Public Property _2OtherItemsCashEquiv() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableP11d._2OtherItemsCashEquivColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableP11d._2OtherItemsCashEquivColumn) = value
            End Set
        End Property
        
        Public Property OtherItemsTaxPaid() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableP11d.OtherItemsTaxPaidColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableP11d.OtherItemsTaxPaidColumn) = value
            End Set
        End Property
        
        Public Property ExpPayTravelleingCost() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableP11d.ExpPayTravelleingCostColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableP11d.ExpPayTravelleingCostColumn) = value
            End Set
        End Property
        
        Public Property ExpPayTavellingDed() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableP11d.ExpPayTavellingDedColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableP11d.ExpPayTavellingDedColumn) = value
            End Set
        End Property
        
        Public Property ExpPayTravellingCashEquiv() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableP11d.ExpPayTravellingCashEquivColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableP11d.ExpPayTravellingCashEquivColumn) = value
            End Set
        End Property
        
        Public Property ExpPayEntertainmentYes() As String
            Get
                Try 
                    Return CType(Me(Me.tableP11d.ExpPayEntertainmentYesColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableP11d.ExpPayEntertainmentYesColumn) = value
            End Set
        End Property
        
        Public Property ExpPayEntertainmentCost() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableP11d.ExpPayEntertainmentCostColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableP11d.ExpPayEntertainmentCostColumn) = value
            End Set
        End Property
        
        Public Property ExpPayEntertainmentDed() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableP11d.ExpPayEntertainmentDedColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableP11d.ExpPayEntertainmentDedColumn) = value
            End Set
        End Property
        
        Public Property ExpPayEntertainmentCashEquiv() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableP11d.ExpPayEntertainmentCashEquivColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableP11d.ExpPayEntertainmentCashEquivColumn) = value
            End Set
        End Property
        
        Public Property ExpPayGeneralCost() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableP11d.ExpPayGeneralCostColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableP11d.ExpPayGeneralCostColumn) = value
            End Set
        End Property
        
        Public Property ExpPayGeneralDed() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableP11d.ExpPayGeneralDedColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableP11d.ExpPayGeneralDedColumn) = value
            End Set
        End Property
        
        Public Property ExpPayGeneralCashEquiv() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableP11d.ExpPayGeneralCashEquivColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableP11d.ExpPayGeneralCashEquivColumn) = value
            End Set
        End Property
        
        Public Property ExpPayPhoneCost() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableP11d.ExpPayPhoneCostColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableP11d.ExpPayPhoneCostColumn) = value
            End Set
        End Property
        
        Public Property ExpPayPhoneDed() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableP11d.ExpPayPhoneDedColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableP11d.ExpPayPhoneDedColumn) = value
            End Set
        End Property
        
        Public Property ExpPayPhoneCashEquiv() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableP11d.ExpPayPhoneCashEquivColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableP11d.ExpPayPhoneCashEquivColumn) = value
            End Set
        End Property
        
        Public Property ExpPayRelocationCost() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableP11d.ExpPayRelocationCostColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableP11d.ExpPayRelocationCostColumn) = value
            End Set
        End Property
        
        Public Property ExpPayRelocationDed() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableP11d.ExpPayRelocationDedColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableP11d.ExpPayRelocationDedColumn) = value
            End Set
        End Property
        
        Public Property ExpPayRelocationCashEquiv() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableP11d.ExpPayRelocationCashEquivColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableP11d.ExpPayRelocationCashEquivColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
