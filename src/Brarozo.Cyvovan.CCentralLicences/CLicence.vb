' Provides a dialog form that records a new licence for one customer and product. The caller sets
' CustomerName and ProductId before showing it, and on load the name is turned into a customer
' code through the CCommonOld helper. Pressing OK sends the entered values and two checkbox flags
' to that helper's GetAuthorisationCode. Only a passing code leads to Add, which inserts one
' Licence row using the helper's connection string, after which the form closes. A failing code
' keeps the form open for another try.
Imports Brarozo.Cyvovan.Utilities
Imports System.Data.OleDb
Imports System.Math

Public Class CLicence

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

#Region "Enums, Constants and fields"


    Private m_LicenceId As Integer
    ''' <summary>
    ''' Passed both to the authorisation check and to Add when OK is pressed.
    ''' </summary>
    Private m_ProductId As Integer
    ''' <summary>
    ''' Supplies the connection string, the customer code lookup and the authorisation check, and
    ''' each form instance creates its own.
    ''' </summary>
    Private m_Common As New CCommonOld
    ''' <summary>
    ''' Read in the Load handler, so it must be set before the form is shown.
    ''' </summary>
    Private m_CustomerName As String


#End Region

#Region "Properties"
    Public Property LicenceId() As Integer
        Get
            Return m_LicenceId
        End Get
        Set(ByVal Value As Integer)
            m_LicenceId = Value
        End Set
    End Property

    Public Property ProductId() As Integer
        Get
            Return m_ProductId
        End Get
        Set(ByVal Value As Integer)
            m_ProductId = Value
        End Set
    End Property

    Public Property CustomerName() As String
        Get
            Return m_CustomerName
        End Get
        Set(ByVal Value As String)
            m_CustomerName = Value
        End Set
    End Property
