' Builds the strongly typed table and row classes for a flat per-employee record: one table whose
' schema is created column by column, and a row class that reads and writes those columns through
' typed properties. The table creates its columns once in InitClass, and each column object is
' kept in a field so the row properties can index by column object instead of by name. Rows are
' made only through the table's builder hook, so every row the table holds is a P11dRow, and the
' overridden row events depend on that when they cast and re-raise. Fields, events and the column
' accessors live in other parts of the same partial classes.
Option Strict Off
Option Explicit On


Partial Public Class NewDataSet
    Inherits DataSet
    
    Partial Public Class P11dDataTable
        Inherits DataTable
        Implements IEnumerable
        
        ''' <summary>
        ''' Creates every column, keeps it in its field and adds it to the table, then applies null
        ''' and length constraints at the end. Adding order fixes each column's ordinal, so
        ''' inserting a column in the middle shifts every later ordinal. Each column has no
        ''' expression (Nothing), so none is computed from others, and MappingType.Element makes
        ''' each one serialize as a child element when the data set is written as XML. This must run
        ''' before any row is created, because the row properties index by these field references.
        ''' </summary>
        Private Sub InitClass()
            ' ClientId is the only integer key-like column, and it is the one column made
            ' non-nullable further down.
            Me.columnClientId = New DataColumn("ClientId", GetType(Integer), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.columnClientId)
            Me.columnEmployersName = New DataColumn("EmployersName", GetType(String), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.columnEmployersName)
            Me.columnEmployeesName = New DataColumn("EmployeesName", GetType(String), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.columnEmployeesName)
            Me.columnIsDirector = New DataColumn("IsDirector", GetType(Boolean), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.columnIsDirector)
            Me.columnPAYETaxRef = New DataColumn("PAYETaxRef", GetType(String), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.columnPAYETaxRef)
            Me.columnWorksNo = New DataColumn("WorksNo", GetType(String), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.columnWorksNo)
            Me.columnNINo = New DataColumn("NINo", GetType(String), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.columnNINo)
            Me.columnAssetsDesc = New DataColumn("AssetsDesc", GetType(String), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.columnAssetsDesc)
            ' Amount columns use Decimal, which stores base-10 values exactly, so sums such as
            ' 0.10 + 0.20 give exactly 0.30 rather than a binary rounding of it.
            Me.columnAssetsCost = New DataColumn("AssetsCost", GetType(Decimal), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.columnAssetsCost)
            Me.columnAssetsDeduction = New DataColumn("AssetsDeduction", GetType(Decimal), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.columnAssetsDeduction)
            Me.columnAssetsTotal = New DataColumn("AssetsTotal", GetType(Decimal), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.columnAssetsTotal)
            Me.columnPaymentsDesc = New DataColumn("PaymentsDesc", GetType(String), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.columnPaymentsDesc)
            ' Two separate payment totals are kept side by side, and nothing in the table relates
            ' them to each other.
            Me.columnPaymentsTotalA = New DataColumn("PaymentsTotalA", GetType(Decimal), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.columnPaymentsTotalA)
            Me.columnPaymentsTotalB = New DataColumn("PaymentsTotalB", GetType(Decimal), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.columnPaymentsTotalB)
            Me.columnVouchersGross = New DataColumn("VouchersGross", GetType(Decimal), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.columnVouchersGross)
            Me.columnVouchersDeduction = New DataColumn("VouchersDeduction", GetType(Decimal), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.columnVouchersDeduction)
            Me.columnVouchersTotal = New DataColumn("VouchersTotal", GetType(Decimal), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.columnVouchersTotal)
            Me.columnLivingAccommodationTotal = New DataColumn("LivingAccommodationTotal", GetType(Decimal), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.columnLivingAccommodationTotal)
            Me.columnMileageAllowanceTotal = New DataColumn("MileageAllowanceTotal", GetType(Decimal), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.columnMileageAllowanceTotal)
            ' From here the schema repeats a fixed two-slot pattern with C1/C2 (and later c1/c2)
            ' prefixes, so each row carries at most two of these groups as columns instead of
            ' using a child table; supporting a third would mean adding a third set of columns,
            ' fields and properties.
            Me.columnC1Make = New DataColumn("C1Make", GetType(String), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.columnC1Make)
            Me.columnC2Make = New DataColumn("C2Make", GetType(String), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.columnC2Make)
            Me.columnC1DateReg = New DataColumn("C1DateReg", GetType(Date), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.columnC1DateReg)
            Me.columnC2DateReg = New DataColumn("C2DateReg", GetType(Date), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.columnC2DateReg)
            Me.columnC1AvailFrom = New DataColumn("C1AvailFrom", GetType(Date), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.columnC1AvailFrom)
            Me.columnC2AvailFrom = New DataColumn("C2AvailFrom", GetType(Date), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.columnC2AvailFrom)
            Me.columnC1AvailTo = New DataColumn("C1AvailTo", GetType(Date), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.columnC1AvailTo)
            ' The second slot's counterpart to C1AvailTo is named C2Avail, not C2AvailTo, so code
            ' that builds column names by swapping only the prefix will not find it.
            Me.columnC2Avail = New DataColumn("C2Avail", GetType(Date), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.columnC2Avail)
            Me.columnC1CO2Emission = New DataColumn("C1CO2Emission", GetType(Integer), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.columnC1CO2Emission)
            Me.columnC2CO2Emission = New DataColumn("C2CO2Emission", GetType(Integer), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.columnC2CO2Emission)
            ' Lowercase prefixes such as c1 and c2 are part of the column names; name lookups in
            ' the column collection try an exact match first and then fall back to a
            ' case-insensitive one, but the field names here keep the casing as written.
            Me.columnc1NoApprovedCO2 = New DataColumn("c1NoApprovedCO2", GetType(Boolean), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.columnc1NoApprovedCO2)
            Me.columnc2NoApprovedCO2 = New DataColumn("c2NoApprovedCO2", GetType(Boolean), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.columnc2NoApprovedCO2)
            Me.columnC1EngineSize = New DataColumn("C1EngineSize", GetType(Integer), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.columnC1EngineSize)
            Me.columnC2EngineSize = New DataColumn("C2EngineSize", GetType(Integer), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.columnC2EngineSize)
            Me.columnC1Fuel = New DataColumn("C1Fuel", GetType(String), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.columnC1Fuel)
            Me.columnC2Fuel = New DataColumn("C2Fuel", GetType(String), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.columnC2Fuel)
            Me.columnc1ListPrice = New DataColumn("c1ListPrice", GetType(Decimal), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.columnc1ListPrice)
            Me.columnc2ListPrice = New DataColumn("c2ListPrice", GetType(Decimal), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.columnc2ListPrice)
            Me.columnc1AccessoriesAtPurchase = New DataColumn("c1AccessoriesAtPurchase", GetType(Decimal), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.columnc1AccessoriesAtPurchase)
            Me.columnc2AccessoriesAtPurchase = New DataColumn("c2AccessoriesAtPurchase", GetType(Decimal), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.columnc2AccessoriesAtPurchase)
            Me.columnc1AccessoriesAdded = New DataColumn("c1AccessoriesAdded", GetType(Decimal), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.columnc1AccessoriesAdded)
            Me.columnc2AccessoriesAdded = New DataColumn("c2AccessoriesAdded", GetType(Decimal), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.columnc2AccessoriesAdded)
            Me.columnc1CapitalContributions = New DataColumn("c1CapitalContributions", GetType(Decimal), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.columnc1CapitalContributions)
            Me.columnc2CapitalContributions = New DataColumn("c2CapitalContributions", GetType(Decimal), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.columnc2CapitalContributions)
            Me.columnc1PaidByEmployee = New DataColumn("c1PaidByEmployee", GetType(Decimal), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.columnc1PaidByEmployee)
            Me.columnc2PaidByEmployee = New DataColumn("c2PaidByEmployee", GetType(Decimal), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.columnc2PaidByEmployee)
            Me.columnc1CashEquiv = New DataColumn("c1CashEquiv", GetType(Decimal), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.columnc1CashEquiv)
            Me.columnc2CashEquiv = New DataColumn("c2CashEquiv", GetType(Decimal), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.columnc2CashEquiv)
            ' The Total columns stand alongside the per-slot values, but with no expression set
            ' the table never derives them, so whoever fills the row must keep them consistent.
            Me.columnTotalCashEquiv = New DataColumn("TotalCashEquiv", GetType(Decimal), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.columnTotalCashEquiv)
            Me.columnc1FuelCashEquiv = New DataColumn("c1FuelCashEquiv", GetType(Decimal), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.columnc1FuelCashEquiv)
            Me.columnc2FuelCashEquiv = New DataColumn("c2FuelCashEquiv", GetType(Decimal), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.columnc2FuelCashEquiv)
            Me.columnTotalFuelCashEquiv = New DataColumn("TotalFuelCashEquiv", GetType(Decimal), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.columnTotalFuelCashEquiv)
            Me.columnVansCashEqiv = New DataColumn("VansCashEqiv", GetType(Decimal), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.columnVansCashEqiv)
            ' The l1/l2 columns follow the same two-slot pattern, here mixing an integer count,
            ' amounts and dates for each slot.
            Me.columnl1JointBorrowers = New DataColumn("l1JointBorrowers", GetType(Integer), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.columnl1JointBorrowers)
            Me.columnl2JointBorrowers = New DataColumn("l2JointBorrowers", GetType(Integer), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.columnl2JointBorrowers)
            Me.columnl1AmmtLoanMade = New DataColumn("l1AmmtLoanMade", GetType(Decimal), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.columnl1AmmtLoanMade)
            Me.columnl2AmmtLoanMade = New DataColumn("l2AmmtLoanMade", GetType(Decimal), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.columnl2AmmtLoanMade)
            Me.columnl1AmmtLoanDisharged = New DataColumn("l1AmmtLoanDisharged", GetType(Decimal), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.columnl1AmmtLoanDisharged)
            Me.columnl2AmmtLoanDisharged = New DataColumn("l2AmmtLoanDisharged", GetType(Decimal), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.columnl2AmmtLoanDisharged)
            Me.columnl1MaxAmmtOutstanding = New DataColumn("l1MaxAmmtOutstanding", GetType(Decimal), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.columnl1MaxAmmtOutstanding)
            Me.columnl2MaxAmmtOutstanding = New DataColumn("l2MaxAmmtOutstanding", GetType(Decimal), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.columnl2MaxAmmtOutstanding)
            Me.columnl1TotalIntPaid = New DataColumn("l1TotalIntPaid", GetType(Decimal), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.columnl1TotalIntPaid)
            Me.columnl2TotalIntPaid = New DataColumn("l2TotalIntPaid", GetType(Decimal), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.columnl2TotalIntPaid)
            Me.columnl1DateLoanMade = New DataColumn("l1DateLoanMade", GetType(Date), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.columnl1DateLoanMade)
            Me.columnl2DateLoanMade = New DataColumn("l2DateLoanMade", GetType(Date), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.columnl2DateLoanMade)
            Me.columnl1DateLoanDischarged = New DataColumn("l1DateLoanDischarged", GetType(Date), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.columnl1DateLoanDischarged)
            Me.columnl2DateLoanDischarged = New DataColumn("l2DateLoanDischarged", GetType(Date), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.columnl2DateLoanDischarged)
            Me.columnl1CashEquiv = New DataColumn("l1CashEquiv", GetType(Decimal), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.columnl1CashEquiv)
            Me.columnl2CashEquiv = New DataColumn("l2CashEquiv", GetType(Decimal), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.columnl2CashEquiv)
            Me.columnPrivateMedicalCost = New DataColumn("PrivateMedicalCost", GetType(Decimal), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.columnPrivateMedicalCost)
            Me.columnPrivateMedicalDed = New DataColumn("PrivateMedicalDed", GetType(Decimal), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.columnPrivateMedicalDed)
            Me.columnPrivateMedicalCashEquiv = New DataColumn("PrivateMedicalCashEquiv", GetType(Decimal), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.columnPrivateMedicalCashEquiv)
            ' This single value stands alone, unlike the Cost/Ded/CashEquiv triples that surround
            ' it.
            Me.columnQualifyingRelocation = New DataColumn("QualifyingRelocation", GetType(Decimal), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.columnQualifyingRelocation)
            Me.columnServicesSuppliedCost = New DataColumn("ServicesSuppliedCost", GetType(Decimal), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.columnServicesSuppliedCost)
            Me.columnServicesSuppliedDed = New DataColumn("ServicesSuppliedDed", GetType(Decimal), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.columnServicesSuppliedDed)
            Me.columnServicesSuppliedCashEquiv = New DataColumn("ServicesSuppliedCashEquiv", GetType(Decimal), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.columnServicesSuppliedCashEquiv)
            Me.columnAssetsDisposalDesc = New DataColumn("AssetsDisposalDesc", GetType(String), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.columnAssetsDisposalDesc)
            Me.columnAssetsDisposalAnnualValue = New DataColumn("AssetsDisposalAnnualValue", GetType(Decimal), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.columnAssetsDisposalAnnualValue)
            Me.columnAssetsDisposalDed = New DataColumn("AssetsDisposalDed", GetType(Decimal), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.columnAssetsDisposalDed)
            Me.columnAssetsDisposalCashEquiv = New DataColumn("AssetsDisposalCashEquiv", GetType(Decimal), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.columnAssetsDisposalCashEquiv)
            ' Shares is a Boolean, so reading it while it is DBNull throws rather than returning
            ' False, in the same way as the IsDirector getter below.
            Me.columnShares = New DataColumn("Shares", GetType(Boolean), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.columnShares)
            ' These column names begin with a digit, and a Visual Basic identifier cannot, so the
            ' holding field gets a leading underscore while the column name itself keeps the
            ' digit.
            Me.column_1OtherItemsDesc = New DataColumn("1OtherItemsDesc", GetType(String), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.column_1OtherItemsDesc)
            Me.column_1OtherItemsCost = New DataColumn("1OtherItemsCost", GetType(Decimal), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.column_1OtherItemsCost)
            Me.column_1OtherItemsDed = New DataColumn("1OtherItemsDed", GetType(Decimal), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.column_1OtherItemsDed)
            Me.column_1OtherItemsCashEquiv = New DataColumn("1OtherItemsCashEquiv", GetType(Decimal), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.column_1OtherItemsCashEquiv)
            Me.column_2OtherItemsDesc = New DataColumn("2OtherItemsDesc", GetType(String), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.column_2OtherItemsDesc)
            Me.column_2OtherItemsCost = New DataColumn("2OtherItemsCost", GetType(Decimal), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.column_2OtherItemsCost)
            Me.column_2OtherItemsDed = New DataColumn("2OtherItemsDed", GetType(Decimal), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.column_2OtherItemsDed)
            Me.column_2OtherItemsCashEquiv = New DataColumn("2OtherItemsCashEquiv", GetType(Decimal), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.column_2OtherItemsCashEquiv)
            ' This tax value belongs to neither numbered slot and sits after both of them.
            Me.columnOtherItemsTaxPaid = New DataColumn("OtherItemsTaxPaid", GetType(Decimal), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.columnOtherItemsTaxPaid)
            ' The travelling columns differ in spelling (Travelleing, Tavelling, Travelling);
            ' name-based access must use each name exactly as created here.
            Me.columnExpPayTravelleingCost = New DataColumn("ExpPayTravelleingCost", GetType(Decimal), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.columnExpPayTravelleingCost)
            Me.columnExpPayTavellingDed = New DataColumn("ExpPayTavellingDed", GetType(Decimal), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.columnExpPayTavellingDed)
            Me.columnExpPayTravellingCashEquiv = New DataColumn("ExpPayTravellingCashEquiv", GetType(Decimal), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.columnExpPayTravellingCashEquiv)
            ' Unlike its Decimal neighbours this is a String column, and its length is limited to
            ' one character further down.
            Me.columnExpPayEntertainmentYes = New DataColumn("ExpPayEntertainmentYes", GetType(String), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.columnExpPayEntertainmentYes)
            Me.columnExpPayEntertainmentCost = New DataColumn("ExpPayEntertainmentCost", GetType(Decimal), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.columnExpPayEntertainmentCost)
            Me.columnExpPayEntertainmentDed = New DataColumn("ExpPayEntertainmentDed", GetType(Decimal), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.columnExpPayEntertainmentDed)
            Me.columnExpPayEntertainmentCashEquiv = New DataColumn("ExpPayEntertainmentCashEquiv", GetType(Decimal), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.columnExpPayEntertainmentCashEquiv)
            Me.columnExpPayGeneralCost = New DataColumn("ExpPayGeneralCost", GetType(Decimal), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.columnExpPayGeneralCost)
            Me.columnExpPayGeneralDed = New DataColumn("ExpPayGeneralDed", GetType(Decimal), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.columnExpPayGeneralDed)
            Me.columnExpPayGeneralCashEquiv = New DataColumn("ExpPayGeneralCashEquiv", GetType(Decimal), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.columnExpPayGeneralCashEquiv)
            Me.columnExpPayPhoneCost = New DataColumn("ExpPayPhoneCost", GetType(Decimal), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.columnExpPayPhoneCost)
            Me.columnExpPayPhoneDed = New DataColumn("ExpPayPhoneDed", GetType(Decimal), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.columnExpPayPhoneDed)
            Me.columnExpPayPhoneCashEquiv = New DataColumn("ExpPayPhoneCashEquiv", GetType(Decimal), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.columnExpPayPhoneCashEquiv)
            Me.columnExpPayRelocationCost = New DataColumn("ExpPayRelocationCost", GetType(Decimal), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.columnExpPayRelocationCost)
            Me.columnExpPayRelocationDed = New DataColumn("ExpPayRelocationDed", GetType(Decimal), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.columnExpPayRelocationDed)
            Me.columnExpPayRelocationCashEquiv = New DataColumn("ExpPayRelocationCashEquiv", GetType(Decimal), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.columnExpPayRelocationCashEquiv)
            Me.columnExpPayOtherDesc = New DataColumn("ExpPayOtherDesc", GetType(String), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.columnExpPayOtherDesc)
            Me.columnExpPayOtherCost = New DataColumn("ExpPayOtherCost", GetType(Decimal), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.columnExpPayOtherCost)
            Me.columnExpPayOtherDed = New DataColumn("ExpPayOtherDed", GetType(Decimal), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.columnExpPayOtherDed)
            Me.columnExpPayOtherCashEquiv = New DataColumn("ExpPayOtherCashEquiv", GetType(Decimal), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.columnExpPayOtherCashEquiv)
            ' A date column without a prefix is created together with c1 and c2 versions, and the
            ' same holds for Reinstated just below; the table keeps all three independently.
            Me.columnDateFuelWithdrawn = New DataColumn("DateFuelWithdrawn", GetType(Date), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.columnDateFuelWithdrawn)
            Me.columnc1DateFuelWithdrawn = New DataColumn("c1DateFuelWithdrawn", GetType(Date), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.columnc1DateFuelWithdrawn)
            Me.columnc2DateFuelWithdrawn = New DataColumn("c2DateFuelWithdrawn", GetType(Date), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.columnc2DateFuelWithdrawn)
            Me.columnReinstated = New DataColumn("Reinstated", GetType(Boolean), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.columnReinstated)
            Me.columnc1Reinstated = New DataColumn("c1Reinstated", GetType(Boolean), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.columnc1Reinstated)
            Me.columnc2Reinstated = New DataColumn("c2Reinstated", GetType(Boolean), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.columnc2Reinstated)
            ' LoansCount is a plain integer column, and nothing in the table ties it to how many
            ' of the l1/l2 slots are filled.
            Me.columnLoansCount = New DataColumn("LoansCount", GetType(Integer), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.columnLoansCount)
            ' A row whose ClientId is still DBNull is rejected with an exception when it is added
            ' to the table or when an edit ends; the ClientId getter depends on this and has no
            ' DBNull handling.
            Me.columnClientId.AllowDBNull = false
            ' MaxLength is enforced only on String columns, and assigning a longer value raises an
            ' ArgumentException; for example, a 51-character employer name is rejected while a
            ' 50-character one is accepted.
            Me.columnEmployersName.MaxLength = 50
            Me.columnEmployeesName.MaxLength = 50
            Me.columnPAYETaxRef.MaxLength = 50
            Me.columnWorksNo.MaxLength = 50
            Me.columnNINo.MaxLength = 50
            Me.columnAssetsDesc.MaxLength = 50
            Me.columnPaymentsDesc.MaxLength = 50
            Me.columnC1Make.MaxLength = 50
            Me.columnC2Make.MaxLength = 50
            Me.columnC1Fuel.MaxLength = 50
            Me.columnC2Fuel.MaxLength = 50
            Me.columnAssetsDisposalDesc.MaxLength = 50
            Me.column_1OtherItemsDesc.MaxLength = 50
            Me.column_2OtherItemsDesc.MaxLength = 50
            ' A one-character limit: assigning "Y" succeeds, while assigning "Yes" throws.
            Me.columnExpPayEntertainmentYes.MaxLength = 1
            Me.columnExpPayOtherDesc.MaxLength = 50
        End Sub
        
        ''' <summary>
        ''' NewRow goes through NewRowFromBuilder, which always returns a P11dRow, so this cast
        ''' succeeds. The row comes back detached: set ClientId and add it to Rows before relying on
        ''' table events or constraints.
        ''' </summary>
        Public Function NewP11dRow() As P11dRow
            Return CType(Me.NewRow,P11dRow)
        End Function
        
        ''' <summary>
        ''' The table calls this factory for every row it creates, including rows produced while
        ''' loading data, so every row in the table is typed.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New P11dRow(builder)
        End Function
        
        ''' <summary>
        ''' Tells the framework which row class this table uses, for example when it builds typed
        ''' row arrays.
        ''' </summary>
        Protected Overrides Function GetRowType() As System.Type
            Return GetType(P11dRow)
        End Function
        
        ''' <summary>
        ''' Calls the base first so ordinary RowChanged handlers run before the typed event. The
        ''' typed event is raised only when a handler is attached, and the cast of e.Row holds
        ''' because this table only creates P11dRow instances.
        ''' </summary>
        Protected Overrides Sub OnRowChanged(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.P11dRowChangedEvent) Is Nothing) Then
                RaiseEvent P11dRowChanged(Me, New P11dRowChangeEvent(CType(e.Row,P11dRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Fires before the change is applied; an exception thrown by a handler of either the base
        ''' or the typed event propagates out of the call that was changing the row.
        ''' </summary>
        Protected Overrides Sub OnRowChanging(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.P11dRowChangingEvent) Is Nothing) Then
                RaiseEvent P11dRowChanging(Me, New P11dRowChangeEvent(CType(e.Row,P11dRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Mirrors OnRowChanged for deletions; by this point the row is in the Deleted state, so
        ''' reading its current values from a handler fails.
        ''' </summary>
        Protected Overrides Sub OnRowDeleted(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.P11dRowDeletedEvent) Is Nothing) Then
                RaiseEvent P11dRowDeleted(Me, New P11dRowChangeEvent(CType(e.Row,P11dRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Raised while the row's values can still be read, which makes it the place for handlers
        ''' that need the data of the row being deleted.
        ''' </summary>
        Protected Overrides Sub OnRowDeleting(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.P11dRowDeletingEvent) Is Nothing) Then
                RaiseEvent P11dRowDeleting(Me, New P11dRowChangeEvent(CType(e.Row,P11dRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Rows.Remove takes the row out of the collection completely rather than marking it
        ''' Deleted, so no pending delete remains for later change tracking or database updates; use
        ''' the row's Delete to keep one.
        ''' </summary>
        Public Sub RemoveP11dRow(ByVal row As P11dRow)
            Me.Rows.Remove(row)
        End Sub
    End Class
    
    <DebuggerStepThrough()> _
    Partial Public Class P11dRow
        Inherits DataRow
        
        ''' <summary>
        ''' Only the table's builder hook can call this, because it is Friend and takes a
        ''' DataRowBuilder. It caches the owning table as its typed class so each property can reach
        ''' its column object without a name lookup or a cast on every access.
        ''' </summary>
        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
            Me.tableP11d = CType(Me.Table,P11dDataTable)
        End Sub
        
        Public Property ClientId() As Integer
            Get
                ' No DBNull guard is needed here because ClientId disallows nulls; the indexer
                ' returns a boxed Integer that CType unboxes.
                Return CType(Me(Me.tableP11d.ClientIdColumn),Integer)
            End Get
            Set
                ' Setting this on a row that belongs to a table runs the change events and
                ' constraint checks at once, or at EndEdit inside an edit.
                Me(Me.tableP11d.ClientIdColumn) = value
            End Set
        End Property
        
        Public Property EmployersName() As String
            Get
                ' With Option Strict Off, CType of a DBNull to String throws InvalidCastException;
                ' the catch turns that into a StrongTypingException, so callers see one exception
                ' type for "no value", which every nullable getter in this class follows.
                Try 
                    Return CType(Me(Me.tableP11d.EmployersNameColumn),String)
                Catch e As InvalidCastException
                    ' The original cast failure is kept as the inner exception.
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                ' Values over 50 characters are rejected here by the column's MaxLength.
                Me(Me.tableP11d.EmployersNameColumn) = value
            End Set
        End Property
        
        Public Property EmployeesName() As String
            Get
                Try 
                    Return CType(Me(Me.tableP11d.EmployeesNameColumn),String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableP11d.EmployeesNameColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' A Boolean column left unset is DBNull, not False, so this getter throws rather than
        ''' returning False; callers that want a default must check for DBNull first.
        ''' </summary>
        Public Property IsDirector() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableP11d.IsDirectorColumn),Boolean)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableP11d.IsDirectorColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same DBNull-to-StrongTypingException pattern as the other string getters; the
        ''' 50-character limit applies on set.
        ''' </summary>
        Public Property PAYETaxRef() As String
            Get
                Try 
                    Return CType(Me(Me.tableP11d.PAYETaxRefColumn),String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableP11d.PAYETaxRefColumn) = value
            End Set
        End Property
        
        Public Property WorksNo() As String
            Get
                Try 
                    Return CType(Me(Me.tableP11d.WorksNoColumn),String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableP11d.WorksNoColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Reading an unset value throws StrongTypingException and writing over 50 characters
        ''' throws ArgumentException, as with the other string properties.
        ''' </summary>
        Public Property NINo() As String
            Get
                Try 
                    Return CType(Me(Me.tableP11d.NINoColumn),String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableP11d.NINoColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Each property is bound to its column through the cached table reference, so renaming a
        ''' column only affects name-based access, not these properties.
        ''' </summary>
        Public Property AssetsDesc() As String
            Get
                Try 
                    Return CType(Me(Me.tableP11d.AssetsDescColumn),String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableP11d.AssetsDescColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
