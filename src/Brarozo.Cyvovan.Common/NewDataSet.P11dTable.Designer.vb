Option Strict Off
Option Explicit On

Partial Public Class NewDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class P11dDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnClientId As Global.System.Data.DataColumn
        
        Private columnEmployersName As Global.System.Data.DataColumn
        
        Private columnEmployeesName As Global.System.Data.DataColumn
        
        Private columnIsDirector As Global.System.Data.DataColumn
        
        Private columnPAYETaxRef As Global.System.Data.DataColumn
        
        Private columnWorksNo As Global.System.Data.DataColumn
        
        Private columnNINo As Global.System.Data.DataColumn
        
        Private columnAssetsDesc As Global.System.Data.DataColumn
        
        Private columnAssetsCost As Global.System.Data.DataColumn
        
        Private columnAssetsDeduction As Global.System.Data.DataColumn
        
        Private columnAssetsTotal As Global.System.Data.DataColumn
        
        Private columnPaymentsDesc As Global.System.Data.DataColumn
        
        Private columnPaymentsTotalA As Global.System.Data.DataColumn
        
        Private columnPaymentsTotalB As Global.System.Data.DataColumn
        
        Private columnVouchersGross As Global.System.Data.DataColumn
        
        Private columnVouchersDeduction As Global.System.Data.DataColumn
        
        Private columnVouchersTotal As Global.System.Data.DataColumn
        
        Private columnLivingAccommodationTotal As Global.System.Data.DataColumn
        
        Private columnMileageAllowanceTotal As Global.System.Data.DataColumn
        
        Private columnC1Make As Global.System.Data.DataColumn
        
        Private columnC2Make As Global.System.Data.DataColumn
        
        Private columnC1DateReg As Global.System.Data.DataColumn
        
        Private columnC2DateReg As Global.System.Data.DataColumn
        
        Private columnC1AvailFrom As Global.System.Data.DataColumn
        
        Private columnC2AvailFrom As Global.System.Data.DataColumn
        
        Private columnC1AvailTo As Global.System.Data.DataColumn
        
        Private columnC2Avail As Global.System.Data.DataColumn
        
        Private columnC1CO2Emission As Global.System.Data.DataColumn
        
        Private columnC2CO2Emission As Global.System.Data.DataColumn
        
        Private columnc1NoApprovedCO2 As Global.System.Data.DataColumn
        
        Private columnc2NoApprovedCO2 As Global.System.Data.DataColumn
        
        Private columnC1EngineSize As Global.System.Data.DataColumn
        
        Private columnC2EngineSize As Global.System.Data.DataColumn
        
        Private columnC1Fuel As Global.System.Data.DataColumn
        
        Private columnC2Fuel As Global.System.Data.DataColumn
        
        Private columnc1ListPrice As Global.System.Data.DataColumn
        
        Private columnc2ListPrice As Global.System.Data.DataColumn
        
        Private columnc1AccessoriesAtPurchase As Global.System.Data.DataColumn
        
        Private columnc2AccessoriesAtPurchase As Global.System.Data.DataColumn
        
        Private columnc1AccessoriesAdded As Global.System.Data.DataColumn
        
        Private columnc2AccessoriesAdded As Global.System.Data.DataColumn
        
        Private columnc1CapitalContributions As Global.System.Data.DataColumn
        
        Private columnc2CapitalContributions As Global.System.Data.DataColumn
        
        Private columnc1PaidByEmployee As Global.System.Data.DataColumn
        
        Private columnc2PaidByEmployee As Global.System.Data.DataColumn
        
        Private columnc1CashEquiv As Global.System.Data.DataColumn
        
        Private columnc2CashEquiv As Global.System.Data.DataColumn
        
        Private columnTotalCashEquiv As Global.System.Data.DataColumn
        
        Private columnc1FuelCashEquiv As Global.System.Data.DataColumn
        
        Private columnc2FuelCashEquiv As Global.System.Data.DataColumn
        
        Private columnTotalFuelCashEquiv As Global.System.Data.DataColumn
        
        Private columnVansCashEqiv As Global.System.Data.DataColumn
        
        Private columnl1JointBorrowers As Global.System.Data.DataColumn
        
        Private columnl2JointBorrowers As Global.System.Data.DataColumn
        
        Private columnl1AmmtLoanMade As Global.System.Data.DataColumn
        
        Private columnl2AmmtLoanMade As Global.System.Data.DataColumn
        
        Private columnl1AmmtLoanDisharged As Global.System.Data.DataColumn
        
        Private columnl2AmmtLoanDisharged As Global.System.Data.DataColumn
        
        Private columnl1MaxAmmtOutstanding As Global.System.Data.DataColumn
        
        Private columnl2MaxAmmtOutstanding As Global.System.Data.DataColumn
        
        Private columnl1TotalIntPaid As Global.System.Data.DataColumn
        
        Private columnl2TotalIntPaid As Global.System.Data.DataColumn
        
        Private columnl1DateLoanMade As Global.System.Data.DataColumn
        
        Private columnl2DateLoanMade As Global.System.Data.DataColumn
        
        Private columnl1DateLoanDischarged As Global.System.Data.DataColumn
        
        Private columnl2DateLoanDischarged As Global.System.Data.DataColumn
        
        Private columnl1CashEquiv As Global.System.Data.DataColumn
        
        Private columnl2CashEquiv As Global.System.Data.DataColumn
        
        Private columnPrivateMedicalCost As Global.System.Data.DataColumn
        
        Private columnPrivateMedicalDed As Global.System.Data.DataColumn
        
        Private columnPrivateMedicalCashEquiv As Global.System.Data.DataColumn
        
        Private columnQualifyingRelocation As Global.System.Data.DataColumn
        
        Private columnServicesSuppliedCost As Global.System.Data.DataColumn
        
        Private columnServicesSuppliedDed As Global.System.Data.DataColumn
        
        Private columnServicesSuppliedCashEquiv As Global.System.Data.DataColumn
        
        Private columnAssetsDisposalDesc As Global.System.Data.DataColumn
        
        Private columnAssetsDisposalAnnualValue As Global.System.Data.DataColumn
        
        Private columnAssetsDisposalDed As Global.System.Data.DataColumn
        
        Private columnAssetsDisposalCashEquiv As Global.System.Data.DataColumn
        
        Private columnShares As Global.System.Data.DataColumn
        
        Private column_1OtherItemsDesc As Global.System.Data.DataColumn
        
        Private column_1OtherItemsCost As Global.System.Data.DataColumn
        
        Private column_1OtherItemsDed As Global.System.Data.DataColumn
        
        Private column_1OtherItemsCashEquiv As Global.System.Data.DataColumn
        
        Private column_2OtherItemsDesc As Global.System.Data.DataColumn
        
        Private column_2OtherItemsCost As Global.System.Data.DataColumn
        
        Private column_2OtherItemsDed As Global.System.Data.DataColumn
        
        Private column_2OtherItemsCashEquiv As Global.System.Data.DataColumn
        
        Private columnOtherItemsTaxPaid As Global.System.Data.DataColumn
        
        Private columnExpPayTravelleingCost As Global.System.Data.DataColumn
        
        Private columnExpPayTavellingDed As Global.System.Data.DataColumn
        
        Private columnExpPayTravellingCashEquiv As Global.System.Data.DataColumn
        
        Private columnExpPayEntertainmentYes As Global.System.Data.DataColumn
        
        Private columnExpPayEntertainmentCost As Global.System.Data.DataColumn
        
        Private columnExpPayEntertainmentDed As Global.System.Data.DataColumn
        
        Private columnExpPayEntertainmentCashEquiv As Global.System.Data.DataColumn
        
        Private columnExpPayGeneralCost As Global.System.Data.DataColumn
        
        Private columnExpPayGeneralDed As Global.System.Data.DataColumn
        
        Private columnExpPayGeneralCashEquiv As Global.System.Data.DataColumn
        
        Private columnExpPayPhoneCost As Global.System.Data.DataColumn
        
        Private columnExpPayPhoneDed As Global.System.Data.DataColumn
        
        Private columnExpPayPhoneCashEquiv As Global.System.Data.DataColumn
        
        Private columnExpPayRelocationCost As Global.System.Data.DataColumn
        
        Private columnExpPayRelocationDed As Global.System.Data.DataColumn
        
        Private columnExpPayRelocationCashEquiv As Global.System.Data.DataColumn
        
        Private columnExpPayOtherDesc As Global.System.Data.DataColumn
        
        Private columnExpPayOtherCost As Global.System.Data.DataColumn
        
        Private columnExpPayOtherDed As Global.System.Data.DataColumn
        
        Private columnExpPayOtherCashEquiv As Global.System.Data.DataColumn
        
        Private columnDateFuelWithdrawn As Global.System.Data.DataColumn
        
        Private columnc1DateFuelWithdrawn As Global.System.Data.DataColumn
        
        Private columnc2DateFuelWithdrawn As Global.System.Data.DataColumn
        
        Private columnReinstated As Global.System.Data.DataColumn
        
        Private columnc1Reinstated As Global.System.Data.DataColumn
        
        Private columnc2Reinstated As Global.System.Data.DataColumn
        
        Private columnLoansCount As Global.System.Data.DataColumn
        
        Public Function AddP11dRow( _
                    ByVal ClientId As Integer,  _
                    ByVal EmployersName As String,  _
                    ByVal EmployeesName As String,  _
                    ByVal IsDirector As Boolean,  _
                    ByVal PAYETaxRef As String,  _
                    ByVal WorksNo As String,  _
                    ByVal NINo As String,  _
                    ByVal AssetsDesc As String,  _
                    ByVal AssetsCost As Decimal,  _
                    ByVal AssetsDeduction As Decimal,  _
                    ByVal AssetsTotal As Decimal,  _
                    ByVal PaymentsDesc As String,  _
                    ByVal PaymentsTotalA As Decimal,  _
                    ByVal PaymentsTotalB As Decimal,  _
                    ByVal VouchersGross As Decimal,  _
                    ByVal VouchersDeduction As Decimal,  _
                    ByVal VouchersTotal As Decimal,  _
                    ByVal LivingAccommodationTotal As Decimal,  _
                    ByVal MileageAllowanceTotal As Decimal,  _
                    ByVal C1Make As String,  _
                    ByVal C2Make As String,  _
                    ByVal C1DateReg As Date,  _
                    ByVal C2DateReg As Date,  _
                    ByVal C1AvailFrom As Date,  _
                    ByVal C2AvailFrom As Date,  _
                    ByVal C1AvailTo As Date,  _
                    ByVal C2Avail As Date,  _
                    ByVal C1CO2Emission As Integer,  _
                    ByVal C2CO2Emission As Integer,  _
                    ByVal c1NoApprovedCO2 As Boolean, _
                    ByVal c2NoApprovedCO2 As Boolean,  _
                    ByVal C1EngineSize As Integer,  _
                    ByVal C2EngineSize As Integer,  _
                    ByVal C1Fuel As String,  _
                    ByVal C2Fuel As String,  _
                    ByVal c1ListPrice As Decimal,  _
                    ByVal c2ListPrice As Decimal,  _
                    ByVal c1AccessoriesAtPurchase As Decimal,  _
                    ByVal c2AccessoriesAtPurchase As Decimal,  _
                    ByVal c1AccessoriesAdded As Decimal,  _
                    ByVal c2AccessoriesAdded As Decimal,  _
                    ByVal c1CapitalContributions As Decimal,  _
                    ByVal c2CapitalContributions As Decimal,  _
                    ByVal c1PaidByEmployee As Decimal,  _
                    ByVal c2PaidByEmployee As Decimal,  _
                    ByVal c1CashEquiv As Decimal,  _
                    ByVal c2CashEquiv As Decimal,  _
                    ByVal TotalCashEquiv As Decimal,  _
                    ByVal c1FuelCashEquiv As Decimal,  _
                    ByVal c2FuelCashEquiv As Decimal,  _
                    ByVal TotalFuelCashEquiv As Decimal,  _
                    ByVal VansCashEqiv As Decimal,  _
                    ByVal l1JointBorrowers As Integer,  _
                    ByVal l2JointBorrowers As Integer,  _
                    ByVal l1AmmtLoanMade As Decimal,  _
                    ByVal l2AmmtLoanMade As Decimal,  _
                    ByVal l1AmmtLoanDisharged As Decimal,  _
                    ByVal l2AmmtLoanDisharged As Decimal,  _
                    ByVal l1MaxAmmtOutstanding As Decimal,  _
                    ByVal l2MaxAmmtOutstanding As Decimal,  _
                    ByVal l1TotalIntPaid As Decimal,  _
                    ByVal l2TotalIntPaid As Decimal,  _
                    ByVal l1DateLoanMade As Date,  _
                    ByVal l2DateLoanMade As Date,  _
                    ByVal l1DateLoanDischarged As Date,  _
                    ByVal l2DateLoanDischarged As Date,  _
                    ByVal l1CashEquiv As Decimal,  _
                    ByVal l2CashEquiv As Decimal,  _
                    ByVal PrivateMedicalCost As Decimal,  _
                    ByVal PrivateMedicalDed As Decimal,  _
                    ByVal PrivateMedicalCashEquiv As Decimal,  _
                    ByVal QualifyingRelocation As Decimal,  _
                    ByVal ServicesSuppliedCost As Decimal,  _
                    ByVal ServicesSuppliedDed As Decimal,  _
                    ByVal ServicesSuppliedCashEquiv As Decimal,  _
                    ByVal AssetsDisposalDesc As String,  _
                    ByVal AssetsDisposalAnnualValue As Decimal,  _
                    ByVal AssetsDisposalDed As Decimal,  _
                    ByVal AssetsDisposalCashEquiv As Decimal,  _
                    ByVal Shares As Boolean,  _
                    ByVal _1OtherItemsDesc As String,  _
                    ByVal _1OtherItemsCost As Decimal,  _
                    ByVal _1OtherItemsDed As Decimal,  _
                    ByVal _1OtherItemsCashEquiv As Decimal,  _
                    ByVal _2OtherItemsDesc As String,  _
                    ByVal _2OtherItemsCost As Decimal,  _
                    ByVal _2OtherItemsDed As Decimal,  _
                    ByVal _2OtherItemsCashEquiv As Decimal,  _
                    ByVal OtherItemsTaxPaid As Decimal,  _
                    ByVal ExpPayTravelleingCost As Decimal,  _
                    ByVal ExpPayTavellingDed As Decimal,  _
                    ByVal ExpPayTravellingCashEquiv As Decimal,  _
                    ByVal ExpPayEntertainmentYes As String,  _
                    ByVal ExpPayEntertainmentCost As Decimal,  _
                    ByVal ExpPayEntertainmentDed As Decimal,  _
                    ByVal ExpPayEntertainmentCashEquiv As Decimal,  _
                    ByVal ExpPayGeneralCost As Decimal,  _
                    ByVal ExpPayGeneralDed As Decimal,  _
                    ByVal ExpPayGeneralCashEquiv As Decimal,  _
                    ByVal ExpPayPhoneCost As Decimal,  _
                    ByVal ExpPayPhoneDed As Decimal,  _
                    ByVal ExpPayPhoneCashEquiv As Decimal,  _
                    ByVal ExpPayRelocationCost As Decimal,  _
                    ByVal ExpPayRelocationDed As Decimal,  _
                    ByVal ExpPayRelocationCashEquiv As Decimal,  _
                    ByVal ExpPayOtherDesc As String,  _
                    ByVal ExpPayOtherCost As Decimal,  _
                    ByVal ExpPayOtherDed As Decimal,  _
                    ByVal ExpPayOtherCashEquiv As Decimal,  _
                    ByVal DateFuelWithdrawn As Date,  _
                    ByVal c1DateFuelWithdrawn As Date,  _
                    ByVal c2DateFuelWithdrawn As Date,  _
                    ByVal Reinstated As Boolean,  _
                    ByVal c1Reinstated As Boolean,  _
                    ByVal c2Reinstated As Boolean,  _
                    ByVal LoansCount As Integer) As P11dRow
            Dim rowP11dRow As P11dRow = CType(Me.NewRow,P11dRow)
            Dim columnValuesArray() As Object = New Object() {ClientId, EmployersName, EmployeesName, IsDirector, PAYETaxRef, WorksNo, NINo, AssetsDesc, AssetsCost, AssetsDeduction, AssetsTotal, PaymentsDesc, PaymentsTotalA, PaymentsTotalB, VouchersGross, VouchersDeduction, VouchersTotal, LivingAccommodationTotal, MileageAllowanceTotal, C1Make, C2Make, C1DateReg, C2DateReg, C1AvailFrom, C2AvailFrom, C1AvailTo, C2Avail, C1CO2Emission, C2CO2Emission, c1NoApprovedCO2, c2NoApprovedCO2, C1EngineSize, C2EngineSize, C1Fuel, C2Fuel, c1ListPrice, c2ListPrice, c1AccessoriesAtPurchase, c2AccessoriesAtPurchase, c1AccessoriesAdded, c2AccessoriesAdded, c1CapitalContributions, c2CapitalContributions, c1PaidByEmployee, c2PaidByEmployee, c1CashEquiv, c2CashEquiv, TotalCashEquiv, c1FuelCashEquiv, c2FuelCashEquiv, TotalFuelCashEquiv, VansCashEqiv, l1JointBorrowers, l2JointBorrowers, l1AmmtLoanMade, l2AmmtLoanMade, l1AmmtLoanDisharged, l2AmmtLoanDisharged, l1MaxAmmtOutstanding, l2MaxAmmtOutstanding, l1TotalIntPaid, l2TotalIntPaid, l1DateLoanMade, l2DateLoanMade, l1DateLoanDischarged, l2DateLoanDischarged, l1CashEquiv, l2CashEquiv, PrivateMedicalCost, PrivateMedicalDed, PrivateMedicalCashEquiv, QualifyingRelocation, ServicesSuppliedCost, ServicesSuppliedDed, ServicesSuppliedCashEquiv, AssetsDisposalDesc, AssetsDisposalAnnualValue, AssetsDisposalDed, AssetsDisposalCashEquiv, Shares, _1OtherItemsDesc, _1OtherItemsCost, _1OtherItemsDed, _1OtherItemsCashEquiv, _2OtherItemsDesc, _2OtherItemsCost, _2OtherItemsDed, _2OtherItemsCashEquiv, OtherItemsTaxPaid, ExpPayTravelleingCost, ExpPayTavellingDed, ExpPayTravellingCashEquiv, ExpPayEntertainmentYes, ExpPayEntertainmentCost, ExpPayEntertainmentDed, ExpPayEntertainmentCashEquiv, ExpPayGeneralCost, ExpPayGeneralDed, ExpPayGeneralCashEquiv, ExpPayPhoneCost, ExpPayPhoneDed, ExpPayPhoneCashEquiv, ExpPayRelocationCost, ExpPayRelocationDed, ExpPayRelocationCashEquiv, ExpPayOtherDesc, ExpPayOtherCost, ExpPayOtherDed, ExpPayOtherCashEquiv, DateFuelWithdrawn, c1DateFuelWithdrawn, c2DateFuelWithdrawn, Reinstated, c1Reinstated, c2Reinstated, LoansCount}
            rowP11dRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowP11dRow)
            Return rowP11dRow
        End Function
        
        Public Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As P11dDataTable = CType(MyBase.Clone,P11dDataTable)
            cln.InitVars
            Return cln
        End Function
        
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New P11dDataTable
        End Function
        
        Friend Sub InitVars()
            Me.columnClientId = Me.Columns("ClientId")
            Me.columnEmployersName = Me.Columns("EmployersName")
            Me.columnEmployeesName = Me.Columns("EmployeesName")
            Me.columnIsDirector = Me.Columns("IsDirector")
            Me.columnPAYETaxRef = Me.Columns("PAYETaxRef")
            Me.columnWorksNo = Me.Columns("WorksNo")
            Me.columnNINo = Me.Columns("NINo")
            Me.columnAssetsDesc = Me.Columns("AssetsDesc")
            Me.columnAssetsCost = Me.Columns("AssetsCost")
            Me.columnAssetsDeduction = Me.Columns("AssetsDeduction")
            Me.columnAssetsTotal = Me.Columns("AssetsTotal")
            Me.columnPaymentsDesc = Me.Columns("PaymentsDesc")
            Me.columnPaymentsTotalA = Me.Columns("PaymentsTotalA")
            Me.columnPaymentsTotalB = Me.Columns("PaymentsTotalB")
            Me.columnVouchersGross = Me.Columns("VouchersGross")
            Me.columnVouchersDeduction = Me.Columns("VouchersDeduction")
            Me.columnVouchersTotal = Me.Columns("VouchersTotal")
            Me.columnLivingAccommodationTotal = Me.Columns("LivingAccommodationTotal")
            Me.columnMileageAllowanceTotal = Me.Columns("MileageAllowanceTotal")
            Me.columnC1Make = Me.Columns("C1Make")
            Me.columnC2Make = Me.Columns("C2Make")
            Me.columnC1DateReg = Me.Columns("C1DateReg")
            Me.columnC2DateReg = Me.Columns("C2DateReg")
            Me.columnC1AvailFrom = Me.Columns("C1AvailFrom")
            Me.columnC2AvailFrom = Me.Columns("C2AvailFrom")
            Me.columnC1AvailTo = Me.Columns("C1AvailTo")
            Me.columnC2Avail = Me.Columns("C2Avail")
            Me.columnC1CO2Emission = Me.Columns("C1CO2Emission")
            Me.columnC2CO2Emission = Me.Columns("C2CO2Emission")
            Me.columnc1NoApprovedCO2 = Me.Columns("c1NoApprovedCO2")
            Me.columnc2NoApprovedCO2 = Me.Columns("c2NoApprovedCO2")
            Me.columnC1EngineSize = Me.Columns("C1EngineSize")
            Me.columnC2EngineSize = Me.Columns("C2EngineSize")
            Me.columnC1Fuel = Me.Columns("C1Fuel")
            Me.columnC2Fuel = Me.Columns("C2Fuel")
            Me.columnc1ListPrice = Me.Columns("c1ListPrice")
            Me.columnc2ListPrice = Me.Columns("c2ListPrice")
            Me.columnc1AccessoriesAtPurchase = Me.Columns("c1AccessoriesAtPurchase")
            Me.columnc2AccessoriesAtPurchase = Me.Columns("c2AccessoriesAtPurchase")
            Me.columnc1AccessoriesAdded = Me.Columns("c1AccessoriesAdded")
            Me.columnc2AccessoriesAdded = Me.Columns("c2AccessoriesAdded")
            Me.columnc1CapitalContributions = Me.Columns("c1CapitalContributions")
            Me.columnc2CapitalContributions = Me.Columns("c2CapitalContributions")
            Me.columnc1PaidByEmployee = Me.Columns("c1PaidByEmployee")
            Me.columnc2PaidByEmployee = Me.Columns("c2PaidByEmployee")
            Me.columnc1CashEquiv = Me.Columns("c1CashEquiv")
            Me.columnc2CashEquiv = Me.Columns("c2CashEquiv")
            Me.columnTotalCashEquiv = Me.Columns("TotalCashEquiv")
            Me.columnc1FuelCashEquiv = Me.Columns("c1FuelCashEquiv")
            Me.columnc2FuelCashEquiv = Me.Columns("c2FuelCashEquiv")
            Me.columnTotalFuelCashEquiv = Me.Columns("TotalFuelCashEquiv")
            Me.columnVansCashEqiv = Me.Columns("VansCashEqiv")
            Me.columnl1JointBorrowers = Me.Columns("l1JointBorrowers")
            Me.columnl2JointBorrowers = Me.Columns("l2JointBorrowers")
            Me.columnl1AmmtLoanMade = Me.Columns("l1AmmtLoanMade")
            Me.columnl2AmmtLoanMade = Me.Columns("l2AmmtLoanMade")
            Me.columnl1AmmtLoanDisharged = Me.Columns("l1AmmtLoanDisharged")
            Me.columnl2AmmtLoanDisharged = Me.Columns("l2AmmtLoanDisharged")
            Me.columnl1MaxAmmtOutstanding = Me.Columns("l1MaxAmmtOutstanding")
            Me.columnl2MaxAmmtOutstanding = Me.Columns("l2MaxAmmtOutstanding")
            Me.columnl1TotalIntPaid = Me.Columns("l1TotalIntPaid")
            Me.columnl2TotalIntPaid = Me.Columns("l2TotalIntPaid")
            Me.columnl1DateLoanMade = Me.Columns("l1DateLoanMade")
            Me.columnl2DateLoanMade = Me.Columns("l2DateLoanMade")
            Me.columnl1DateLoanDischarged = Me.Columns("l1DateLoanDischarged")
            Me.columnl2DateLoanDischarged = Me.Columns("l2DateLoanDischarged")
            Me.columnl1CashEquiv = Me.Columns("l1CashEquiv")
            Me.columnl2CashEquiv = Me.Columns("l2CashEquiv")
            Me.columnPrivateMedicalCost = Me.Columns("PrivateMedicalCost")
            Me.columnPrivateMedicalDed = Me.Columns("PrivateMedicalDed")
            Me.columnPrivateMedicalCashEquiv = Me.Columns("PrivateMedicalCashEquiv")
            Me.columnQualifyingRelocation = Me.Columns("QualifyingRelocation")
            Me.columnServicesSuppliedCost = Me.Columns("ServicesSuppliedCost")
            Me.columnServicesSuppliedDed = Me.Columns("ServicesSuppliedDed")
            Me.columnServicesSuppliedCashEquiv = Me.Columns("ServicesSuppliedCashEquiv")
            Me.columnAssetsDisposalDesc = Me.Columns("AssetsDisposalDesc")
            Me.columnAssetsDisposalAnnualValue = Me.Columns("AssetsDisposalAnnualValue")
            Me.columnAssetsDisposalDed = Me.Columns("AssetsDisposalDed")
            Me.columnAssetsDisposalCashEquiv = Me.Columns("AssetsDisposalCashEquiv")
            Me.columnShares = Me.Columns("Shares")
            Me.column_1OtherItemsDesc = Me.Columns("1OtherItemsDesc")
            Me.column_1OtherItemsCost = Me.Columns("1OtherItemsCost")
            Me.column_1OtherItemsDed = Me.Columns("1OtherItemsDed")
            Me.column_1OtherItemsCashEquiv = Me.Columns("1OtherItemsCashEquiv")
            Me.column_2OtherItemsDesc = Me.Columns("2OtherItemsDesc")
            Me.column_2OtherItemsCost = Me.Columns("2OtherItemsCost")
            Me.column_2OtherItemsDed = Me.Columns("2OtherItemsDed")
            Me.column_2OtherItemsCashEquiv = Me.Columns("2OtherItemsCashEquiv")
            Me.columnOtherItemsTaxPaid = Me.Columns("OtherItemsTaxPaid")
            Me.columnExpPayTravelleingCost = Me.Columns("ExpPayTravelleingCost")
            Me.columnExpPayTavellingDed = Me.Columns("ExpPayTavellingDed")
            Me.columnExpPayTravellingCashEquiv = Me.Columns("ExpPayTravellingCashEquiv")
            Me.columnExpPayEntertainmentYes = Me.Columns("ExpPayEntertainmentYes")
            Me.columnExpPayEntertainmentCost = Me.Columns("ExpPayEntertainmentCost")
            Me.columnExpPayEntertainmentDed = Me.Columns("ExpPayEntertainmentDed")
            Me.columnExpPayEntertainmentCashEquiv = Me.Columns("ExpPayEntertainmentCashEquiv")
            Me.columnExpPayGeneralCost = Me.Columns("ExpPayGeneralCost")
            Me.columnExpPayGeneralDed = Me.Columns("ExpPayGeneralDed")
            Me.columnExpPayGeneralCashEquiv = Me.Columns("ExpPayGeneralCashEquiv")
            Me.columnExpPayPhoneCost = Me.Columns("ExpPayPhoneCost")
            Me.columnExpPayPhoneDed = Me.Columns("ExpPayPhoneDed")
            Me.columnExpPayPhoneCashEquiv = Me.Columns("ExpPayPhoneCashEquiv")
            Me.columnExpPayRelocationCost = Me.Columns("ExpPayRelocationCost")
            Me.columnExpPayRelocationDed = Me.Columns("ExpPayRelocationDed")
            Me.columnExpPayRelocationCashEquiv = Me.Columns("ExpPayRelocationCashEquiv")
            Me.columnExpPayOtherDesc = Me.Columns("ExpPayOtherDesc")
            Me.columnExpPayOtherCost = Me.Columns("ExpPayOtherCost")
            Me.columnExpPayOtherDed = Me.Columns("ExpPayOtherDed")
            Me.columnExpPayOtherCashEquiv = Me.Columns("ExpPayOtherCashEquiv")
            Me.columnDateFuelWithdrawn = Me.Columns("DateFuelWithdrawn")
            Me.columnc1DateFuelWithdrawn = Me.Columns("c1DateFuelWithdrawn")
            Me.columnc2DateFuelWithdrawn = Me.Columns("c2DateFuelWithdrawn")
            Me.columnReinstated = Me.Columns("Reinstated")
            Me.columnc1Reinstated = Me.Columns("c1Reinstated")
            Me.columnc2Reinstated = Me.Columns("c2Reinstated")
            Me.columnLoansCount = Me.Columns("LoansCount")
        End Sub
        
    End Class
    
End Class
