Option Strict Off
Option Explicit On

Partial Public Class NewDataSet
    Inherits Global.System.Data.DataSet

    Private Sub InitClass()
        Me.DataSetName = "NewDataSet"
        Me.Prefix = ""
        Me.EnforceConstraints = True
        Me.tableAccommodationRecords = New AccommodationRecordsDataTable()
        MyBase.Tables.Add(Me.tableAccommodationRecords)
        Me.tableBenefitDescription = New BenefitDescriptionDataTable()
        MyBase.Tables.Add(Me.tableBenefitDescription)
        Me.tableCars = New CarsDataTable()
        MyBase.Tables.Add(Me.tableCars)
        Me.tableCarsReport = New CarsReportDataTable()
        MyBase.Tables.Add(Me.tableCarsReport)
        Me.tableClientCars = New ClientCarsDataTable()
        MyBase.Tables.Add(Me.tableClientCars)
        Me.tableClientStatus = New ClientStatusDataTable()
        MyBase.Tables.Add(Me.tableClientStatus)
        Me.tableGeneral = New GeneralDataTable()
        MyBase.Tables.Add(Me.tableGeneral)
        Me.tableInterestRate = New InterestRateDataTable()
        MyBase.Tables.Add(Me.tableInterestRate)
        Me.tableLoans = New LoansDataTable()
        MyBase.Tables.Add(Me.tableLoans)
        Me.tableLoanTypes = New LoanTypesDataTable()
        MyBase.Tables.Add(Me.tableLoanTypes)
        Me.tableMileage = New MileageDataTable()
        MyBase.Tables.Add(Me.tableMileage)
        Me.tableNICAdjustments = New NICAdjustmentsDataTable()
        MyBase.Tables.Add(Me.tableNICAdjustments)
        Me.tableP11db = New P11dbDataTable()
        MyBase.Tables.Add(Me.tableP11db)
        Me.tableP46Cars = New P46CarsDataTable()
        MyBase.Tables.Add(Me.tableP46Cars)
        Me.tableP9d = New P9dDataTable()
        MyBase.Tables.Add(Me.tableP9d)
        Me.tableRelocation = New RelocationDataTable()
        MyBase.Tables.Add(Me.tableRelocation)
        Me.tableSubBenefit = New SubBenefitDataTable()
        MyBase.Tables.Add(Me.tableSubBenefit)
        Me.tableTaxRates = New TaxRatesDataTable()
        MyBase.Tables.Add(Me.tableTaxRates)
        Me.tableVehicleTypes = New VehicleTypesDataTable()
        MyBase.Tables.Add(Me.tableVehicleTypes)
        Me.tableWS1 = New WS1DataTable()
        MyBase.Tables.Add(Me.tableWS1)
        Me.tableWS2 = New WS2DataTable()
        MyBase.Tables.Add(Me.tableWS2)
        Me.tableWS3 = New WS3DataTable()
        MyBase.Tables.Add(Me.tableWS3)
        Me.tableWS4 = New WS4DataTable()
        MyBase.Tables.Add(Me.tableWS4)
        Me.tableWS5 = New WS5DataTable()
        MyBase.Tables.Add(Me.tableWS5)
        Me.tableWS6 = New WS6DataTable()
        MyBase.Tables.Add(Me.tableWS6)
        Me.tableInfo = New InfoDataTable()
        MyBase.Tables.Add(Me.tableInfo)
        Me.tableP11d = New P11dDataTable()
        MyBase.Tables.Add(Me.tableP11d)
        Me.tableS198Claim = New S198ClaimDataTable()
        MyBase.Tables.Add(Me.tableS198Claim)
    End Sub

    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars()
        End If
    End Sub

    <Global.System.Diagnostics.DebuggerStepThrough()>
    Public Class AccommodationRecordsDataTable
        Inherits Global.System.Data.DataTable

        Friend Sub New()
            MyBase.New("AccommodationRecords")
        End Sub

        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table.TableName)
        End Sub

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New AccommodationRecordsDataTable()
        End Function

        Friend Sub InitVars()
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New AccommodationRecordsRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(AccommodationRecordsRow)
        End Function
    End Class

    <Global.System.Diagnostics.DebuggerStepThrough()>
    Public Class AccommodationRecordsRow
        Inherits Global.System.Data.DataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub
    End Class

    <Global.System.Diagnostics.DebuggerStepThrough()>
    Public Class BenefitDescriptionDataTable
        Inherits Global.System.Data.DataTable

        Friend Sub New()
            MyBase.New("BenefitDescription")
        End Sub

        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table.TableName)
        End Sub

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New BenefitDescriptionDataTable()
        End Function

        Friend Sub InitVars()
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New BenefitDescriptionRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(BenefitDescriptionRow)
        End Function
    End Class

    <Global.System.Diagnostics.DebuggerStepThrough()>
    Public Class BenefitDescriptionRow
        Inherits Global.System.Data.DataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub
    End Class

    <Global.System.Diagnostics.DebuggerStepThrough()>
    Public Class CarsDataTable
        Inherits Global.System.Data.DataTable

        Friend Sub New()
            MyBase.New("Cars")
        End Sub

        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table.TableName)
        End Sub

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New CarsDataTable()
        End Function

        Friend Sub InitVars()
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New CarsRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(CarsRow)
        End Function
    End Class

    <Global.System.Diagnostics.DebuggerStepThrough()>
    Public Class CarsRow
        Inherits Global.System.Data.DataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub
    End Class

    <Global.System.Diagnostics.DebuggerStepThrough()>
    Public Class ClientCarsDataTable
        Inherits Global.System.Data.DataTable

        Friend Sub New()
            MyBase.New("ClientCars")
        End Sub

        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table.TableName)
        End Sub

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New ClientCarsDataTable()
        End Function

        Friend Sub InitVars()
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New ClientCarsRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(ClientCarsRow)
        End Function
    End Class

    <Global.System.Diagnostics.DebuggerStepThrough()>
    Public Class ClientCarsRow
        Inherits Global.System.Data.DataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub
    End Class

    <Global.System.Diagnostics.DebuggerStepThrough()>
    Public Class ClientStatusDataTable
        Inherits Global.System.Data.DataTable

        Friend Sub New()
            MyBase.New("ClientStatus")
        End Sub

        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table.TableName)
        End Sub

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New ClientStatusDataTable()
        End Function

        Friend Sub InitVars()
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New ClientStatusRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(ClientStatusRow)
        End Function
    End Class

    <Global.System.Diagnostics.DebuggerStepThrough()>
    Public Class ClientStatusRow
        Inherits Global.System.Data.DataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub
    End Class

    <Global.System.Diagnostics.DebuggerStepThrough()>
    Public Class InfoDataTable
        Inherits Global.System.Data.DataTable

        Friend Sub New()
            MyBase.New("Info")
        End Sub

        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table.TableName)
        End Sub

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New InfoDataTable()
        End Function

        Friend Sub InitVars()
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New InfoRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(InfoRow)
        End Function
    End Class

    <Global.System.Diagnostics.DebuggerStepThrough()>
    Public Class InfoRow
        Inherits Global.System.Data.DataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub
    End Class

    <Global.System.Diagnostics.DebuggerStepThrough()>
    Public Class LoanTypesDataTable
        Inherits Global.System.Data.DataTable

        Friend Sub New()
            MyBase.New("LoanTypes")
        End Sub

        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table.TableName)
        End Sub

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New LoanTypesDataTable()
        End Function

        Friend Sub InitVars()
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New LoanTypesRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(LoanTypesRow)
        End Function
    End Class

    <Global.System.Diagnostics.DebuggerStepThrough()>
    Public Class LoanTypesRow
        Inherits Global.System.Data.DataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub
    End Class

    <Global.System.Diagnostics.DebuggerStepThrough()>
    Public Class MileageDataTable
        Inherits Global.System.Data.DataTable

        Friend Sub New()
            MyBase.New("Mileage")
        End Sub

        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table.TableName)
        End Sub

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New MileageDataTable()
        End Function

        Friend Sub InitVars()
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New MileageRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(MileageRow)
        End Function
    End Class

    <Global.System.Diagnostics.DebuggerStepThrough()>
    Public Class MileageRow
        Inherits Global.System.Data.DataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub
    End Class

    <Global.System.Diagnostics.DebuggerStepThrough()>
    Public Class NICAdjustmentsDataTable
        Inherits Global.System.Data.DataTable

        Friend Sub New()
            MyBase.New("NICAdjustments")
        End Sub

        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table.TableName)
        End Sub

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New NICAdjustmentsDataTable()
        End Function

        Friend Sub InitVars()
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New NICAdjustmentsRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(NICAdjustmentsRow)
        End Function
    End Class

    <Global.System.Diagnostics.DebuggerStepThrough()>
    Public Class NICAdjustmentsRow
        Inherits Global.System.Data.DataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub
    End Class

    <Global.System.Diagnostics.DebuggerStepThrough()>
    Public Class P11dbDataTable
        Inherits Global.System.Data.DataTable

        Friend Sub New()
            MyBase.New("P11db")
        End Sub

        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table.TableName)
        End Sub

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New P11dbDataTable()
        End Function

        Friend Sub InitVars()
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New P11dbRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(P11dbRow)
        End Function
    End Class

    <Global.System.Diagnostics.DebuggerStepThrough()>
    Public Class P11dbRow
        Inherits Global.System.Data.DataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub
    End Class

    <Global.System.Diagnostics.DebuggerStepThrough()>
    Public Class P9dDataTable
        Inherits Global.System.Data.DataTable

        Friend Sub New()
            MyBase.New("P9d")
        End Sub

        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table.TableName)
        End Sub

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New P9dDataTable()
        End Function

        Friend Sub InitVars()
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New P9dRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(P9dRow)
        End Function
    End Class

    <Global.System.Diagnostics.DebuggerStepThrough()>
    Public Class P9dRow
        Inherits Global.System.Data.DataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub
    End Class

    <Global.System.Diagnostics.DebuggerStepThrough()>
    Public Class RelocationDataTable
        Inherits Global.System.Data.DataTable

        Friend Sub New()
            MyBase.New("Relocation")
        End Sub

        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table.TableName)
        End Sub

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New RelocationDataTable()
        End Function

        Friend Sub InitVars()
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New RelocationRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(RelocationRow)
        End Function
    End Class

    <Global.System.Diagnostics.DebuggerStepThrough()>
    Public Class RelocationRow
        Inherits Global.System.Data.DataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub
    End Class

    <Global.System.Diagnostics.DebuggerStepThrough()>
    Public Class SubBenefitDataTable
        Inherits Global.System.Data.DataTable

        Friend Sub New()
            MyBase.New("SubBenefit")
        End Sub

        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table.TableName)
        End Sub

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New SubBenefitDataTable()
        End Function

        Friend Sub InitVars()
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New SubBenefitRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(SubBenefitRow)
        End Function
    End Class

    <Global.System.Diagnostics.DebuggerStepThrough()>
    Public Class SubBenefitRow
        Inherits Global.System.Data.DataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub
    End Class

    <Global.System.Diagnostics.DebuggerStepThrough()>
    Public Class TaxRatesDataTable
        Inherits Global.System.Data.DataTable

        Friend Sub New()
            MyBase.New("TaxRates")
        End Sub

        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table.TableName)
        End Sub

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New TaxRatesDataTable()
        End Function

        Friend Sub InitVars()
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New TaxRatesRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(TaxRatesRow)
        End Function
    End Class

    <Global.System.Diagnostics.DebuggerStepThrough()>
    Public Class TaxRatesRow
        Inherits Global.System.Data.DataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub
    End Class

    <Global.System.Diagnostics.DebuggerStepThrough()>
    Public Class VehicleTypesDataTable
        Inherits Global.System.Data.DataTable

        Friend Sub New()
            MyBase.New("VehicleTypes")
        End Sub

        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table.TableName)
        End Sub

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New VehicleTypesDataTable()
        End Function

        Friend Sub InitVars()
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New VehicleTypesRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(VehicleTypesRow)
        End Function
    End Class

    <Global.System.Diagnostics.DebuggerStepThrough()>
    Public Class VehicleTypesRow
        Inherits Global.System.Data.DataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub
    End Class

    <Global.System.Diagnostics.DebuggerStepThrough()>
    Public Class WS5DataTable
        Inherits Global.System.Data.DataTable

        Friend Sub New()
            MyBase.New("WS5")
        End Sub

        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table.TableName)
        End Sub

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New WS5DataTable()
        End Function

        Friend Sub InitVars()
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New WS5Row(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(WS5Row)
        End Function
    End Class

    <Global.System.Diagnostics.DebuggerStepThrough()>
    Public Class WS5Row
        Inherits Global.System.Data.DataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub
    End Class

    <Global.System.Diagnostics.DebuggerStepThrough()>
    Public Class WS6DataTable
        Inherits Global.System.Data.DataTable

        Friend Sub New()
            MyBase.New("WS6")
        End Sub

        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table.TableName)
        End Sub

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New WS6DataTable()
        End Function

        Friend Sub InitVars()
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New WS6Row(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(WS6Row)
        End Function
    End Class

    <Global.System.Diagnostics.DebuggerStepThrough()>
    Public Class WS6Row
        Inherits Global.System.Data.DataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub
    End Class

    <Global.System.Diagnostics.DebuggerStepThrough()>
    Public Class AccommodationRecordsRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As AccommodationRecordsRow

        Private eventAction As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As AccommodationRecordsRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As AccommodationRecordsRow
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

    <Global.System.Diagnostics.DebuggerStepThrough()>
    Public Class BenefitDescriptionRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As BenefitDescriptionRow

        Private eventAction As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As BenefitDescriptionRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As BenefitDescriptionRow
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

    <Global.System.Diagnostics.DebuggerStepThrough()>
    Public Class CarsReportRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As CarsReportRow

        Private eventAction As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As CarsReportRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As CarsReportRow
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

    <Global.System.Diagnostics.DebuggerStepThrough()>
    Public Class CarsRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As CarsRow

        Private eventAction As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As CarsRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As CarsRow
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

    <Global.System.Diagnostics.DebuggerStepThrough()>
    Public Class ClientCarsRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As ClientCarsRow

        Private eventAction As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As ClientCarsRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As ClientCarsRow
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

    <Global.System.Diagnostics.DebuggerStepThrough()>
    Public Class ClientStatusRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As ClientStatusRow

        Private eventAction As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As ClientStatusRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As ClientStatusRow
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

    <Global.System.Diagnostics.DebuggerStepThrough()>
    Public Class InfoRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As InfoRow

        Private eventAction As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As InfoRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As InfoRow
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

    <Global.System.Diagnostics.DebuggerStepThrough()>
    Public Class LoanTypesRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As LoanTypesRow

        Private eventAction As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As LoanTypesRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As LoanTypesRow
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

    <Global.System.Diagnostics.DebuggerStepThrough()>
    Public Class LoansRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As LoansRow

        Private eventAction As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As LoansRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As LoansRow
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

    <Global.System.Diagnostics.DebuggerStepThrough()>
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

    <Global.System.Diagnostics.DebuggerStepThrough()>
    Public Class NICAdjustmentsRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As NICAdjustmentsRow

        Private eventAction As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As NICAdjustmentsRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As NICAdjustmentsRow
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

    <Global.System.Diagnostics.DebuggerStepThrough()>
    Public Class P9dRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As P9dRow

        Private eventAction As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As P9dRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As P9dRow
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

    <Global.System.Diagnostics.DebuggerStepThrough()>
    Public Class P11dRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As P11dRow

        Private eventAction As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As P11dRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As P11dRow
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

    <Global.System.Diagnostics.DebuggerStepThrough()>
    Public Class P11dbRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As P11dbRow

        Private eventAction As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As P11dbRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As P11dbRow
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

    <Global.System.Diagnostics.DebuggerStepThrough()>
    Public Class P46CarsRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As P46CarsRow

        Private eventAction As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As P46CarsRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As P46CarsRow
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

    <Global.System.Diagnostics.DebuggerStepThrough()>
    Public Class RelocationRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As RelocationRow

        Private eventAction As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As RelocationRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As RelocationRow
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

    <Global.System.Diagnostics.DebuggerStepThrough()>
    Public Class SubBenefitRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As SubBenefitRow

        Private eventAction As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As SubBenefitRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As SubBenefitRow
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

    <Global.System.Diagnostics.DebuggerStepThrough()>
    Public Class TaxRatesRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As TaxRatesRow

        Private eventAction As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As TaxRatesRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As TaxRatesRow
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

    <Global.System.Diagnostics.DebuggerStepThrough()>
    Public Class VehicleTypesRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As VehicleTypesRow

        Private eventAction As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As VehicleTypesRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As VehicleTypesRow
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

    <Global.System.Diagnostics.DebuggerStepThrough()>
    Public Class WS1RowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As WS1Row

        Private eventAction As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As WS1Row, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As WS1Row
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

    <Global.System.Diagnostics.DebuggerStepThrough()>
    Public Class WS2RowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As WS2Row

        Private eventAction As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As WS2Row, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As WS2Row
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

    <Global.System.Diagnostics.DebuggerStepThrough()>
    Public Class WS3RowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As WS3Row

        Private eventAction As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As WS3Row, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As WS3Row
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

    <Global.System.Diagnostics.DebuggerStepThrough()>
    Public Class WS4RowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As WS4Row

        Private eventAction As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As WS4Row, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As WS4Row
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

    <Global.System.Diagnostics.DebuggerStepThrough()>
    Public Class WS5RowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As WS5Row

        Private eventAction As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As WS5Row, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As WS5Row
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

    <Global.System.Diagnostics.DebuggerStepThrough()>
    Public Class WS6RowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As WS6Row

        Private eventAction As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As WS6Row, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As WS6Row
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

End Class