#End Region

    Private Sub CLicence_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Get the customer name

        If m_CustomerName Is Nothing OrElse m_CustomerName.Length = 0 Then
            ' With no name, only this note is shown and the customer code box is not filled by
            ' this handler, but the form still opens.
            MsgBox("You must have a customer name", MsgBoxStyle.Information, "NOTE:")
        Else
            txtCustomerCode.Text = m_Common.GetCustomerCode(m_CustomerName)
        End If

    End Sub

    ''' <summary>
    ''' Opens its own connection, fills a DataSet with the Licence table through the adapter, then
    ''' runs the parameterised insert and closes the connection. The iLimit2 and iLimit3 arguments
    ''' land in licence_limit2 and licence_limit3.
    ''' </summary>
    Public Function Add(ByVal iProduct As Integer, ByVal iType As String, ByVal dExpiryDate As Date, ByVal iScreens As Integer, ByVal iLimit As Integer, ByVal iLimit2 As Integer, ByVal iLimit3 As Integer, ByVal strAuthorisationCode As String) As Object
        'Code to add new licence
        Dim sSql As String
        Dim cmdInsert As OleDbCommand
        Dim cmdSelect As OleDbCommand

        sSql = "SELECT " _
               & "licence_type, " _
               & "licence_product_id, " _
               & "licence_date_entered, " _
               & "licence_expiry_date, " _
               & "licence_screens ," _
               & "licence_limit, " _
               & "licence_limit2, " _
               & "licence_limit3, " _
               & "licence_authorisation_code " _
               & "FROM Licence"

        Dim connectionString As String = m_Common.dbConnectionString

        ' Create Connection to Access Database File
        Dim dbConnection As New OleDbConnection(connectionString)

        Dim sInsertSql As String = "INSERT INTO " _
                               & "Licence(" _
                               & "licence_type, " _
                               & "licence_product_id, " _
                               & "licence_date_entered, " _
                               & "licence_expiry_date, " _
                               & "licence_screens, " _
                               & "licence_limit, " _
                               & "licence_limit2, " _
                               & "licence_limit3, " _
                               & "licence_authorisation_code" _
                               & ")" _
                               & "values(" _
                               & "@licence_type," _
                               & "@licence_product_id, " _
                               & "@licence_date_entered, " _
                               & "@licence_expiry_date," _
                               & "@licence_screens , " _
                               & "@licence_limit, " _
                               & "@licence_limit2, " _
                               & "@licence_limit3, " _
                               & "@licence_authorisation_code" _
                               & ")"

        ' Create data adapter.
        Dim D As New OleDbDataAdapter
        Dim ds As New DataSet

        cmdSelect = New OleDbCommand(sSql, dbConnection)
        cmdInsert = New OleDbCommand(sInsertSql, dbConnection)

        With D
            .SelectCommand = cmdSelect
            .InsertCommand = cmdInsert
        End With
        ' The insert needs an open connection, and Fill leaves an already open connection open.
        dbConnection.Open()

        ' Populate a DataSet from the data source.
        D.Fill(ds, "dtLicence")

        ' OLE DB binds parameters by position rather than by name, so these Add calls must keep
        ' the column order of sInsertSql.
        cmdInsert.Parameters.Add(New OleDbParameter("@licence_type", OleDbType.VarChar)).Value = iType
        cmdInsert.Parameters.Add(New OleDbParameter("@licence_product_id", OleDbType.Integer)).Value = iProduct
        ' FormatDateTime with ShortDate reduces the current moment to a date-only string, so the
        ' entry date carries no time of day.
        cmdInsert.Parameters.Add(New OleDbParameter("@licence_date_entered", OleDbType.Date)).Value = FormatDateTime(Now(), DateFormat.ShortDate)
        cmdInsert.Parameters.Add(New OleDbParameter("@licence_expiry_date", OleDbType.Date)).Value = dExpiryDate
        cmdInsert.Parameters.Add(New OleDbParameter("@licence_screens", OleDbType.Integer)).Value = iScreens
        cmdInsert.Parameters.Add(New OleDbParameter("@licence_limit", OleDbType.Integer)).Value = iLimit
        cmdInsert.Parameters.Add(New OleDbParameter("@licence_limit2", OleDbType.Integer)).Value = iLimit2
        cmdInsert.Parameters.Add(New OleDbParameter("@licence_limit3", OleDbType.Integer)).Value = iLimit3
        cmdInsert.Parameters.Add(New OleDbParameter("@licence_authorisation_code", OleDbType.VarChar)).Value = strAuthorisationCode

        cmdInsert.ExecuteNonQuery()
        dbConnection.Close()
        MsgBox("Licence has been added", MsgBoxStyle.Information, "Licence")

    End Function

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        Dim iBank As Integer

        ' Checkbox states become 1 or 0. For example, bank checked and P11D unchecked gives 1 and
        ' 0, stored by Add as licence_limit2 = 1 and licence_limit3 = 0.
        If chkBank.Checked = True Then
            iBank = 1
        Else
            iBank = 0
        End If

        Dim iP11D As Integer

        If chkP11D.Checked = True Then
            iP11D = 1
        Else
            iP11D = 0
        End If

        ' The check receives the customer code plus the values Add stores. Here the expiry date is
        ' CStr of the picker's Value and the spin box text is passed as is, while Add parses the
        ' picker's Text with CDate and the spin box text with CInt.
        If m_Common.GetAuthorisationCode(txtCustomerCode.Text, m_ProductId, txtType.Text, CStr(dtpExpiryDate.Value), nudScreens.Text, nudLimit.Text, CStr(iBank), CStr(iP11D), txtAuthorisationCode.Text) Then

            Add(m_ProductId, txtType.Text, CDate(dtpExpiryDate.Text), CInt(nudScreens.Text), CInt(nudLimit.Text), iBank, iP11D, txtAuthorisationCode.Text)
            ' Closing follows Add, so an exception from the insert leaves the form open.
            Me.Close()
        Else

            'If the authorisation code is incorrect display message and ask them to try again
            MsgBox("This is not a valid authorisation code please try again", MsgBoxStyle.Critical, "Warning")
        End If

    End Sub
End Class
