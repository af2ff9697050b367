Option Strict Off
Option Explicit On

''' <summary>
''' Typed dataset of CentralDb's client tables as frmClientData's adapters map them, with the
''' members the code uses.
''' </summary>
<Global.System.ComponentModel.DesignerCategory("code")> _
Partial Public Class dsClientData
    Inherits Global.System.Data.DataSet

    Private tableClientData As ClientDataDataTable

    Private tableClientType As ClientTypeDataTable

    Private tableDepartments As DepartmentsDataTable

    Private tableClientDepartments As ClientDepartmentsDataTable

    Private tableproduct As productDataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "dsClientData"
        Me.tableClientData = New ClientDataDataTable
        MyBase.Tables.Add(Me.tableClientData)
        Me.tableClientType = New ClientTypeDataTable
        MyBase.Tables.Add(Me.tableClientType)
        Me.tableDepartments = New DepartmentsDataTable
        MyBase.Tables.Add(Me.tableDepartments)
        Me.tableClientDepartments = New ClientDepartmentsDataTable
        MyBase.Tables.Add(Me.tableClientDepartments)
        Me.tableproduct = New productDataTable
        MyBase.Tables.Add(Me.tableproduct)
    End Sub

    Public ReadOnly Property ClientData() As ClientDataDataTable
        Get
            Return Me.tableClientData
        End Get
    End Property

    Public ReadOnly Property ClientType() As ClientTypeDataTable
        Get
            Return Me.tableClientType
        End Get
    End Property

    Public ReadOnly Property Departments() As DepartmentsDataTable
        Get
            Return Me.tableDepartments
        End Get
    End Property

    Public ReadOnly Property ClientDepartments() As ClientDepartmentsDataTable
        Get
            Return Me.tableClientDepartments
        End Get
    End Property

    Public ReadOnly Property product() As productDataTable
        Get
            Return Me.tableproduct
        End Get
    End Property

    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As dsClientData = CType(MyBase.Clone, dsClientData)
        cln.InitVars()
        Return cln
    End Function

    Friend Sub InitVars()
        Me.tableClientData = CType(MyBase.Tables("ClientData"), ClientDataDataTable)
        If (Not (Me.tableClientData) Is Nothing) Then
            Me.tableClientData.InitVars()
        End If
        Me.tableClientType = CType(MyBase.Tables("ClientType"), ClientTypeDataTable)
        If (Not (Me.tableClientType) Is Nothing) Then
            Me.tableClientType.InitVars()
        End If
        Me.tableDepartments = CType(MyBase.Tables("Departments"), DepartmentsDataTable)
        If (Not (Me.tableDepartments) Is Nothing) Then
            Me.tableDepartments.InitVars()
        End If
        Me.tableClientDepartments = CType(MyBase.Tables("ClientDepartments"), ClientDepartmentsDataTable)
        If (Not (Me.tableClientDepartments) Is Nothing) Then
            Me.tableClientDepartments.InitVars()
        End If
        Me.tableproduct = CType(MyBase.Tables("product"), productDataTable)
        If (Not (Me.tableproduct) Is Nothing) Then
            Me.tableproduct.InitVars()
        End If
    End Sub

    <Global.System.Diagnostics.DebuggerStepThrough()> _
    Partial Public Class ClientDataDataTable
        Inherits Global.System.Data.DataTable

        Private columnAddress As Global.System.Data.DataColumn

        Private columnBusCustomer As Global.System.Data.DataColumn

        Private columnBusName As Global.System.Data.DataColumn

        Private columnBusSupplier As Global.System.Data.DataColumn

        Private columnClientId As Global.System.Data.DataColumn

        Private columnClientType As Global.System.Data.DataColumn

        Private columnContact As Global.System.Data.DataColumn

        Private columnDateOfBirth As Global.System.Data.DataColumn

        Private columnEmail As Global.System.Data.DataColumn

        Private columnEmployerId As Global.System.Data.DataColumn

        Private columnFax As Global.System.Data.DataColumn

        Private columnFemale As Global.System.Data.DataColumn

        Private columnFirstName As Global.System.Data.DataColumn

        Private columnInital As Global.System.Data.DataColumn

        Private columnMale As Global.System.Data.DataColumn

        Private columnMemo As Global.System.Data.DataColumn

        Private columnPostcode As Global.System.Data.DataColumn

        Private columnSurname As Global.System.Data.DataColumn

        Private columnTelephone As Global.System.Data.DataColumn

        Private columnTitle As Global.System.Data.DataColumn

        Private columnDirector As Global.System.Data.DataColumn

        Private columnPAYEReference As Global.System.Data.DataColumn

        Private columnWorkNumber As Global.System.Data.DataColumn

        Private columnNINO As Global.System.Data.DataColumn

        Private columnPMWClientId As Global.System.Data.DataColumn

        Private columnTaxCode As Global.System.Data.DataColumn

        Private columnTaxDistrict As Global.System.Data.DataColumn

        Private columnTaxReference As Global.System.Data.DataColumn

        Private columnAccountsOffice As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New("ClientData")
            Me.InitClass()
        End Sub

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Public Default ReadOnly Property Item(ByVal index As Integer) As ClientDataRow
            Get
                Return CType(Me.Rows(index), ClientDataRow)
            End Get
        End Property

        Public ReadOnly Property AddressColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAddress
            End Get
        End Property

        Public ReadOnly Property BusCustomerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBusCustomer
            End Get
        End Property

        Public ReadOnly Property BusNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBusName
            End Get
        End Property

        Public ReadOnly Property BusSupplierColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBusSupplier
            End Get
        End Property

        Public ReadOnly Property ClientIdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnClientId
            End Get
        End Property

        Public ReadOnly Property ClientTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnClientType
            End Get
        End Property

        Public ReadOnly Property ContactColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnContact
            End Get
        End Property

        Public ReadOnly Property DateOfBirthColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDateOfBirth
            End Get
        End Property

        Public ReadOnly Property EmailColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEmail
            End Get
        End Property

        Public ReadOnly Property EmployerIdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEmployerId
            End Get
        End Property

        Public ReadOnly Property FaxColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFax
            End Get
        End Property

        Public ReadOnly Property FemaleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFemale
            End Get
        End Property

        Public ReadOnly Property FirstNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFirstName
            End Get
        End Property

        Public ReadOnly Property InitalColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInital
            End Get
        End Property

        Public ReadOnly Property MaleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMale
            End Get
        End Property

        Public ReadOnly Property MemoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMemo
            End Get
        End Property

        Public ReadOnly Property PostcodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPostcode
            End Get
        End Property

        Public ReadOnly Property SurnameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSurname
            End Get
        End Property

        Public ReadOnly Property TelephoneColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTelephone
            End Get
        End Property

        Public ReadOnly Property TitleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTitle
            End Get
        End Property

        Public ReadOnly Property DirectorColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDirector
            End Get
        End Property

        Public ReadOnly Property PAYEReferenceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPAYEReference
            End Get
        End Property

        Public ReadOnly Property WorkNumberColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnWorkNumber
            End Get
        End Property

        Public ReadOnly Property NINOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNINO
            End Get
        End Property

        Public ReadOnly Property PMWClientIdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPMWClientId
            End Get
        End Property

        Public ReadOnly Property TaxCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTaxCode
            End Get
        End Property

        Public ReadOnly Property TaxDistrictColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTaxDistrict
            End Get
        End Property

        Public ReadOnly Property TaxReferenceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTaxReference
            End Get
        End Property

        Public ReadOnly Property AccountsOfficeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAccountsOffice
            End Get
        End Property

        Friend Sub InitVars()
            Me.columnAddress = MyBase.Columns("Address")
            Me.columnBusCustomer = MyBase.Columns("BusCustomer")
            Me.columnBusName = MyBase.Columns("BusName")
            Me.columnBusSupplier = MyBase.Columns("BusSupplier")
            Me.columnClientId = MyBase.Columns("ClientId")
            Me.columnClientType = MyBase.Columns("ClientType")
            Me.columnContact = MyBase.Columns("Contact")
            Me.columnDateOfBirth = MyBase.Columns("DateOfBirth")
            Me.columnEmail = MyBase.Columns("Email")
            Me.columnEmployerId = MyBase.Columns("EmployerId")
            Me.columnFax = MyBase.Columns("Fax")
            Me.columnFemale = MyBase.Columns("Female")
            Me.columnFirstName = MyBase.Columns("FirstName")
            Me.columnInital = MyBase.Columns("Inital")
            Me.columnMale = MyBase.Columns("Male")
            Me.columnMemo = MyBase.Columns("Memo")
            Me.columnPostcode = MyBase.Columns("Postcode")
            Me.columnSurname = MyBase.Columns("Surname")
            Me.columnTelephone = MyBase.Columns("Telephone")
            Me.columnTitle = MyBase.Columns("Title")
            Me.columnDirector = MyBase.Columns("Director")
            Me.columnPAYEReference = MyBase.Columns("PAYEReference")
            Me.columnWorkNumber = MyBase.Columns("WorkNumber")
            Me.columnNINO = MyBase.Columns("NINO")
            Me.columnPMWClientId = MyBase.Columns("PMWClientId")
            Me.columnTaxCode = MyBase.Columns("TaxCode")
            Me.columnTaxDistrict = MyBase.Columns("TaxDistrict")
            Me.columnTaxReference = MyBase.Columns("TaxReference")
            Me.columnAccountsOffice = MyBase.Columns("AccountsOffice")
        End Sub

        Private Sub InitClass()
            Me.columnAddress = New Global.System.Data.DataColumn("Address", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAddress)
            Me.columnBusCustomer = New Global.System.Data.DataColumn("BusCustomer", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBusCustomer)
            Me.columnBusName = New Global.System.Data.DataColumn("BusName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBusName)
            Me.columnBusSupplier = New Global.System.Data.DataColumn("BusSupplier", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBusSupplier)
            Me.columnClientId = New Global.System.Data.DataColumn("ClientId", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnClientId)
            Me.columnClientType = New Global.System.Data.DataColumn("ClientType", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnClientType)
            Me.columnContact = New Global.System.Data.DataColumn("Contact", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnContact)
            Me.columnDateOfBirth = New Global.System.Data.DataColumn("DateOfBirth", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDateOfBirth)
            Me.columnEmail = New Global.System.Data.DataColumn("Email", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEmail)
            Me.columnEmployerId = New Global.System.Data.DataColumn("EmployerId", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEmployerId)
            Me.columnFax = New Global.System.Data.DataColumn("Fax", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFax)
            Me.columnFemale = New Global.System.Data.DataColumn("Female", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFemale)
            Me.columnFirstName = New Global.System.Data.DataColumn("FirstName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFirstName)
            Me.columnInital = New Global.System.Data.DataColumn("Inital", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInital)
            Me.columnMale = New Global.System.Data.DataColumn("Male", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMale)
            Me.columnMemo = New Global.System.Data.DataColumn("Memo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMemo)
            Me.columnPostcode = New Global.System.Data.DataColumn("Postcode", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPostcode)
            Me.columnSurname = New Global.System.Data.DataColumn("Surname", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSurname)
            Me.columnTelephone = New Global.System.Data.DataColumn("Telephone", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTelephone)
            Me.columnTitle = New Global.System.Data.DataColumn("Title", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTitle)
            Me.columnDirector = New Global.System.Data.DataColumn("Director", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDirector)
            Me.columnDirector.DefaultValue = False
            Me.columnPAYEReference = New Global.System.Data.DataColumn("PAYEReference", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPAYEReference)
            Me.columnWorkNumber = New Global.System.Data.DataColumn("WorkNumber", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnWorkNumber)
            Me.columnNINO = New Global.System.Data.DataColumn("NINO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNINO)
            Me.columnPMWClientId = New Global.System.Data.DataColumn("PMWClientId", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPMWClientId)
            Me.columnTaxCode = New Global.System.Data.DataColumn("TaxCode", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTaxCode)
            Me.columnTaxDistrict = New Global.System.Data.DataColumn("TaxDistrict", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTaxDistrict)
            Me.columnTaxReference = New Global.System.Data.DataColumn("TaxReference", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTaxReference)
            Me.columnAccountsOffice = New Global.System.Data.DataColumn("AccountsOffice", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAccountsOffice)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnClientId}, True))
            Me.columnClientId.AutoIncrement = True
        End Sub

        Public Function NewClientDataRow() As ClientDataRow
            Return CType(Me.NewRow, ClientDataRow)
        End Function

        Public Function FindByClientId(ByVal ClientId As Integer) As ClientDataRow
            Return CType(Me.Rows.Find(New Object() {ClientId}), ClientDataRow)
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New ClientDataDataTable
        End Function

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New ClientDataRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(ClientDataRow)
        End Function
    End Class

    <Global.System.Diagnostics.DebuggerStepThrough()> _
    Public Class ClientDataRow
        Inherits Global.System.Data.DataRow

        Private tableClientData As ClientDataDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableClientData = CType(Me.Table, ClientDataDataTable)
        End Sub

        Public Property Address() As String
            Get
                Try
                    Return CType(Me(Me.tableClientData.AddressColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableClientData.AddressColumn) = value
            End Set
        End Property

        Public Property BusCustomer() As String
            Get
                Try
                    Return CType(Me(Me.tableClientData.BusCustomerColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableClientData.BusCustomerColumn) = value
            End Set
        End Property

        Public Property BusName() As String
            Get
                Try
                    Return CType(Me(Me.tableClientData.BusNameColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableClientData.BusNameColumn) = value
            End Set
        End Property

        Public Property BusSupplier() As String
            Get
                Try
                    Return CType(Me(Me.tableClientData.BusSupplierColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableClientData.BusSupplierColumn) = value
            End Set
        End Property

        Public Property ClientId() As Integer
            Get
                Try
                    Return CType(Me(Me.tableClientData.ClientIdColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableClientData.ClientIdColumn) = value
            End Set
        End Property

        Public Property ClientType() As String
            Get
                Try
                    Return CType(Me(Me.tableClientData.ClientTypeColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableClientData.ClientTypeColumn) = value
            End Set
        End Property

        Public Property Contact() As String
            Get
                Try
                    Return CType(Me(Me.tableClientData.ContactColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableClientData.ContactColumn) = value
            End Set
        End Property

        Public Property DateOfBirth() As String
            Get
                Try
                    Return CType(Me(Me.tableClientData.DateOfBirthColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableClientData.DateOfBirthColumn) = value
            End Set
        End Property

        Public Property Email() As String
            Get
                Try
                    Return CType(Me(Me.tableClientData.EmailColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableClientData.EmailColumn) = value
            End Set
        End Property

        Public Property EmployerId() As Integer
            Get
                Try
                    Return CType(Me(Me.tableClientData.EmployerIdColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableClientData.EmployerIdColumn) = value
            End Set
        End Property

        Public Property Fax() As String
            Get
                Try
                    Return CType(Me(Me.tableClientData.FaxColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableClientData.FaxColumn) = value
            End Set
        End Property

        Public Property Female() As String
            Get
                Try
                    Return CType(Me(Me.tableClientData.FemaleColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableClientData.FemaleColumn) = value
            End Set
        End Property

        Public Property FirstName() As String
            Get
                Try
                    Return CType(Me(Me.tableClientData.FirstNameColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableClientData.FirstNameColumn) = value
            End Set
        End Property

        Public Property Inital() As String
            Get
                Try
                    Return CType(Me(Me.tableClientData.InitalColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableClientData.InitalColumn) = value
            End Set
        End Property

        Public Property Male() As String
            Get
                Try
                    Return CType(Me(Me.tableClientData.MaleColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableClientData.MaleColumn) = value
            End Set
        End Property

        Public Property Memo() As String
            Get
                Try
                    Return CType(Me(Me.tableClientData.MemoColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableClientData.MemoColumn) = value
            End Set
        End Property

        Public Property Postcode() As String
            Get
                Try
                    Return CType(Me(Me.tableClientData.PostcodeColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableClientData.PostcodeColumn) = value
            End Set
        End Property

        Public Property Surname() As String
            Get
                Try
                    Return CType(Me(Me.tableClientData.SurnameColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableClientData.SurnameColumn) = value
            End Set
        End Property

        Public Property Telephone() As String
            Get
                Try
                    Return CType(Me(Me.tableClientData.TelephoneColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableClientData.TelephoneColumn) = value
            End Set
        End Property

        Public Property Title() As String
            Get
                Try
                    Return CType(Me(Me.tableClientData.TitleColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableClientData.TitleColumn) = value
            End Set
        End Property

        Public Property Director() As Boolean
            Get
                Try
                    Return CType(Me(Me.tableClientData.DirectorColumn), Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableClientData.DirectorColumn) = value
            End Set
        End Property

        Public Property PAYEReference() As String
            Get
                Try
                    Return CType(Me(Me.tableClientData.PAYEReferenceColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableClientData.PAYEReferenceColumn) = value
            End Set
        End Property

        Public Property WorkNumber() As String
            Get
                Try
                    Return CType(Me(Me.tableClientData.WorkNumberColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableClientData.WorkNumberColumn) = value
            End Set
        End Property

        Public Property NINO() As String
            Get
                Try
                    Return CType(Me(Me.tableClientData.NINOColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableClientData.NINOColumn) = value
            End Set
        End Property

        Public Property PMWClientId() As Integer
            Get
                Try
                    Return CType(Me(Me.tableClientData.PMWClientIdColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableClientData.PMWClientIdColumn) = value
            End Set
        End Property

        Public Property TaxCode() As String
            Get
                Try
                    Return CType(Me(Me.tableClientData.TaxCodeColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableClientData.TaxCodeColumn) = value
            End Set
        End Property

        Public Property TaxDistrict() As String
            Get
                Try
                    Return CType(Me(Me.tableClientData.TaxDistrictColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableClientData.TaxDistrictColumn) = value
            End Set
        End Property

        Public Property TaxReference() As String
            Get
                Try
                    Return CType(Me(Me.tableClientData.TaxReferenceColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableClientData.TaxReferenceColumn) = value
            End Set
        End Property

        Public Property AccountsOffice() As String
            Get
                Try
                    Return CType(Me(Me.tableClientData.AccountsOfficeColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableClientData.AccountsOfficeColumn) = value
            End Set
        End Property
    End Class

    <Global.System.Diagnostics.DebuggerStepThrough()> _
    Partial Public Class ClientTypeDataTable
        Inherits Global.System.Data.DataTable

        Private columnClientType As Global.System.Data.DataColumn

        Private columnClientTypeId As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New("ClientType")
            Me.InitClass()
        End Sub

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Friend Sub InitVars()
            Me.columnClientType = MyBase.Columns("ClientType")
            Me.columnClientTypeId = MyBase.Columns("ClientTypeId")
        End Sub

        Private Sub InitClass()
            Me.columnClientType = New Global.System.Data.DataColumn("ClientType", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnClientType)
            Me.columnClientTypeId = New Global.System.Data.DataColumn("ClientTypeId", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnClientTypeId)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnClientTypeId}, True))
        End Sub

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New ClientTypeDataTable
        End Function

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New ClientTypeRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(ClientTypeRow)
        End Function
    End Class

    <Global.System.Diagnostics.DebuggerStepThrough()> _
    Public Class ClientTypeRow
        Inherits Global.System.Data.DataRow

        Private tableClientType As ClientTypeDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableClientType = CType(Me.Table, ClientTypeDataTable)
        End Sub
    End Class

    <Global.System.Diagnostics.DebuggerStepThrough()> _
    Partial Public Class DepartmentsDataTable
        Inherits Global.System.Data.DataTable

        Private columnDepartmentId As Global.System.Data.DataColumn

        Private columnDepartmentName As Global.System.Data.DataColumn

        Private columnEmployerId As Global.System.Data.DataColumn

        Private columnPMWId As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New("Departments")
            Me.InitClass()
        End Sub

        Public ReadOnly Property DepartmentIdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDepartmentId
            End Get
        End Property

        Public ReadOnly Property DepartmentNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDepartmentName
            End Get
        End Property

        Public ReadOnly Property EmployerIdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEmployerId
            End Get
        End Property

        Friend Sub InitVars()
            Me.columnDepartmentId = MyBase.Columns("DepartmentId")
            Me.columnDepartmentName = MyBase.Columns("DepartmentName")
            Me.columnEmployerId = MyBase.Columns("EmployerId")
            Me.columnPMWId = MyBase.Columns("PMWId")
        End Sub

        Private Sub InitClass()
            Me.columnDepartmentId = New Global.System.Data.DataColumn("DepartmentId", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDepartmentId)
            Me.columnDepartmentName = New Global.System.Data.DataColumn("DepartmentName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDepartmentName)
            Me.columnEmployerId = New Global.System.Data.DataColumn("EmployerId", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEmployerId)
            Me.columnPMWId = New Global.System.Data.DataColumn("PMWId", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPMWId)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnDepartmentId}, True))
            Me.columnDepartmentId.AutoIncrement = True
        End Sub

        Public Function NewDepartmentsRow() As DepartmentsRow
            Return CType(Me.NewRow, DepartmentsRow)
        End Function

        Public Function FindByDepartmentId(ByVal DepartmentId As Integer) As DepartmentsRow
            Return CType(Me.Rows.Find(New Object() {DepartmentId}), DepartmentsRow)
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New DepartmentsDataTable
        End Function

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New DepartmentsRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(DepartmentsRow)
        End Function
    End Class

    <Global.System.Diagnostics.DebuggerStepThrough()> _
    Public Class DepartmentsRow
        Inherits Global.System.Data.DataRow

        Private tableDepartments As DepartmentsDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableDepartments = CType(Me.Table, DepartmentsDataTable)
        End Sub

        Public Property DepartmentName() As String
            Get
                Try
                    Return CType(Me(Me.tableDepartments.DepartmentNameColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableDepartments.DepartmentNameColumn) = value
            End Set
        End Property

        Public Property EmployerId() As Integer
            Get
                Try
                    Return CType(Me(Me.tableDepartments.EmployerIdColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableDepartments.EmployerIdColumn) = value
            End Set
        End Property
    End Class

    <Global.System.Diagnostics.DebuggerStepThrough()> _
    Partial Public Class ClientDepartmentsDataTable
        Inherits Global.System.Data.DataTable

        Private columnClientId As Global.System.Data.DataColumn

        Private columnDepartmentId As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New("ClientDepartments")
            Me.InitClass()
        End Sub

        Public ReadOnly Property ClientIdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnClientId
            End Get
        End Property

        Public ReadOnly Property DepartmentIdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDepartmentId
            End Get
        End Property

        Friend Sub InitVars()
            Me.columnClientId = MyBase.Columns("ClientId")
            Me.columnDepartmentId = MyBase.Columns("DepartmentId")
        End Sub

        Private Sub InitClass()
            Me.columnClientId = New Global.System.Data.DataColumn("ClientId", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnClientId)
            Me.columnDepartmentId = New Global.System.Data.DataColumn("DepartmentId", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDepartmentId)
        End Sub

        Public Function NewClientDepartmentsRow() As ClientDepartmentsRow
            Return CType(Me.NewRow, ClientDepartmentsRow)
        End Function

        Public Sub AddClientDepartmentsRow(ByVal row As ClientDepartmentsRow)
            Me.Rows.Add(row)
        End Sub

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New ClientDepartmentsDataTable
        End Function

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New ClientDepartmentsRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(ClientDepartmentsRow)
        End Function
    End Class

    <Global.System.Diagnostics.DebuggerStepThrough()> _
    Public Class ClientDepartmentsRow
        Inherits Global.System.Data.DataRow

        Private tableClientDepartments As ClientDepartmentsDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableClientDepartments = CType(Me.Table, ClientDepartmentsDataTable)
        End Sub

        Public Property ClientId() As Integer
            Get
                Try
                    Return CType(Me(Me.tableClientDepartments.ClientIdColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableClientDepartments.ClientIdColumn) = value
            End Set
        End Property

        Public Property DepartmentId() As Integer
            Get
                Try
                    Return CType(Me(Me.tableClientDepartments.DepartmentIdColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableClientDepartments.DepartmentIdColumn) = value
            End Set
        End Property
    End Class

    <Global.System.Diagnostics.DebuggerStepThrough()> _
    Partial Public Class productDataTable
        Inherits Global.System.Data.DataTable

        Private columnproduct_id As Global.System.Data.DataColumn

        Private columnproduct_name As Global.System.Data.DataColumn

        Private columnproduct_seed As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New("product")
            Me.InitClass()
        End Sub

        Friend Sub InitVars()
            Me.columnproduct_id = MyBase.Columns("product_id")
            Me.columnproduct_name = MyBase.Columns("product_name")
            Me.columnproduct_seed = MyBase.Columns("product_seed")
        End Sub

        Private Sub InitClass()
            Me.columnproduct_id = New Global.System.Data.DataColumn("product_id", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnproduct_id)
            Me.columnproduct_name = New Global.System.Data.DataColumn("product_name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnproduct_name)
            Me.columnproduct_seed = New Global.System.Data.DataColumn("product_seed", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnproduct_seed)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnproduct_id}, True))
        End Sub

        Public Function FindByproduct_id(ByVal product_id As Integer) As productRow
            Return CType(Me.Rows.Find(New Object() {product_id}), productRow)
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New productDataTable
        End Function

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New productRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(productRow)
        End Function
    End Class

    <Global.System.Diagnostics.DebuggerStepThrough()> _
    Public Class productRow
        Inherits Global.System.Data.DataRow

        Private tableproduct As productDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableproduct = CType(Me.Table, productDataTable)
        End Sub
    End Class
End Class
