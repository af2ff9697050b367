Partial Public Class NewDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class P11dRow
        Inherits Global.System.Data.DataRow
        
        Public Property ExpPayOtherDesc() As String
            Get
                Try 
                    Return CType(Me(Me.tableP11d.ExpPayOtherDescColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableP11d.ExpPayOtherDescColumn) = value
            End Set
        End Property
        
        Public Property ExpPayOtherCost() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableP11d.ExpPayOtherCostColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableP11d.ExpPayOtherCostColumn) = value
            End Set
        End Property
        
        Public Property ExpPayOtherDed() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableP11d.ExpPayOtherDedColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableP11d.ExpPayOtherDedColumn) = value
            End Set
        End Property
        
        Public Property ExpPayOtherCashEquiv() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableP11d.ExpPayOtherCashEquivColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableP11d.ExpPayOtherCashEquivColumn) = value
            End Set
        End Property
        
        Public Property DateFuelWithdrawn() As Date
            Get
                Try 
                    Return CType(Me(Me.tableP11d.DateFuelWithdrawnColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableP11d.DateFuelWithdrawnColumn) = value
            End Set
        End Property
        
        Public Property c1DateFuelWithdrawn() As Date
            Get
                Try 
                    Return CType(Me(Me.tableP11d.c1DateFuelWithdrawnColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableP11d.c1DateFuelWithdrawnColumn) = value
            End Set
        End Property
        
        Public Property c2DateFuelWithdrawn() As Date
            Get
                Try 
                    Return CType(Me(Me.tableP11d.c2DateFuelWithdrawnColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableP11d.c2DateFuelWithdrawnColumn) = value
            End Set
        End Property
        
        Public Property Reinstated() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableP11d.ReinstatedColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableP11d.ReinstatedColumn) = value
            End Set
        End Property
        
        Public Property c1Reinstated() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableP11d.c1ReinstatedColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableP11d.c1ReinstatedColumn) = value
            End Set
        End Property
        
        Public Property c2Reinstated() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableP11d.c2ReinstatedColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableP11d.c2ReinstatedColumn) = value
            End Set
        End Property
        
        Public Property LoansCount() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableP11d.LoansCountColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableP11d.LoansCountColumn) = value
            End Set
        End Property
        
        Public Function IsEmployersNameNull() As Boolean
            Return Me.IsNull(Me.tableP11d.EmployersNameColumn)
        End Function
        
        Public Sub SetEmployersNameNull()
            Me(Me.tableP11d.EmployersNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsEmployeesNameNull() As Boolean
            Return Me.IsNull(Me.tableP11d.EmployeesNameColumn)
        End Function
        
        Public Sub SetEmployeesNameNull()
            Me(Me.tableP11d.EmployeesNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsIsDirectorNull() As Boolean
            Return Me.IsNull(Me.tableP11d.IsDirectorColumn)
        End Function
        
        Public Sub SetIsDirectorNull()
            Me(Me.tableP11d.IsDirectorColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsPAYETaxRefNull() As Boolean
            Return Me.IsNull(Me.tableP11d.PAYETaxRefColumn)
        End Function
        
        Public Sub SetPAYETaxRefNull()
            Me(Me.tableP11d.PAYETaxRefColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsWorksNoNull() As Boolean
            Return Me.IsNull(Me.tableP11d.WorksNoColumn)
        End Function
        
        Public Sub SetWorksNoNull()
            Me(Me.tableP11d.WorksNoColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsNINoNull() As Boolean
            Return Me.IsNull(Me.tableP11d.NINoColumn)
        End Function
        
        Public Sub SetNINoNull()
            Me(Me.tableP11d.NINoColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsAssetsDescNull() As Boolean
            Return Me.IsNull(Me.tableP11d.AssetsDescColumn)
        End Function
        
        Public Sub SetAssetsDescNull()
            Me(Me.tableP11d.AssetsDescColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsAssetsCostNull() As Boolean
            Return Me.IsNull(Me.tableP11d.AssetsCostColumn)
        End Function
        
        Public Sub SetAssetsCostNull()
            Me(Me.tableP11d.AssetsCostColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsAssetsDeductionNull() As Boolean
            Return Me.IsNull(Me.tableP11d.AssetsDeductionColumn)
        End Function
        
        Public Sub SetAssetsDeductionNull()
            Me(Me.tableP11d.AssetsDeductionColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsAssetsTotalNull() As Boolean
            Return Me.IsNull(Me.tableP11d.AssetsTotalColumn)
        End Function
        
        Public Sub SetAssetsTotalNull()
            Me(Me.tableP11d.AssetsTotalColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsPaymentsDescNull() As Boolean
            Return Me.IsNull(Me.tableP11d.PaymentsDescColumn)
        End Function
        
        Public Sub SetPaymentsDescNull()
            Me(Me.tableP11d.PaymentsDescColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsPaymentsTotalANull() As Boolean
            Return Me.IsNull(Me.tableP11d.PaymentsTotalAColumn)
        End Function
        
        Public Sub SetPaymentsTotalANull()
            Me(Me.tableP11d.PaymentsTotalAColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsPaymentsTotalBNull() As Boolean
            Return Me.IsNull(Me.tableP11d.PaymentsTotalBColumn)
        End Function
        
        Public Sub SetPaymentsTotalBNull()
            Me(Me.tableP11d.PaymentsTotalBColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsVouchersGrossNull() As Boolean
            Return Me.IsNull(Me.tableP11d.VouchersGrossColumn)
        End Function
        
        Public Sub SetVouchersGrossNull()
            Me(Me.tableP11d.VouchersGrossColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsVouchersDeductionNull() As Boolean
            Return Me.IsNull(Me.tableP11d.VouchersDeductionColumn)
        End Function
        
        Public Sub SetVouchersDeductionNull()
            Me(Me.tableP11d.VouchersDeductionColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsVouchersTotalNull() As Boolean
            Return Me.IsNull(Me.tableP11d.VouchersTotalColumn)
        End Function
        
        Public Sub SetVouchersTotalNull()
            Me(Me.tableP11d.VouchersTotalColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsLivingAccommodationTotalNull() As Boolean
            Return Me.IsNull(Me.tableP11d.LivingAccommodationTotalColumn)
        End Function
        
        Public Sub SetLivingAccommodationTotalNull()
            Me(Me.tableP11d.LivingAccommodationTotalColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsMileageAllowanceTotalNull() As Boolean
            Return Me.IsNull(Me.tableP11d.MileageAllowanceTotalColumn)
        End Function
        
        Public Sub SetMileageAllowanceTotalNull()
            Me(Me.tableP11d.MileageAllowanceTotalColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsC1MakeNull() As Boolean
            Return Me.IsNull(Me.tableP11d.C1MakeColumn)
        End Function
        
        Public Sub SetC1MakeNull()
            Me(Me.tableP11d.C1MakeColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsC2MakeNull() As Boolean
            Return Me.IsNull(Me.tableP11d.C2MakeColumn)
        End Function
        
        Public Sub SetC2MakeNull()
            Me(Me.tableP11d.C2MakeColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsC1DateRegNull() As Boolean
            Return Me.IsNull(Me.tableP11d.C1DateRegColumn)
        End Function
        
        Public Sub SetC1DateRegNull()
            Me(Me.tableP11d.C1DateRegColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsC2DateRegNull() As Boolean
            Return Me.IsNull(Me.tableP11d.C2DateRegColumn)
        End Function
        
        Public Sub SetC2DateRegNull()
            Me(Me.tableP11d.C2DateRegColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsC1AvailFromNull() As Boolean
            Return Me.IsNull(Me.tableP11d.C1AvailFromColumn)
        End Function
        
        Public Sub SetC1AvailFromNull()
            Me(Me.tableP11d.C1AvailFromColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsC2AvailFromNull() As Boolean
            Return Me.IsNull(Me.tableP11d.C2AvailFromColumn)
        End Function
        
        Public Sub SetC2AvailFromNull()
            Me(Me.tableP11d.C2AvailFromColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsC1AvailToNull() As Boolean
            Return Me.IsNull(Me.tableP11d.C1AvailToColumn)
        End Function
        
        Public Sub SetC1AvailToNull()
            Me(Me.tableP11d.C1AvailToColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsC2AvailNull() As Boolean
            Return Me.IsNull(Me.tableP11d.C2AvailColumn)
        End Function
        
        Public Sub SetC2AvailNull()
            Me(Me.tableP11d.C2AvailColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsC1CO2EmissionNull() As Boolean
            Return Me.IsNull(Me.tableP11d.C1CO2EmissionColumn)
        End Function
        
        Public Sub SetC1CO2EmissionNull()
            Me(Me.tableP11d.C1CO2EmissionColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsC2CO2EmissionNull() As Boolean
            Return Me.IsNull(Me.tableP11d.C2CO2EmissionColumn)
        End Function
        
        Public Sub SetC2CO2EmissionNull()
            Me(Me.tableP11d.C2CO2EmissionColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function Isc1NoApprovedCO2Null() As Boolean
            Return Me.IsNull(Me.tableP11d.c1NoApprovedCO2Column)
        End Function
        
        Public Sub Setc1NoApprovedCO2Null()
            Me(Me.tableP11d.c1NoApprovedCO2Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function Isc2NoApprovedCO2Null() As Boolean
            Return Me.IsNull(Me.tableP11d.c2NoApprovedCO2Column)
        End Function
        
        Public Sub Setc2NoApprovedCO2Null()
            Me(Me.tableP11d.c2NoApprovedCO2Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsC1EngineSizeNull() As Boolean
            Return Me.IsNull(Me.tableP11d.C1EngineSizeColumn)
        End Function
        
        Public Sub SetC1EngineSizeNull()
            Me(Me.tableP11d.C1EngineSizeColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsC2EngineSizeNull() As Boolean
            Return Me.IsNull(Me.tableP11d.C2EngineSizeColumn)
        End Function
        
        Public Sub SetC2EngineSizeNull()
            Me(Me.tableP11d.C2EngineSizeColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsC1FuelNull() As Boolean
            Return Me.IsNull(Me.tableP11d.C1FuelColumn)
        End Function
        
        Public Sub SetC1FuelNull()
            Me(Me.tableP11d.C1FuelColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsC2FuelNull() As Boolean
            Return Me.IsNull(Me.tableP11d.C2FuelColumn)
        End Function
        
        Public Sub SetC2FuelNull()
            Me(Me.tableP11d.C2FuelColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function Isc1ListPriceNull() As Boolean
            Return Me.IsNull(Me.tableP11d.c1ListPriceColumn)
        End Function
        
        Public Sub Setc1ListPriceNull()
            Me(Me.tableP11d.c1ListPriceColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function Isc2ListPriceNull() As Boolean
            Return Me.IsNull(Me.tableP11d.c2ListPriceColumn)
        End Function
        
        Public Sub Setc2ListPriceNull()
            Me(Me.tableP11d.c2ListPriceColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function Isc1AccessoriesAtPurchaseNull() As Boolean
            Return Me.IsNull(Me.tableP11d.c1AccessoriesAtPurchaseColumn)
        End Function
        
        Public Sub Setc1AccessoriesAtPurchaseNull()
            Me(Me.tableP11d.c1AccessoriesAtPurchaseColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function Isc2AccessoriesAtPurchaseNull() As Boolean
            Return Me.IsNull(Me.tableP11d.c2AccessoriesAtPurchaseColumn)
        End Function
        
        Public Sub Setc2AccessoriesAtPurchaseNull()
            Me(Me.tableP11d.c2AccessoriesAtPurchaseColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function Isc1AccessoriesAddedNull() As Boolean
            Return Me.IsNull(Me.tableP11d.c1AccessoriesAddedColumn)
        End Function
        
        Public Sub Setc1AccessoriesAddedNull()
            Me(Me.tableP11d.c1AccessoriesAddedColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function Isc2AccessoriesAddedNull() As Boolean
            Return Me.IsNull(Me.tableP11d.c2AccessoriesAddedColumn)
        End Function
        
        Public Sub Setc2AccessoriesAddedNull()
            Me(Me.tableP11d.c2AccessoriesAddedColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function Isc1CapitalContributionsNull() As Boolean
            Return Me.IsNull(Me.tableP11d.c1CapitalContributionsColumn)
        End Function
        
        Public Sub Setc1CapitalContributionsNull()
            Me(Me.tableP11d.c1CapitalContributionsColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function Isc2CapitalContributionsNull() As Boolean
            Return Me.IsNull(Me.tableP11d.c2CapitalContributionsColumn)
        End Function
        
        Public Sub Setc2CapitalContributionsNull()
            Me(Me.tableP11d.c2CapitalContributionsColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function Isc1PaidByEmployeeNull() As Boolean
            Return Me.IsNull(Me.tableP11d.c1PaidByEmployeeColumn)
        End Function
        
        Public Sub Setc1PaidByEmployeeNull()
            Me(Me.tableP11d.c1PaidByEmployeeColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function Isc2PaidByEmployeeNull() As Boolean
            Return Me.IsNull(Me.tableP11d.c2PaidByEmployeeColumn)
        End Function
        
        Public Sub Setc2PaidByEmployeeNull()
            Me(Me.tableP11d.c2PaidByEmployeeColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function Isc1CashEquivNull() As Boolean
            Return Me.IsNull(Me.tableP11d.c1CashEquivColumn)
        End Function
        
        Public Sub Setc1CashEquivNull()
            Me(Me.tableP11d.c1CashEquivColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function Isc2CashEquivNull() As Boolean
            Return Me.IsNull(Me.tableP11d.c2CashEquivColumn)
        End Function
        
        Public Sub Setc2CashEquivNull()
            Me(Me.tableP11d.c2CashEquivColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsTotalCashEquivNull() As Boolean
            Return Me.IsNull(Me.tableP11d.TotalCashEquivColumn)
        End Function
        
        Public Sub SetTotalCashEquivNull()
            Me(Me.tableP11d.TotalCashEquivColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function Isc1FuelCashEquivNull() As Boolean
            Return Me.IsNull(Me.tableP11d.c1FuelCashEquivColumn)
        End Function
        
        Public Sub Setc1FuelCashEquivNull()
            Me(Me.tableP11d.c1FuelCashEquivColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function Isc2FuelCashEquivNull() As Boolean
            Return Me.IsNull(Me.tableP11d.c2FuelCashEquivColumn)
        End Function
        
        Public Sub Setc2FuelCashEquivNull()
            Me(Me.tableP11d.c2FuelCashEquivColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsTotalFuelCashEquivNull() As Boolean
            Return Me.IsNull(Me.tableP11d.TotalFuelCashEquivColumn)
        End Function
        
        Public Sub SetTotalFuelCashEquivNull()
            Me(Me.tableP11d.TotalFuelCashEquivColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsVansCashEqivNull() As Boolean
            Return Me.IsNull(Me.tableP11d.VansCashEqivColumn)
        End Function
        
        Public Sub SetVansCashEqivNull()
            Me(Me.tableP11d.VansCashEqivColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function Isl1JointBorrowersNull() As Boolean
            Return Me.IsNull(Me.tableP11d.l1JointBorrowersColumn)
        End Function
        
        Public Sub Setl1JointBorrowersNull()
            Me(Me.tableP11d.l1JointBorrowersColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function Isl2JointBorrowersNull() As Boolean
            Return Me.IsNull(Me.tableP11d.l2JointBorrowersColumn)
        End Function
        
        Public Sub Setl2JointBorrowersNull()
            Me(Me.tableP11d.l2JointBorrowersColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function Isl1AmmtLoanMadeNull() As Boolean
            Return Me.IsNull(Me.tableP11d.l1AmmtLoanMadeColumn)
        End Function
        
        Public Sub Setl1AmmtLoanMadeNull()
            Me(Me.tableP11d.l1AmmtLoanMadeColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function Isl2AmmtLoanMadeNull() As Boolean
            Return Me.IsNull(Me.tableP11d.l2AmmtLoanMadeColumn)
        End Function
        
        Public Sub Setl2AmmtLoanMadeNull()
            Me(Me.tableP11d.l2AmmtLoanMadeColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function Isl1AmmtLoanDishargedNull() As Boolean
            Return Me.IsNull(Me.tableP11d.l1AmmtLoanDishargedColumn)
        End Function
        
        Public Sub Setl1AmmtLoanDishargedNull()
            Me(Me.tableP11d.l1AmmtLoanDishargedColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function Isl2AmmtLoanDishargedNull() As Boolean
            Return Me.IsNull(Me.tableP11d.l2AmmtLoanDishargedColumn)
        End Function
        
        Public Sub Setl2AmmtLoanDishargedNull()
            Me(Me.tableP11d.l2AmmtLoanDishargedColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function Isl1MaxAmmtOutstandingNull() As Boolean
            Return Me.IsNull(Me.tableP11d.l1MaxAmmtOutstandingColumn)
        End Function
        
        Public Sub Setl1MaxAmmtOutstandingNull()
            Me(Me.tableP11d.l1MaxAmmtOutstandingColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function Isl2MaxAmmtOutstandingNull() As Boolean
            Return Me.IsNull(Me.tableP11d.l2MaxAmmtOutstandingColumn)
        End Function
        
        Public Sub Setl2MaxAmmtOutstandingNull()
            Me(Me.tableP11d.l2MaxAmmtOutstandingColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function Isl1TotalIntPaidNull() As Boolean
            Return Me.IsNull(Me.tableP11d.l1TotalIntPaidColumn)
        End Function
        
        Public Sub Setl1TotalIntPaidNull()
            Me(Me.tableP11d.l1TotalIntPaidColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function Isl2TotalIntPaidNull() As Boolean
            Return Me.IsNull(Me.tableP11d.l2TotalIntPaidColumn)
        End Function
        
        Public Sub Setl2TotalIntPaidNull()
            Me(Me.tableP11d.l2TotalIntPaidColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function Isl1DateLoanMadeNull() As Boolean
            Return Me.IsNull(Me.tableP11d.l1DateLoanMadeColumn)
        End Function
        
        Public Sub Setl1DateLoanMadeNull()
            Me(Me.tableP11d.l1DateLoanMadeColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function Isl2DateLoanMadeNull() As Boolean
            Return Me.IsNull(Me.tableP11d.l2DateLoanMadeColumn)
        End Function
        
        Public Sub Setl2DateLoanMadeNull()
            Me(Me.tableP11d.l2DateLoanMadeColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function Isl1DateLoanDischargedNull() As Boolean
            Return Me.IsNull(Me.tableP11d.l1DateLoanDischargedColumn)
        End Function
        
        Public Sub Setl1DateLoanDischargedNull()
            Me(Me.tableP11d.l1DateLoanDischargedColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function Isl2DateLoanDischargedNull() As Boolean
            Return Me.IsNull(Me.tableP11d.l2DateLoanDischargedColumn)
        End Function
        
        Public Sub Setl2DateLoanDischargedNull()
            Me(Me.tableP11d.l2DateLoanDischargedColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function Isl1CashEquivNull() As Boolean
            Return Me.IsNull(Me.tableP11d.l1CashEquivColumn)
        End Function
        
        Public Sub Setl1CashEquivNull()
            Me(Me.tableP11d.l1CashEquivColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function Isl2CashEquivNull() As Boolean
            Return Me.IsNull(Me.tableP11d.l2CashEquivColumn)
        End Function
        
        Public Sub Setl2CashEquivNull()
            Me(Me.tableP11d.l2CashEquivColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsPrivateMedicalCostNull() As Boolean
            Return Me.IsNull(Me.tableP11d.PrivateMedicalCostColumn)
        End Function
        
        Public Sub SetPrivateMedicalCostNull()
            Me(Me.tableP11d.PrivateMedicalCostColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsPrivateMedicalDedNull() As Boolean
            Return Me.IsNull(Me.tableP11d.PrivateMedicalDedColumn)
        End Function
        
        Public Sub SetPrivateMedicalDedNull()
            Me(Me.tableP11d.PrivateMedicalDedColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsPrivateMedicalCashEquivNull() As Boolean
            Return Me.IsNull(Me.tableP11d.PrivateMedicalCashEquivColumn)
        End Function
        
        Public Sub SetPrivateMedicalCashEquivNull()
            Me(Me.tableP11d.PrivateMedicalCashEquivColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsQualifyingRelocationNull() As Boolean
            Return Me.IsNull(Me.tableP11d.QualifyingRelocationColumn)
        End Function
        
        Public Sub SetQualifyingRelocationNull()
            Me(Me.tableP11d.QualifyingRelocationColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsServicesSuppliedCostNull() As Boolean
            Return Me.IsNull(Me.tableP11d.ServicesSuppliedCostColumn)
        End Function
        
        Public Sub SetServicesSuppliedCostNull()
            Me(Me.tableP11d.ServicesSuppliedCostColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsServicesSuppliedDedNull() As Boolean
            Return Me.IsNull(Me.tableP11d.ServicesSuppliedDedColumn)
        End Function
        
        Public Sub SetServicesSuppliedDedNull()
            Me(Me.tableP11d.ServicesSuppliedDedColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsServicesSuppliedCashEquivNull() As Boolean
            Return Me.IsNull(Me.tableP11d.ServicesSuppliedCashEquivColumn)
        End Function
        
    End Class
    
End Class
