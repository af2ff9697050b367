'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Diagnostics.DebuggerStepThrough()>  _
Partial Public Class NewDataSet
    Inherits Global.System.Data.DataSet
    
    Private tableAccommodationRecords As AccommodationRecordsDataTable
    
    Private tableBenefitDescription As BenefitDescriptionDataTable
    
    Private tableCars As CarsDataTable
    
    Private tableCarsReport As CarsReportDataTable
    
    Private tableClientCars As ClientCarsDataTable
    
    Private tableClientStatus As ClientStatusDataTable
    
    Private tableGeneral As GeneralDataTable
    
    Private tableInterestRate As InterestRateDataTable
    
    Private tableLoans As LoansDataTable
    
    Private tableLoanTypes As LoanTypesDataTable
    
    Private tableMileage As MileageDataTable
    
    Private tableNICAdjustments As NICAdjustmentsDataTable
    
    Private tableP11db As P11dbDataTable
    
    Private tableP46Cars As P46CarsDataTable
    
    Private tableP9d As P9dDataTable
    
    Private tableRelocation As RelocationDataTable
    
    Private tableSubBenefit As SubBenefitDataTable
    
    Private tableTaxRates As TaxRatesDataTable
    
    Private tableVehicleTypes As VehicleTypesDataTable
    
    Private tableWS1 As WS1DataTable
    
    Private tableWS2 As WS2DataTable
    
    Private tableWS3 As WS3DataTable
    
    Private tableWS4 As WS4DataTable
    
    Private tableWS5 As WS5DataTable
    
    Private tableWS6 As WS6DataTable
    
    Private tableInfo As InfoDataTable
    
    Private tableP11d As P11dDataTable
    
    Private tableS198Claim As S198ClaimDataTable
    
    Public Sub New()
        MyBase.New
        Me.InitClass
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler MyBase.Relations.CollectionChanged, schemaChangedHandler
    End Sub
    
    Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
        MyBase.New
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)),String)
        If (Not (strSchema) Is Nothing) Then
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet
            ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)) With {.XmlResolver = Nothing})
            If (Not (ds.Tables("AccommodationRecords")) Is Nothing) Then
                MyBase.Tables.Add(New AccommodationRecordsDataTable(ds.Tables("AccommodationRecords")))
            End If
            If (Not (ds.Tables("BenefitDescription")) Is Nothing) Then
                MyBase.Tables.Add(New BenefitDescriptionDataTable(ds.Tables("BenefitDescription")))
            End If
            If (Not (ds.Tables("Cars")) Is Nothing) Then
                MyBase.Tables.Add(New CarsDataTable(ds.Tables("Cars")))
            End If
            If (Not (ds.Tables("CarsReport")) Is Nothing) Then
                MyBase.Tables.Add(New CarsReportDataTable(ds.Tables("CarsReport")))
            End If
            If (Not (ds.Tables("ClientCars")) Is Nothing) Then
                MyBase.Tables.Add(New ClientCarsDataTable(ds.Tables("ClientCars")))
            End If
            If (Not (ds.Tables("ClientStatus")) Is Nothing) Then
                MyBase.Tables.Add(New ClientStatusDataTable(ds.Tables("ClientStatus")))
            End If
            If (Not (ds.Tables("General")) Is Nothing) Then
                MyBase.Tables.Add(New GeneralDataTable(ds.Tables("General")))
            End If
            If (Not (ds.Tables("InterestRate")) Is Nothing) Then
                MyBase.Tables.Add(New InterestRateDataTable(ds.Tables("InterestRate")))
            End If
            If (Not (ds.Tables("Loans")) Is Nothing) Then
                MyBase.Tables.Add(New LoansDataTable(ds.Tables("Loans")))
            End If
            If (Not (ds.Tables("LoanTypes")) Is Nothing) Then
                MyBase.Tables.Add(New LoanTypesDataTable(ds.Tables("LoanTypes")))
            End If
            If (Not (ds.Tables("Mileage")) Is Nothing) Then
                MyBase.Tables.Add(New MileageDataTable(ds.Tables("Mileage")))
            End If
            If (Not (ds.Tables("NICAdjustments")) Is Nothing) Then
                MyBase.Tables.Add(New NICAdjustmentsDataTable(ds.Tables("NICAdjustments")))
            End If
            If (Not (ds.Tables("P11db")) Is Nothing) Then
                MyBase.Tables.Add(New P11dbDataTable(ds.Tables("P11db")))
            End If
            If (Not (ds.Tables("P46Cars")) Is Nothing) Then
                MyBase.Tables.Add(New P46CarsDataTable(ds.Tables("P46Cars")))
            End If
            If (Not (ds.Tables("P9d")) Is Nothing) Then
                MyBase.Tables.Add(New P9dDataTable(ds.Tables("P9d")))
            End If
            If (Not (ds.Tables("Relocation")) Is Nothing) Then
                MyBase.Tables.Add(New RelocationDataTable(ds.Tables("Relocation")))
            End If
            If (Not (ds.Tables("SubBenefit")) Is Nothing) Then
                MyBase.Tables.Add(New SubBenefitDataTable(ds.Tables("SubBenefit")))
            End If
            If (Not (ds.Tables("TaxRates")) Is Nothing) Then
                MyBase.Tables.Add(New TaxRatesDataTable(ds.Tables("TaxRates")))
            End If
            If (Not (ds.Tables("VehicleTypes")) Is Nothing) Then
                MyBase.Tables.Add(New VehicleTypesDataTable(ds.Tables("VehicleTypes")))
            End If
            If (Not (ds.Tables("WS1")) Is Nothing) Then
                MyBase.Tables.Add(New WS1DataTable(ds.Tables("WS1")))
            End If
            If (Not (ds.Tables("WS2")) Is Nothing) Then
                MyBase.Tables.Add(New WS2DataTable(ds.Tables("WS2")))
            End If
            If (Not (ds.Tables("WS3")) Is Nothing) Then
                MyBase.Tables.Add(New WS3DataTable(ds.Tables("WS3")))
            End If
            If (Not (ds.Tables("WS4")) Is Nothing) Then
                MyBase.Tables.Add(New WS4DataTable(ds.Tables("WS4")))
            End If
            If (Not (ds.Tables("WS5")) Is Nothing) Then
                MyBase.Tables.Add(New WS5DataTable(ds.Tables("WS5")))
            End If
            If (Not (ds.Tables("WS6")) Is Nothing) Then
                MyBase.Tables.Add(New WS6DataTable(ds.Tables("WS6")))
            End If
            If (Not (ds.Tables("Info")) Is Nothing) Then
                MyBase.Tables.Add(New InfoDataTable(ds.Tables("Info")))
            End If
            If (Not (ds.Tables("P11d")) Is Nothing) Then
                MyBase.Tables.Add(New P11dDataTable(ds.Tables("P11d")))
            End If
            If (Not (ds.Tables("S198Claim")) Is Nothing) Then
                MyBase.Tables.Add(New S198ClaimDataTable(ds.Tables("S198Claim")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars
        Else
            Me.InitClass
        End If
        Me.GetSerializationData(info, context)
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler MyBase.Relations.CollectionChanged, schemaChangedHandler
    End Sub
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property AccommodationRecords() As AccommodationRecordsDataTable
        Get
            Return Me.tableAccommodationRecords
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property BenefitDescription() As BenefitDescriptionDataTable
        Get
            Return Me.tableBenefitDescription
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Cars() As CarsDataTable
        Get
            Return Me.tableCars
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property CarsReport() As CarsReportDataTable
        Get
            Return Me.tableCarsReport
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property ClientCars() As ClientCarsDataTable
        Get
            Return Me.tableClientCars
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property ClientStatus() As ClientStatusDataTable
        Get
            Return Me.tableClientStatus
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property General() As GeneralDataTable
        Get
            Return Me.tableGeneral
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property InterestRate() As InterestRateDataTable
        Get
            Return Me.tableInterestRate
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Loans() As LoansDataTable
        Get
            Return Me.tableLoans
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property LoanTypes() As LoanTypesDataTable
        Get
            Return Me.tableLoanTypes
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Mileage() As MileageDataTable
        Get
            Return Me.tableMileage
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property NICAdjustments() As NICAdjustmentsDataTable
        Get
            Return Me.tableNICAdjustments
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property P11db() As P11dbDataTable
        Get
            Return Me.tableP11db
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property P46Cars() As P46CarsDataTable
        Get
            Return Me.tableP46Cars
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property P9d() As P9dDataTable
        Get
            Return Me.tableP9d
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Relocation() As RelocationDataTable
        Get
            Return Me.tableRelocation
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property SubBenefit() As SubBenefitDataTable
        Get
            Return Me.tableSubBenefit
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property TaxRates() As TaxRatesDataTable
        Get
            Return Me.tableTaxRates
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property VehicleTypes() As VehicleTypesDataTable
        Get
            Return Me.tableVehicleTypes
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property WS1() As WS1DataTable
        Get
            Return Me.tableWS1
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property WS2() As WS2DataTable
        Get
            Return Me.tableWS2
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property WS3() As WS3DataTable
        Get
            Return Me.tableWS3
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property WS4() As WS4DataTable
        Get
            Return Me.tableWS4
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property WS5() As WS5DataTable
        Get
            Return Me.tableWS5
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property WS6() As WS6DataTable
        Get
            Return Me.tableWS6
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Info() As InfoDataTable
        Get
            Return Me.tableInfo
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property P11d() As P11dDataTable
        Get
            Return Me.tableP11d
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property S198Claim() As S198ClaimDataTable
        Get
            Return Me.tableS198Claim
        End Get
    End Property
    
    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As NewDataSet = CType(MyBase.Clone,NewDataSet)
        cln.InitVars
        Return cln
    End Function
    
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return false
    End Function
    
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return false
    End Function
    
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As Global.System.Xml.XmlReader)
        Me.Reset
        Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet
        ds.ReadXml(reader)
        If (Not (ds.Tables("AccommodationRecords")) Is Nothing) Then
            MyBase.Tables.Add(New AccommodationRecordsDataTable(ds.Tables("AccommodationRecords")))
        End If
        If (Not (ds.Tables("BenefitDescription")) Is Nothing) Then
            MyBase.Tables.Add(New BenefitDescriptionDataTable(ds.Tables("BenefitDescription")))
        End If
        If (Not (ds.Tables("Cars")) Is Nothing) Then
            MyBase.Tables.Add(New CarsDataTable(ds.Tables("Cars")))
        End If
        If (Not (ds.Tables("CarsReport")) Is Nothing) Then
            MyBase.Tables.Add(New CarsReportDataTable(ds.Tables("CarsReport")))
        End If
        If (Not (ds.Tables("ClientCars")) Is Nothing) Then
            MyBase.Tables.Add(New ClientCarsDataTable(ds.Tables("ClientCars")))
        End If
        If (Not (ds.Tables("ClientStatus")) Is Nothing) Then
            MyBase.Tables.Add(New ClientStatusDataTable(ds.Tables("ClientStatus")))
        End If
        If (Not (ds.Tables("General")) Is Nothing) Then
            MyBase.Tables.Add(New GeneralDataTable(ds.Tables("General")))
        End If
        If (Not (ds.Tables("InterestRate")) Is Nothing) Then
            MyBase.Tables.Add(New InterestRateDataTable(ds.Tables("InterestRate")))
        End If
        If (Not (ds.Tables("Loans")) Is Nothing) Then
            MyBase.Tables.Add(New LoansDataTable(ds.Tables("Loans")))
        End If
        If (Not (ds.Tables("LoanTypes")) Is Nothing) Then
            MyBase.Tables.Add(New LoanTypesDataTable(ds.Tables("LoanTypes")))
        End If
        If (Not (ds.Tables("Mileage")) Is Nothing) Then
            MyBase.Tables.Add(New MileageDataTable(ds.Tables("Mileage")))
        End If
        If (Not (ds.Tables("NICAdjustments")) Is Nothing) Then
            MyBase.Tables.Add(New NICAdjustmentsDataTable(ds.Tables("NICAdjustments")))
        End If
        If (Not (ds.Tables("P11db")) Is Nothing) Then
            MyBase.Tables.Add(New P11dbDataTable(ds.Tables("P11db")))
        End If
        If (Not (ds.Tables("P46Cars")) Is Nothing) Then
            MyBase.Tables.Add(New P46CarsDataTable(ds.Tables("P46Cars")))
        End If
        If (Not (ds.Tables("P9d")) Is Nothing) Then
            MyBase.Tables.Add(New P9dDataTable(ds.Tables("P9d")))
        End If
        If (Not (ds.Tables("Relocation")) Is Nothing) Then
            MyBase.Tables.Add(New RelocationDataTable(ds.Tables("Relocation")))
        End If
        If (Not (ds.Tables("SubBenefit")) Is Nothing) Then
            MyBase.Tables.Add(New SubBenefitDataTable(ds.Tables("SubBenefit")))
        End If
        If (Not (ds.Tables("TaxRates")) Is Nothing) Then
            MyBase.Tables.Add(New TaxRatesDataTable(ds.Tables("TaxRates")))
        End If
        If (Not (ds.Tables("VehicleTypes")) Is Nothing) Then
            MyBase.Tables.Add(New VehicleTypesDataTable(ds.Tables("VehicleTypes")))
        End If
        If (Not (ds.Tables("WS1")) Is Nothing) Then
            MyBase.Tables.Add(New WS1DataTable(ds.Tables("WS1")))
        End If
        If (Not (ds.Tables("WS2")) Is Nothing) Then
            MyBase.Tables.Add(New WS2DataTable(ds.Tables("WS2")))
        End If
        If (Not (ds.Tables("WS3")) Is Nothing) Then
            MyBase.Tables.Add(New WS3DataTable(ds.Tables("WS3")))
        End If
        If (Not (ds.Tables("WS4")) Is Nothing) Then
            MyBase.Tables.Add(New WS4DataTable(ds.Tables("WS4")))
        End If
        If (Not (ds.Tables("WS5")) Is Nothing) Then
            MyBase.Tables.Add(New WS5DataTable(ds.Tables("WS5")))
        End If
        If (Not (ds.Tables("WS6")) Is Nothing) Then
            MyBase.Tables.Add(New WS6DataTable(ds.Tables("WS6")))
        End If
        If (Not (ds.Tables("Info")) Is Nothing) Then
            MyBase.Tables.Add(New InfoDataTable(ds.Tables("Info")))
        End If
        If (Not (ds.Tables("P11d")) Is Nothing) Then
            MyBase.Tables.Add(New P11dDataTable(ds.Tables("P11d")))
        End If
        If (Not (ds.Tables("S198Claim")) Is Nothing) Then
            MyBase.Tables.Add(New S198ClaimDataTable(ds.Tables("S198Claim")))
        End If
        Me.DataSetName = ds.DataSetName
        Me.Prefix = ds.Prefix
        Me.Namespace = ds.Namespace
        Me.Locale = ds.Locale
        Me.CaseSensitive = ds.CaseSensitive
        Me.EnforceConstraints = ds.EnforceConstraints
        Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
        Me.InitVars
    End Sub
    
    Protected Overrides Function GetSchemaSerializable() As Global.System.Xml.Schema.XmlSchema
        Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
        Me.WriteXmlSchema(New Global.System.Xml.XmlTextWriter(stream, Nothing))
        stream.Position = 0
        Return Global.System.Xml.Schema.XmlSchema.Read(New Global.System.Xml.XmlTextReader(stream), Nothing)
    End Function
    
    Friend Overloads Sub InitVars()
        Me.tableAccommodationRecords = CType(MyBase.Tables("AccommodationRecords"),AccommodationRecordsDataTable)
        If (Not (Me.tableAccommodationRecords) Is Nothing) Then
            Me.tableAccommodationRecords.InitVars
        End If
        Me.tableBenefitDescription = CType(MyBase.Tables("BenefitDescription"),BenefitDescriptionDataTable)
        If (Not (Me.tableBenefitDescription) Is Nothing) Then
            Me.tableBenefitDescription.InitVars
        End If
        Me.tableCars = CType(MyBase.Tables("Cars"),CarsDataTable)
        If (Not (Me.tableCars) Is Nothing) Then
            Me.tableCars.InitVars
        End If
        Me.tableCarsReport = CType(MyBase.Tables("CarsReport"),CarsReportDataTable)
        If (Not (Me.tableCarsReport) Is Nothing) Then
            Me.tableCarsReport.InitVars
        End If
        Me.tableClientCars = CType(MyBase.Tables("ClientCars"),ClientCarsDataTable)
        If (Not (Me.tableClientCars) Is Nothing) Then
            Me.tableClientCars.InitVars
        End If
        Me.tableClientStatus = CType(MyBase.Tables("ClientStatus"),ClientStatusDataTable)
        If (Not (Me.tableClientStatus) Is Nothing) Then
            Me.tableClientStatus.InitVars
        End If
        Me.tableGeneral = CType(MyBase.Tables("General"),GeneralDataTable)
        If (Not (Me.tableGeneral) Is Nothing) Then
            Me.tableGeneral.InitVars
        End If
        Me.tableInterestRate = CType(MyBase.Tables("InterestRate"),InterestRateDataTable)
        If (Not (Me.tableInterestRate) Is Nothing) Then
            Me.tableInterestRate.InitVars
        End If
        Me.tableLoans = CType(MyBase.Tables("Loans"),LoansDataTable)
        If (Not (Me.tableLoans) Is Nothing) Then
            Me.tableLoans.InitVars
        End If
        Me.tableLoanTypes = CType(MyBase.Tables("LoanTypes"),LoanTypesDataTable)
        If (Not (Me.tableLoanTypes) Is Nothing) Then
            Me.tableLoanTypes.InitVars
        End If
        Me.tableMileage = CType(MyBase.Tables("Mileage"),MileageDataTable)
        If (Not (Me.tableMileage) Is Nothing) Then
            Me.tableMileage.InitVars
        End If
        Me.tableNICAdjustments = CType(MyBase.Tables("NICAdjustments"),NICAdjustmentsDataTable)
        If (Not (Me.tableNICAdjustments) Is Nothing) Then
            Me.tableNICAdjustments.InitVars
        End If
        Me.tableP11db = CType(MyBase.Tables("P11db"),P11dbDataTable)
        If (Not (Me.tableP11db) Is Nothing) Then
            Me.tableP11db.InitVars
        End If
        Me.tableP46Cars = CType(MyBase.Tables("P46Cars"),P46CarsDataTable)
        If (Not (Me.tableP46Cars) Is Nothing) Then
            Me.tableP46Cars.InitVars
        End If
        Me.tableP9d = CType(MyBase.Tables("P9d"),P9dDataTable)
        If (Not (Me.tableP9d) Is Nothing) Then
            Me.tableP9d.InitVars
        End If
        Me.tableRelocation = CType(MyBase.Tables("Relocation"),RelocationDataTable)
        If (Not (Me.tableRelocation) Is Nothing) Then
            Me.tableRelocation.InitVars
        End If
        Me.tableSubBenefit = CType(MyBase.Tables("SubBenefit"),SubBenefitDataTable)
        If (Not (Me.tableSubBenefit) Is Nothing) Then
            Me.tableSubBenefit.InitVars
        End If
        Me.tableTaxRates = CType(MyBase.Tables("TaxRates"),TaxRatesDataTable)
        If (Not (Me.tableTaxRates) Is Nothing) Then
            Me.tableTaxRates.InitVars
        End If
        Me.tableVehicleTypes = CType(MyBase.Tables("VehicleTypes"),VehicleTypesDataTable)
        If (Not (Me.tableVehicleTypes) Is Nothing) Then
            Me.tableVehicleTypes.InitVars
        End If
        Me.tableWS1 = CType(MyBase.Tables("WS1"),WS1DataTable)
        If (Not (Me.tableWS1) Is Nothing) Then
            Me.tableWS1.InitVars
        End If
        Me.tableWS2 = CType(MyBase.Tables("WS2"),WS2DataTable)
        If (Not (Me.tableWS2) Is Nothing) Then
            Me.tableWS2.InitVars
        End If
        Me.tableWS3 = CType(MyBase.Tables("WS3"),WS3DataTable)
        If (Not (Me.tableWS3) Is Nothing) Then
            Me.tableWS3.InitVars
        End If
        Me.tableWS4 = CType(MyBase.Tables("WS4"),WS4DataTable)
        If (Not (Me.tableWS4) Is Nothing) Then
            Me.tableWS4.InitVars
        End If
        Me.tableWS5 = CType(MyBase.Tables("WS5"),WS5DataTable)
        If (Not (Me.tableWS5) Is Nothing) Then
            Me.tableWS5.InitVars
        End If
        Me.tableWS6 = CType(MyBase.Tables("WS6"),WS6DataTable)
        If (Not (Me.tableWS6) Is Nothing) Then
            Me.tableWS6.InitVars
        End If
        Me.tableInfo = CType(MyBase.Tables("Info"),InfoDataTable)
        If (Not (Me.tableInfo) Is Nothing) Then
            Me.tableInfo.InitVars
        End If
        Me.tableP11d = CType(MyBase.Tables("P11d"),P11dDataTable)
        If (Not (Me.tableP11d) Is Nothing) Then
            Me.tableP11d.InitVars
        End If
        Me.tableS198Claim = CType(MyBase.Tables("S198Claim"),S198ClaimDataTable)
        If (Not (Me.tableS198Claim) Is Nothing) Then
            Me.tableS198Claim.InitVars
        End If
    End Sub
    
End Class
