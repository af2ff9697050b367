' A Windows Forms dialog where a user enters and checks a product licence. The caller sets
' ProductId, CustomerName, ExpiryDate and the three package limits before showing the form. On
' load, the form builds a CLicencing object for that product and fills its controls. OK validates
' the entries and formats the date as a two-digit day and month string. It passes them with the
' authorisation code to ValidateLicenceCode. The fields are overwritten and Added set true only
' when that check succeeds, so the caller should read the properties only when Added is true.
Imports Brarozo.Cyvovan.Common
Partial Public Class frmLicence
    Inherits System.Windows.Forms.Form

    Private m_iProductId As Long
    Private m_sCompanyName As String
    Private m_dExpiryDate As Date
    Private m_iPackageLimit1 As Long
    ''' <summary>
    ''' Limits 2 and 3 act as flags. On load a stored value of exactly 1 ticks the box and any other
    ''' value clears it, and on a successful OK they are written back as 0 or 1.
    ''' </summary>
    Private m_iPackageLimit2 As Long
    Private m_iPackageLimit3 As Long
    Private m_sAuthCode As String

    Private m_oLicence As CLicencing
    Private m_bLicenceAdded As Boolean

    Public Sub New()
        InitializeComponent()
    End Sub

    Public Property ProductId() As Long
        Get
            ProductId = m_iProductId
        End Get
        Set(ByVal Value As Long)
            m_iProductId = Value
        End Set
    End Property

    Public Property CustomerName() As String
        Get
            CustomerName = m_sCompanyName
        End Get
        Set(ByVal Value As String)
            m_sCompanyName = Value
        End Set
    End Property

    Public Property ExpiryDate() As Date
        Get
            ExpiryDate = m_dExpiryDate
        End Get
        Set(ByVal Value As Date)
            m_dExpiryDate = Value
        End Set
    End Property

    Public Property PackageLimit1() As Long
        Get
            PackageLimit1 = m_iPackageLimit1
        End Get
        Set(ByVal Value As Long)
            m_iPackageLimit1 = Value
        End Set
    End Property

    Public Property PackageLimit2() As Long
        Get
            PackageLimit2 = m_iPackageLimit2
        End Get
        Set(ByVal Value As Long)
            m_iPackageLimit2 = Value
        End Set
    End Property

    Public Property PackageLimit3() As Long
        Get
            PackageLimit3 = m_iPackageLimit3
        End Get
        Set(ByVal Value As Long)
            m_iPackageLimit3 = Value
        End Set
    End Property

    Public ReadOnly Property AuthCode() As String
        Get
            AuthCode = m_sAuthCode
        End Get
    End Property

    Public ReadOnly Property Added() As Boolean
        Get
            Added = m_bLicenceAdded
        End Get
    End Property

    Private Sub Licence_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The licencing object is created once here from m_iProductId, so ProductId must be set
        ' before the form loads; changing it afterwards does not reach this object.
        m_oLicence = New CLicencing(m_iProductId)

        txtCompanyName.Text = m_sCompanyName
        ' A customer key code is computed only when a company name was passed in; otherwise the
        ' box keeps its designer text.
        If txtCompanyName.Text.Length > 0 Then
            txtCustomerKeyCode.Text = m_oLicence.GetCustomerCode(m_sCompanyName)
        End If
        dtpDate.Text = m_dExpiryDate
        nudPackageLimit1.Value = m_iPackageLimit1
        If m_iPackageLimit2 = 1 Then
            ckPackagelimit2.Checked = True
        Else
            ckPackagelimit2.Checked = False
        End If
        If m_iPackageLimit3 = 1 Then
            ckPackageLimit3.Checked = True
        Else
            ckPackageLimit3.Checked = False
        End If
        m_bLicenceAdded = False
    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        Dim sDate As String
        Dim iPackageLimit2 As Long
        Dim iPackageLimit3 As Long
        Dim sDay As String
        Dim sMonth As String

        ' The length test alone also covers the empty case. Or evaluates both sides.
        If txtCompanyName.Text = "" _
        Or txtCompanyName.TextLength < 2 Then
            MsgBox("You must enter a company name of at least two characters for the licence to be valid", 48 + 16, "Company Name")
            txtCompanyName.Focus()
            Exit Sub
        End If

        If dtpDate.Text = "" Then
            MsgBox("You must enter an expiry date", 48 + 16, "Expiry Date:")
            dtpDate.Focus()
            Exit Sub
        End If
        ' Expiry years up to ten beyond the current year pass. With a current year N, year N+10 is
        ' accepted and N+11 is rejected.
        If DatePart("yyyy", dtpDate.Text) > DatePart("yyyy", Now()) + 10 Then
            MsgBox("This is not a valid date", 48 + 16, "Expiry Date:")
            dtpDate.Focus()
            Exit Sub
        End If
        If txtAuthCode.Text.Length < 5 Then
            MsgBox("This is not a valid authorisation code", 48 + 16, "Authorisation code:")
            txtAuthCode.Focus()
            Exit Sub
        End If
        If ckPackagelimit2.Checked = True Then
            iPackageLimit2 = 1
        Else
            iPackageLimit2 = 0
        End If
        If ckPackageLimit3.Checked = True Then
            iPackageLimit3 = 1
        Else
            iPackageLimit3 = 0
        End If

        ' Day and month are zero-padded. For example, the 5th of March in year Y becomes
        ' "05/03/Y".
        sDay = CStr(CDate(dtpDate.Text).Day)
        If CInt(sDay) < 10 Then
            sDay = CStr(0) & sDay
        End If
        sDate = sDay & "/"
        sMonth = CStr(CDate(dtpDate.Text).Month)
        If CInt(sMonth) < 10 Then
            sMonth = CStr(0) & sMonth
        End If
        sDate = sDate & sMonth & "/" & CStr(CDate(dtpDate.Text).Year)

        ' The "S" and "1" arguments are fixed. Package limit 1 is passed as the spinner's text,
        ' and the two flags as "0" or "1".
        If m_oLicence.ValidateLicenceCode("S", sDate, "1", nudPackageLimit1.Text, CStr(iPackageLimit2), CStr(iPackageLimit3), txtAuthCode.Text) = True Then
            m_bLicenceAdded = True
            m_sCompanyName = txtCompanyName.Text
            ' The short date string converts back to a Date, so any time of day from the picker is
            ' dropped.
            m_dExpiryDate = dtpDate.Value.ToShortDateString
            m_iPackageLimit1 = nudPackageLimit1.Value

            If ckPackagelimit2.Checked = True Then
                m_iPackageLimit2 = 1
            Else
                m_iPackageLimit2 = 0
            End If
            If ckPackageLimit3.Checked = True Then
                m_iPackageLimit3 = 1
            Else
                m_iPackageLimit3 = 0
            End If
            m_sAuthCode = txtAuthCode.Text
            Me.Close()
        Else
            ' On failure nothing is stored, Added stays false and the dialog stays open for
            ' another try.
            MsgBox("This is not a valid licence code, please re-enter it", 48, "Authorisation Code:")
            Exit Sub
        End If
        ' DialogResult OK is reached only on the success path, because the failure branch exits
        ' first.
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    ''' <summary>
    ''' Clearing Added tells the caller to ignore the property values, even if a previous OK
    ''' succeeded.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        m_bLicenceAdded = False
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub txtCompanyName_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCompanyName.Leave
    End Sub

    ''' <summary>
    ''' Pressing OK (result 1) on the information box stores the name, gives it to the licencing
    ''' object and recomputes the key code. Cancelling puts back the name the licencing object
    ''' already holds. A short name shows a warning and refocuses the box without setting e.Cancel.
    ''' </summary>
    Private Sub txtCompanyName_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtCompanyName.Validating
        If txtCompanyName.Text.Length < 2 Then
            MsgBox("You must enter a company name of at least two characters for the licence to be valid", 48, "Company Name")
            txtCompanyName.Focus()
        ElseIf MsgBox("Enter your licensing information as per the documentation you have received for BRAROZO P11D here." & Environment.NewLine _
                & "This will allow you to proceed with running reports.", 1 + 64, "Company Name") = 1 Then
            m_sCompanyName = txtCompanyName.Text
            m_oLicence.CustomerName = m_sCompanyName
            txtCustomerKeyCode.Text = m_oLicence.GetCustomerCode(m_sCompanyName)
        Else
            txtCompanyName.Text = m_oLicence.CustomerName
        End If
    End Sub
End Class
