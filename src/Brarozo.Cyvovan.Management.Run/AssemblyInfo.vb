Imports System.Reflection

Public Class AssemblyInfo

    Private myType As Type

    Public Sub New()
        MyBase.New()
        'Get the Type of the main form. This is required
        'to look up the assembly of this module version in
        'the following properties
        myType = GetType(Brarozo.Cyvovan.Management.Run.frmMain)
    End Sub

    Public ReadOnly Property AsmName() As String
        Get
            Return myType.Assembly.GetName.Name.ToString
        End Get
    End Property

    Public ReadOnly Property AsmFQName() As String
        Get
            Return myType.Assembly.GetName.FullName.ToString
        End Get
    End Property

    Public ReadOnly Property CodeBase() As String
        Get
            Return myType.Assembly.CodeBase
        End Get
    End Property

    Public ReadOnly Property Copyright() As String
        Get
            Dim objType As Type = GetType(AssemblyCopyrightAttribute)
            Dim MyCopyrightAttribute As AssemblyCopyrightAttribute
            Dim MyAttributes As Object() = myType.Assembly.GetCustomAttributes(objType, False)
            MyCopyrightAttribute = MyAttributes(0)
            Return MyCopyrightAttribute.Copyright
        End Get
    End Property

    Public ReadOnly Property Company() As String
        Get
            Dim objType As Type = GetType(AssemblyCompanyAttribute)
            Dim MyCompanyAttribute As AssemblyCompanyAttribute
            Dim MyAttributes As Object() = myType.Assembly.GetCustomAttributes(objType, False)
            MyCompanyAttribute = MyAttributes(0)
            Return MyCompanyAttribute.Company
        End Get
    End Property

    Public ReadOnly Property Description() As String
        Get
            Dim objType As Type = GetType(AssemblyDescriptionAttribute)
            Dim MyDescriptionAttribute As AssemblyDescriptionAttribute
            Dim MyAttributes As Object() = myType.Assembly.GetCustomAttributes(objType, False)
            MyDescriptionAttribute = MyAttributes(0)
            Return MyDescriptionAttribute.Description
        End Get
    End Property

    Public ReadOnly Property Product() As String
        Get
            Dim objType As Type = GetType(AssemblyProductAttribute)
            Dim MyProductAttribute As AssemblyProductAttribute
            Dim MyAttributes As Object() = myType.Assembly.GetCustomAttributes(objType, False)
            MyProductAttribute = MyAttributes(0)
            Return MyProductAttribute.Product
        End Get
    End Property

    Public ReadOnly Property Title() As String
        Get
            Dim objType As Type = GetType(AssemblyTitleAttribute)
            Dim MyTitleAttribute As AssemblyTitleAttribute
            Dim MyAttributes As Object() = myType.Assembly.GetCustomAttributes(objType, False)
            MyTitleAttribute = MyAttributes(0)
            Return MyTitleAttribute.Title
        End Get
    End Property

    Public ReadOnly Property Version() As String
        Get
            Return myType.Assembly.GetName.Version.ToString
        End Get
    End Property

End Class
