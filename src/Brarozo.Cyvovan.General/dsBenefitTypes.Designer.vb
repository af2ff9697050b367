''' <summary>
''' Typed data set of the BenefitTypes picker: the BenefitDescription rows its grid lists.
''' </summary>
Partial Public Class dsBenefitTypes
    Inherits Global.System.Data.DataSet

    Private tableBenefitDescription As BenefitDescriptionDataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "dsBenefitTypes"
        Me.Locale = New Global.System.Globalization.CultureInfo("en-GB")
        Me.tableBenefitDescription = New BenefitDescriptionDataTable()
        MyBase.Tables.Add(Me.tableBenefitDescription)
    End Sub

    Public ReadOnly Property BenefitDescription() As BenefitDescriptionDataTable
        Get
            Return Me.tableBenefitDescription
        End Get
    End Property

    Public Class BenefitDescriptionDataTable
        Inherits Global.System.Data.DataTable

        Friend Sub New()
            MyBase.New("BenefitDescription")
            MyBase.Columns.Add("Description", GetType(String))
            Me.PrimaryKey = New Global.System.Data.DataColumn() {MyBase.Columns.Add("ID", GetType(Integer))}
        End Sub
    End Class

End Class
