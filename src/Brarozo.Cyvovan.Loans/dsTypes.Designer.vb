''' <summary>
''' Typed data set of the loan type picker: the LoanTypes rows its grid lists.
''' </summary>
Partial Public Class dsTypes
    Inherits Global.System.Data.DataSet

    Private tableLoanTypes As LoanTypesDataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "dsTypes"
        Me.Namespace = "http://www.tempuri.org/dsTypes.xsd"
        Me.Locale = New Global.System.Globalization.CultureInfo("en-GB")
        Me.tableLoanTypes = New LoanTypesDataTable()
        MyBase.Tables.Add(Me.tableLoanTypes)
    End Sub

    Public ReadOnly Property LoanTypes() As LoanTypesDataTable
        Get
            Return Me.tableLoanTypes
        End Get
    End Property

    Public Class LoanTypesDataTable
        Inherits Global.System.Data.DataTable

        Friend Sub New()
            MyBase.New("LoanTypes")
            MyBase.Columns.Add("Description", GetType(String))
            Me.PrimaryKey = New Global.System.Data.DataColumn() {MyBase.Columns.Add("ID", GetType(String))}
        End Sub
    End Class

End Class
