Imports System.Data.OleDb
Imports System.Windows.Forms

Public Class CLicencing
    ''' <summary>
    ''' Single connection, opened by the constructors through SetupDbConnection and shared by every
    ''' query, insert and delete in this class, so it must be open before Load or any other database
    ''' method runs.
    ''' </summary>
    Private m_Connection As New OleDbConnection
    ''' <summary>
    ''' Product id used to filter Licence and Registration rows; it is -1 when the name-based
    ''' constructor finds no matching product.
    ''' </summary>
    Private m_iProductId As Long
    Private m_sCustomerName As String
    ''' <summary>
    ''' Customer code built from the customer name by GetCustomerCode; ValidateLicenceCode pads it
    ''' on the right with zeros to eight characters and keeps the padded value.
    ''' </summary>
    Private m_sCustomerCode As String
    Private m_sType As String
    ''' <summary>
    ''' Load sets this to the current time, and LoadLicence replaces it with the newest licence
    ''' row's expiry date; AddLicence passes it to the dialog as the starting expiry.
    ''' </summary>
    Private m_dExpiryDate As Date
    Private m_iScreens As Long
    ''' <summary>
    ''' Registration capacity that both TakeLicence overloads compare with m_iClientCount.
    ''' </summary>
    Private m_iPackageLimit1 As Long
    Private m_iPackageLimit2 As Long
    Private m_iPackageLimit3 As Long
    ''' <summary>
    ''' Number of registrations for this product as read by GetClientCount; the single-argument
    ''' TakeLicence adds one after each insert, so later calls on the same object see the new total.
    ''' </summary>
    Private m_iClientCount As Long
    ''' <summary>
    ''' Seed from the Product row for this product id; ValidateLicenceCode reads it from here rather
    ''' than querying, and multiplies both halves of the code by it.
    ''' </summary>
    Private m_iProductSeed As Long
    ''' <summary>
    ''' Twenty-entry lookup table that ValidateLicenceCode indexes with positions derived from
    ''' digits of the date, screens and limits.
    ''' </summary>
    Private arraySubst() As Integer = {43, 75, 47, 51, 97, 13, 19, 66, 37, 79, 91, 7, 29, 83, 49, 31, 3, 87, 53, 22}
    ''' <summary>
    ''' Stored and returned through Parent; no other member of this class reads it.
    ''' </summary>
    Private m_hWnd As Windows.Forms.Control
    ''' <summary>
    ''' Set by LoadLicence: False when a licence row exists, otherwise the result of the silent
    ''' seven-day check.
    ''' </summary>
    Private m_bInGracePeriod As Boolean
    Private Structure ChangeDetails
        Dim sfrom As String
        Dim sto As String
    End Structure
    ''' <summary>
    ''' Ten elements; StandardiseName fills indexes 1 to 9 on each call and its loop starts at 1, so
    ''' element 0 is never applied.
    ''' </summary>
    Private arrayChangeDetails(9) As ChangeDetails

    Public Property InGracePeriod() As Boolean
        Get
            Return m_bInGracePeriod
        End Get
        Set(ByVal Value As Boolean)
            m_bInGracePeriod = Value
        End Set
    End Property

    Public Property Parent() As System.Windows.Forms.Control
        Get
            Parent = m_hWnd
        End Get
        Set(ByVal Value As System.Windows.Forms.Control)
            m_hWnd = Value
        End Set
    End Property

    Public ReadOnly Property ProductId() As Long
        Get
            ProductId = m_iProductId
        End Get
    End Property


    ''' <summary>
    ''' Setting the name writes it to the Organisation table and recomputes the customer code, so
    ''' the next ValidateLicenceCode call checks against the new name.
    ''' </summary>
    Public Property CustomerName() As String
        Get
            CustomerName = m_sCustomerName
        End Get
        Set(ByVal Value As String)
            m_sCustomerName = Value
            SaveCustomerName(m_sCustomerName)
            'save the organisation name
            m_sCustomerCode = GetCustomerCode(m_sCustomerName)
        End Set
    End Property

    ''' <summary>
    ''' Expiry of the newest stored licence, or the time Load ran when no licence row exists.
    ''' </summary>
    Public ReadOnly Property Expires() As Date
        Get
            Expires = m_dExpiryDate
        End Get
    End Property

    ''' <summary>
    ''' Capacity used by TakeLicence: 1 by default, or the stored limit from the newest licence once
    ''' LoadLicence finds one.
    ''' </summary>
    Public ReadOnly Property PackageLimit1() As Long
        Get
            PackageLimit1 = m_iPackageLimit1
        End Get
    End Property

    Public ReadOnly Property PackageLimit2() As Long
        Get
            PackageLimit2 = m_iPackageLimit2
        End Get
    End Property

    Public ReadOnly Property PackageLimit3() As Long
        Get
            PackageLimit3 = m_iPackageLimit3
        End Get
    End Property

    ''' <summary>
    ''' Registration count cached at load time; it changes only through the single-argument
    ''' TakeLicence on this instance.
    ''' </summary>
    Public ReadOnly Property Used() As Long
        Get
            Used = m_iClientCount
        End Get
    End Property

    'This is used for the eprodreg to set the user code and product code. As this is used for all products, we embed the product name and return the
    'appropriate product code. It is expected that they will send the product name as a string, e.g. Electronic P11D, and returns the
    'appropriate product code for the enhancement being setup used.
    Public Sub New(ByVal iProductId As Long)

        ' The id is assigned before Load because every query in Load filters on it.
        m_iProductId = iProductId
        SetupDbConnection()
        Call Load()
    End Sub

    Public Sub New(ByVal sProductName As String)

        ' The connection has to be opened first, since GetProductId reads the Product table
        ' through it; an unknown name leaves the id at -1, and Load then finds no licence or
        ' registrations for it.
        SetupDbConnection()
        m_iProductId = GetProductId(sProductName)
        Call Load()
    End Sub

    ''' <summary>
    ''' Loads the registration count, product seed and customer name, then sets defaults of one
    ''' package, type "S", one screen and an expiry of now. The seed must be loaded here because
    ''' ValidateLicenceCode uses the field without querying.
    ''' </summary>
    Private Function Load()
        m_iClientCount = GetClientCount()
        m_iProductSeed = GetProductSeed(m_iProductId)
        m_sCustomerName = GetCustomerName()
        ' Len returns zero for an empty name, which converts to False, so no customer code is
        ' built when the Organisation table has no name.
        If Len(m_sCustomerName) Then
            m_sCustomerCode = GetCustomerCode(m_sCustomerName)
        End If
        m_dExpiryDate = Now
        m_iPackageLimit1 = 1
        m_iPackageLimit1 = 1
        m_iPackageLimit2 = 0
        m_iPackageLimit3 = 0
        m_sType = "S"
        m_iScreens = 1
        ' LoadLicence runs last so that a stored licence overrides the defaults set just above.
        LoadLicence()

    End Function

    Public ReadOnly Property dbConnectionString() As String

        Get
            Dim dbconstr As String
            ' DataPath is joined directly to the file name, so it must already end with a path
            ' separator for the database file to be found.
            Dim sDataPath As String = Common.Globals.DataPath
            sDataPath = sDataPath
            ' Jet 4.0 OLE DB provider pointing at CentralDb.mdb in the data folder.
            dbconstr = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & sDataPath & "CentralDb.mdb;"
            Return dbconstr

        End Get

    End Property

    ''' <summary>
    ''' Opens m_Connection; if the database cannot be opened, Open throws and construction fails
    ''' before Load runs.
    ''' </summary>
    Private Function SetupDbConnection() As OleDb.OleDbConnection
        m_Connection.ConnectionString = dbConnectionString
        m_Connection.Open()
    End Function

    'Checks if there is a valid licence code existss within the CentralLicence
    'database and whether todays date is with in the expiry date for the licence
    'by more than 10 then return false and display appropriate message to user
    Public Function IsLicenced() As Boolean
        ' Reads the newest licence row and rebuilds its expiry as a dd/MM/yyyy string so
        ' ValidateLicenceCode can slice it by position. It then grades the result: an invalid code
        ' gives False; expired by up to 28 days gives True with a grace message; expired longer
        ' gives False; 0 to 10 days left gives True with a warning; more days give True. With no
        ' licence row it falls back to the seven-day unlicensed period and resets the limits.
        Dim adapt As OleDbDataAdapter
        Dim DataSet As New DataSet("Licence")
        Dim dtLicence As DataTable
        Dim sType As String
        Dim dDate As Date
        Dim sDate As String
        Dim sDatePart As String
        Dim sCode As String
        Dim sScreens As String
        Dim sLimit1 As String
        Dim sLimit2 As String
        Dim sLimit3 As String

        adapt = New OleDbDataAdapter
        IsLicenced = False

        ' Sorting by licence_id descending puts the most recently added licence in row 0, which is
        ' the only row checked.
        adapt.SelectCommand = New OleDbCommand("SELECT * FROM Licence WHERE licence_product_id=" & m_iProductId & " order by licence_id DESC", m_Connection)

        adapt.SelectCommand.CommandText = "SELECT * FROM Licence WHERE licence_product_id=" & m_iProductId & " order by licence_id DESC"
        adapt.Fill(DataSet, "Licence")

        If DataSet.Tables.Count > 0 Then

            dtLicence = DataSet.Tables(0)

            If dtLicence.Rows.Count > 0 Then

                'there is a licence code so check it
                sType = dtLicence.Rows(0)("licence_type")
                dDate = dtLicence.Rows(0)("licence_expiry_date")
                sScreens = dtLicence.Rows(0)("licence_screens")

                sLimit1 = dtLicence.Rows(0)("licence_limit1")
                sLimit2 = dtLicence.Rows(0)("licence_limit2")
                sLimit3 = dtLicence.Rows(0)("licence_limit3")
                sCode = dtLicence.Rows(0)("licence_authorisation_code")

                ' sDatePart is a string, so the comparison converts it back to a number; a day of
                ' 5 becomes "05", giving the two-digit day that ValidateLicenceCode reads from
                ' positions 1 and 2.
                sDatePart = dDate.Day
                If sDatePart < 10 Then
                    sDatePart = 0 & sDatePart
                End If

                sDate = sDatePart & "/"
                sDatePart = dDate.Month
                If sDatePart < 10 Then
                    sDatePart = 0 & sDatePart
                End If

                ' For day 5 and month 3 the result starts "05/03/" followed by the four-digit
                ' year, matching positions 4-5 and 7-10 read by ValidateLicenceCode.
                sDate = sDate & sDatePart & "/" & dDate.Year

                ' Inside this branch the 60- and 30-day warnings fire only when the difference is
                ' exactly -1, that is on the single day after expiry minus 60 or 30 days; on other
                ' days inside those windows no warning is shown.
                If ValidateLicenceCode(sType, sDate, sScreens, sLimit1, sLimit2, sLimit3, sCode) = True Then

                    'is the date within 60 days?
                    If DateDiff("d", Now, DateAdd(DateInterval.Day, -60, dDate)) = -1 Then
                        'licence code is valid but is about to expire
                        MessageBox.Show("This Licence has only 60 days left, your licence will expire on " & dDate.ToShortDateString, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    End If
                    'is the date within 30 days?
                    If DateDiff("d", Now, DateAdd(DateInterval.Day, -30, dDate)) = -1 Then
                        'licence code is valid but is about to expire
                        MessageBox.Show("This Licence has only 30 days left, your licence will expire on " & dDate.ToShortDateString, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    End If
                    ' Days remaining decide the outcome: 4 gives the "only 4 day(s) left" warning,
                    ' -3 the grace message, and -29 the expired message; above 10 the licence
                    ' passes with no message.
                    If DateDiff("d", Now, dDate) <= 10 Then
                        If DateDiff("d", Now, dDate) < 0 Then
                            ' An expired licence still counts as licensed for 28 days after its
                            ' expiry date; after that, IsLicenced stays False.
                            If DateDiff("d", Now, dDate) >= -28 Then
                                IsLicenced = True
                                Dim messageTitle As String = "Licence Expired"
                                Dim messageText As String = "Your licence has expired. You have got a 28 day grace period "
                                messageText &= "before requiring your licence details to be entered." & vbCrLf
                                messageText &= "Your grace period ends " & DateAdd(DateInterval.Day, 28, dDate).ToShortDateString & "."
                                MessageBox.Show(messageText, messageTitle, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                            Else
                                Dim messageTitle As String = "Licence Expired"
                                Dim messageText As String = "This Licence has expired, the Database will now be read only, to renew your licence please contact BRAROZO Sales:" & _
                                                             System.Environment.NewLine & System.Environment.NewLine & "Businesses" & System.Environment.NewLine & _
                                                             "01632 960001" & System.Environment.NewLine & System.Environment.NewLine & "Accountants" & System.Environment.NewLine & "01632 960002"
                                MessageBox.Show(messageText, messageTitle, MessageBoxButtons.OK, MessageBoxIcon.Error)
                            End If
                        Else
                            ' The day count here is taken between short-date strings, so the time
                            ' of day is dropped and the figure shown counts calendar days.
                            MessageBox.Show("This Licence has only " & DateDiff("d", Now.ToShortDateString, dDate.ToShortDateString) & " day(s) left, your licence will expire on " & dDate.ToShortDateString, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                            IsLicenced = True
                            'true licence code has passed the check
                        End If
                    Else
                        'true licence code has passed the check
                        IsLicenced = True
                    End If
                Else
                    'invalid licence code, will not allow the user to access the products.
                    MessageBox.Show("This licence is not valid, please contact support on 01632 960003.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
            Else
                'this should only happen when there is no licence code in the database
                IsLicenced = NoLicenceGracePeriod()
                ' A successful unlicensed grace period resets limits, type and screens to the
                ' single-package defaults Load uses, replacing anything LoadLicence set.
                If IsLicenced = True Then
                    m_iPackageLimit1 = 1
                    m_iPackageLimit2 = 0
                    m_iPackageLimit3 = 0
                    m_sType = "S"
                    m_iScreens = 1
                End If
            End If
        Else
            'this should only happen when there is no licence code in the database
            IsLicenced = NoLicenceGracePeriod()
            ' Same defaults as above; this branch runs only when Fill produced no table at all.
            If IsLicenced = True Then
                m_iPackageLimit1 = 1
                m_iPackageLimit2 = 0
                m_iPackageLimit3 = 0
                m_sType = "S"
                m_iScreens = 1
            End If
        End If


    End Function

    ''' <summary>
    ''' Same lookup and code check as IsLicenced, but with no messages, no limit reset and no 28-day
    ''' allowance after expiry. Once the expiry date has passed it returns False, so an expired
    ''' licence within that window is True for IsLicenced yet False here.
    ''' </summary>
    Public Function IsLicencedSilent() As Boolean
        Dim adapt As OleDbDataAdapter
        Dim DataSet As New DataSet("Licence")
        Dim dtLicence As DataTable
        Dim sType As String
        Dim dDate As Date
        Dim sDate As String
        Dim sDatePart As String
        Dim sCode As String
        Dim sScreens As String
        Dim sLimit1 As String
        Dim sLimit2 As String
        Dim sLimit3 As String

        adapt = New OleDbDataAdapter
        IsLicencedSilent = False

        adapt.SelectCommand = New OleDbCommand("SELECT * FROM Licence WHERE licence_product_id=" & m_iProductId & " order by licence_id DESC", m_Connection)

        adapt.SelectCommand.CommandText = "SELECT * FROM Licence WHERE licence_product_id=" & m_iProductId & " order by licence_id DESC"
        adapt.Fill(DataSet, "Licence")

        If DataSet.Tables.Count > 0 Then

            dtLicence = DataSet.Tables(0)

            If dtLicence.Rows.Count > 0 Then

                'there is a licence code so check it
                sType = dtLicence.Rows(0)("licence_type")
                dDate = dtLicence.Rows(0)("licence_expiry_date")
                sScreens = dtLicence.Rows(0)("licence_screens")

                sLimit1 = dtLicence.Rows(0)("licence_limit1")
                sLimit2 = dtLicence.Rows(0)("licence_limit2")
                sLimit3 = dtLicence.Rows(0)("licence_limit3")
                sCode = dtLicence.Rows(0)("licence_authorisation_code")

                sDatePart = dDate.Day
                If sDatePart < 10 Then
                    sDatePart = 0 & sDatePart
                End If

                sDate = sDatePart & "/"
                sDatePart = dDate.Month
                If sDatePart < 10 Then
                    sDatePart = 0 & sDatePart
                End If

                sDate = sDate & sDatePart & "/" & dDate.Year

                If ValidateLicenceCode(sType, sDate, sScreens, sLimit1, sLimit2, sLimit3, sCode) = True Then


                    ' A difference of 0 or more days is licensed; any negative difference leaves
                    ' the result False.
                    If DateDiff("d", Now, dDate) <= 10 Then
                        If DateDiff("d", Now, dDate) >= 0 Then
                            IsLicencedSilent = True
                        End If
                    Else
                        'true licence code has passed the check
                        IsLicencedSilent = True
                    End If

                End If
            Else
                'this should only happen when there is no licence code in the database
                IsLicencedSilent = NoLicenceGracePeriodSilent()
            End If

        Else
            'this should only happen when there is no licence code in the database
            IsLicencedSilent = NoLicenceGracePeriodSilent()
        End If


    End Function

    ''' <summary>
    ''' Shows the licence dialog prefilled with the current product, customer, expiry and limits. A
    ''' result of 1, the value of DialogResult.OK, with the dialog reporting Added stores a new
    ''' licence as type "S" with one screen, reloads it and returns Yes. OK without Added returns
    ''' No, and any other dialog result is returned unchanged.
    ''' </summary>
    Public Function AddLicence() As DialogResult

        Dim dlg As New frmLicence

        dlg.ProductId = m_iProductId
        dlg.CustomerName = m_sCustomerName
        dlg.ExpiryDate = m_dExpiryDate
        dlg.PackageLimit1 = m_iPackageLimit1
        dlg.PackageLimit2 = m_iPackageLimit2
        dlg.PackageLimit3 = m_iPackageLimit3

        AddLicence = dlg.ShowDialog()

        If AddLicence = 1 Then
            If dlg.Added Then
                'add the code
                Add(m_iProductId, "S", dlg.ExpiryDate, "1", dlg.PackageLimit1, dlg.PackageLimit2, dlg.PackageLimit3, dlg.AuthCode)
                ' Reloading makes the new row the newest for the product, so LoadLicence copies
                ' its expiry and limits into the fields behind Expires, PackageLimit1 and
                ' TakeLicence.
                LoadLicence()
                MsgBox("Your licence has been enabled", vbInformation, "BRAROZO")
                AddLicence = vbYes
            Else
                AddLicence = vbNo
            End If
        End If

    End Function

    ''' <summary>
    ''' Inserts one Licence row directly with ExecuteNonQuery; the adapter and its Fill only read
    ''' the table and play no part in the insert. The entered date is passed as today's short-date
    ''' string.
    ''' </summary>
    Public Function Add(ByVal iProduct As Long, ByVal iType As String, ByVal dExpiryDate As Date, ByVal iScreens As Long, ByVal iLimit1 As Long, ByVal iLimit2 As Long, ByVal iLimit3 As Long, ByVal strAuthorisationCode As String)

        Dim strSchema As String = _
    "SELECT licence_type, licence_product_id, licence_date_entered, licence_expiry_date, licence_screens ,licence_limit1, licence_limit2, licence_limit3, licence_authorisation_code FROM Licence"
        Dim strInsert As String = _
    "INSERT INTO Licence(licence_type, licence_product_id, licence_date_entered, licence_expiry_date, licence_screens, licence_limit1, licence_limit2, licence_limit3, licence_authorisation_code)values(@licence_type,@licence_product_id, @licence_date_entered, @licence_expiry_date,@licence_screens , @licence_limit1, @licence_limit2, @licence_limit3, @licence_authorisation_code)"
        Dim adapt As New OleDbDataAdapter
        Dim DataSet As New DataSet
        Dim selectCmd As New OleDbCommand(strSchema, m_Connection)
        Dim insertCmd As New OleDbCommand(strInsert, m_Connection)


        adapt.SelectCommand = selectCmd
        adapt.InsertCommand = insertCmd

        adapt.Fill(DataSet, "dtLicence")

        ' OLE DB binds these placeholders by position, not by name, so the Parameters.Add calls
        ' must stay in the same order as the columns in the INSERT statement.
        insertCmd.Parameters.Add _
           (New OleDbParameter("@licence_type", OleDbType.VarChar)).Value = iType
        insertCmd.Parameters.Add _
           (New OleDbParameter("@licence_product_id", OleDbType.Integer)).Value = iProduct
        insertCmd.Parameters.Add _
           (New OleDbParameter("@licence_date_entered", OleDbType.Date)).Value = FormatDateTime(Now(), DateFormat.ShortDate)
        insertCmd.Parameters.Add _
           (New OleDbParameter("@licence_expiry_date", OleDbType.Date)).Value = dExpiryDate
        insertCmd.Parameters.Add _
           (New OleDbParameter("@licence_screens", OleDbType.Integer)).Value = iScreens
        insertCmd.Parameters.Add _
           (New OleDbParameter("@licence_limit1", OleDbType.Integer)).Value = iLimit1
        insertCmd.Parameters.Add _
           (New OleDbParameter("@licence_limit2", OleDbType.Integer)).Value = iLimit2
        insertCmd.Parameters.Add _
           (New OleDbParameter("@licence_limit3", OleDbType.Integer)).Value = iLimit3
        insertCmd.Parameters.Add _
         (New OleDbParameter("@licence_authorisation_code", OleDbType.VarChar)).Value = strAuthorisationCode
        insertCmd.ExecuteNonQuery()

    End Function

    'This is checked against the registration table within the CentralLicence
    'database to see whether the parsed in customer has already registered
    'against this licence
    Public Function IsRegistered(ByVal iClientId As Long) As Boolean
        ' True when at least one Registration row links this client id to this instance's product,
        ' otherwise False.
        Dim adapt As OleDbDataAdapter
        Dim DataSet As New DataSet("Registration")
        Dim dtRegistration As DataTable

        adapt = New OleDbDataAdapter
        'if the query for the customer gives a datatable return being not 0
        'then the customer has already been registered within the CentralLicence Db

        adapt.SelectCommand = New OleDbCommand("SELECT * FROM Registration where reg_user_id =" & iClientId & " AND reg_product_id=" & m_iProductId, m_Connection)
        adapt.Fill(DataSet, "Registration")

        If DataSet.Tables.Count > 0 Then
            dtRegistration = DataSet.Tables(0)

            If dtRegistration.Rows.Count > 0 Then
                IsRegistered = True
            Else
                IsRegistered = False
            End If
        Else
            IsRegistered = False
        End If

    End Function

    ''' <summary>
    ''' Returns every Registration row for the client across all products, or Nothing when Fill
    ''' produced no table.
    ''' </summary>
    Public Function GetClientRegistrations(ByVal nClientId As Integer) As DataTable
        Dim adapt As OleDbDataAdapter
        Dim DataSet As New DataSet("Registration")
        Dim dtRegistration As DataTable

        adapt = New OleDbDataAdapter

        adapt.SelectCommand = New OleDbCommand("SELECT * FROM Registration where reg_user_id =" & nClientId, m_Connection)
        adapt.SelectCommand.CommandText = "SELECT * FROM Registration where reg_user_id=" & nClientId
        adapt.Fill(DataSet, "Registration")

        If DataSet.Tables.Count > 0 Then
            dtRegistration = DataSet.Tables(0)

            GetClientRegistrations = dtRegistration
        Else
            GetClientRegistrations = Nothing
        End If

    End Function

    ''' <summary>
    ''' Capacity is PackageLimit1 minus the cached count; a limit of 5 with 5 registrations leaves
    ''' 0, so a new client is refused with False. A client already registered for this product gets
    ''' True without using a place.
    ''' </summary>
    Public Function TakeLicence(ByVal iClientId As Long) As Boolean

        Dim nPackagesTaken As Integer
        Dim nPackageLimit As Integer
        Dim nPackagesLeft As Integer

        nPackagesTaken = m_iClientCount
        nPackageLimit = m_iPackageLimit1
        nPackagesLeft = nPackageLimit - nPackagesTaken

        ' The registration check comes first, so an existing client never consumes capacity or
        ' gets a second row.
        If Not IsRegistered(iClientId) Then

            If nPackagesLeft > 0 Then


                'adds records to the registration table within the CentralLicences Db

                Dim strSchema As String = _
            "SELECT reg_user_id, reg_product_id, reg_date FROM Registration"
                Dim strInsert As String = _
            "INSERT INTO Registration(reg_user_id, reg_product_id, reg_date)values(@reg_user_id,@reg_product_id, @reg_date)"
                Dim adapt As New OleDbDataAdapter
                Dim DataSet As New DataSet
                Dim selectCmd As New OleDbCommand(strSchema, m_Connection)
                Dim insertCmd As New OleDbCommand(strInsert, m_Connection)


                adapt.SelectCommand = selectCmd
                adapt.InsertCommand = insertCmd

                adapt.Fill(DataSet, "dtLicence")

                ' Positional binding again: these three parameters must follow the column order of
                ' the INSERT.
                insertCmd.Parameters.Add _
                   (New OleDbParameter("@reg_user_id", OleDbType.Integer)).Value = iClientId
                insertCmd.Parameters.Add _
                   (New OleDbParameter("@reg_product_id", OleDbType.Integer)).Value = m_iProductId
                insertCmd.Parameters.Add _
                   (New OleDbParameter("@reg_date", OleDbType.Date)).Value = FormatDateTime(Now(), DateFormat.ShortDate)
                insertCmd.ExecuteNonQuery()
                TakeLicence = True
                ' Keeps the cached count in step with the new row, so the next call on this object
                ' sees one fewer place left.
                m_iClientCount = m_iClientCount + 1
            Else
                TakeLicence = False
            End If
        Else
            TakeLicence = True
        End If

    End Function

    ''' <summary>
    ''' Inserts a registration for the given product id without checking for an existing one.
    ''' Capacity is measured against this instance's PackageLimit1 and cached count, and that count
    ''' is not incremented.
    ''' </summary>
    Public Function TakeLicence(ByVal iClientId As Long, ByVal iProductId As Long) As Boolean

        Dim nPackagesTaken As Integer
        Dim nPackageLimit As Integer
        Dim nPackagesLeft As Integer

        nPackagesTaken = m_iClientCount
        nPackageLimit = m_iPackageLimit1
        nPackagesLeft = nPackageLimit - nPackagesTaken

        If nPackagesLeft > 0 Then


            'adds records to the registration table within the CentralLicences Db

            Dim strSchema As String = _
        "SELECT reg_user_id, reg_product_id, reg_date FROM Registration"
            Dim strInsert As String = _
        "INSERT INTO Registration(reg_user_id, reg_product_id, reg_date)values(@reg_user_id,@reg_product_id, @reg_date)"
            Dim adapt As New OleDbDataAdapter
            Dim DataSet As New DataSet
            Dim selectCmd As New OleDbCommand(strSchema, m_Connection)
            Dim insertCmd As New OleDbCommand(strInsert, m_Connection)


            adapt.SelectCommand = selectCmd
            adapt.InsertCommand = insertCmd

            adapt.Fill(DataSet, "dtLicence")

            insertCmd.Parameters.Add _
               (New OleDbParameter("@reg_user_id", OleDbType.Integer)).Value = iClientId
            insertCmd.Parameters.Add _
               (New OleDbParameter("@reg_product_id", OleDbType.Integer)).Value = iProductId
            insertCmd.Parameters.Add _
               (New OleDbParameter("@reg_date", OleDbType.Date)).Value = FormatDateTime(Now(), DateFormat.ShortDate)
            insertCmd.ExecuteNonQuery()
            TakeLicence = True
        Else
            TakeLicence = False
        End If

    End Function

    ''' <summary>
    ''' Deletes this client's Registration rows for this instance's product and returns True whether
    ''' or not any row existed; m_iClientCount is not reduced here.
    ''' </summary>
    Public Function GiveLicence(ByVal iClientId As Long) As Boolean


        'removes records from the registration table within the CentralLicences Db

        Dim strSchema As String = _
    "SELECT reg_user_id, reg_product_id, reg_date FROM Registration"
        Dim strDelete As String = _
    "DELETE FROM Registration WHERE reg_user_id = @reg_user_id AND reg_product_id = @reg_product_id"
        Dim adapt As New OleDbDataAdapter
        Dim DataSet As New DataSet
        Dim selectCmd As New OleDbCommand(strSchema, m_Connection)
        Dim deleteCmd As New OleDbCommand(strDelete, m_Connection)


        adapt.SelectCommand = selectCmd
        adapt.DeleteCommand = deleteCmd

        adapt.Fill(DataSet, "dtLicence")

        ' Parameter order must match the two placeholders in the DELETE.
        deleteCmd.Parameters.Add _
           (New OleDbParameter("@reg_user_id", OleDbType.Integer)).Value = iClientId
        deleteCmd.Parameters.Add _
           (New OleDbParameter("@reg_product_id", OleDbType.Integer)).Value = m_iProductId
        deleteCmd.ExecuteNonQuery()
        GiveLicence = True

    End Function


    'gets the product id from the product table based on the parsed in product name
    Private Function GetProductId(ByVal txtProduct As String) As Long
        ' Scans every Product row and keeps the id of the last row whose name equals the argument;
        ' with no match the result stays -1.
        Dim adapt As OleDbDataAdapter
        Dim DataSet As New DataSet("Products")
        Dim DataTbl As DataTable
        Dim DataRow As DataRow
        adapt = New OleDbDataAdapter

        GetProductId = -1

        adapt.SelectCommand = New OleDbCommand("SELECT * FROM Product", m_Connection)

        adapt.SelectCommand.CommandText = "SELECT * FROM Product"
        adapt.Fill(DataSet, "Product")

        For Each DataTbl In DataSet.Tables
            For Each DataRow In DataTbl.Rows
                If DataRow("product_name") = txtProduct Then
                    GetProductId = DataRow("product_id")
                End If
            Next
        Next
    End Function

    'saves the customer name to the organisation table
    'while clearing out this table of any other records
    'this is because there should only be one record in
    'the organisation table.
    Private Function SaveCustomerName(ByVal sCustomerName As String) As Boolean

        ' The delete and the insert run as separate commands on the shared connection, so if the
        ' insert fails the table is left with no rows and GetCustomerName then returns an empty
        ' string.
        Dim cmdDelete As OleDbCommand

        Dim strSchema As String = _
    "SELECT Organisation FROM Organisation"
        Dim strInsert As String = _
    "INSERT INTO Organisation(Organisation)values(@Organisation)"
        Dim adapt As New OleDbDataAdapter
        Dim DataSet As New DataSet
        Dim selectCmd As New OleDbCommand(strSchema, m_Connection)
        Dim insertCmd As New OleDbCommand(strInsert, m_Connection)

        cmdDelete = New OleDbCommand("DELETE FROM Organisation", m_Connection)
        cmdDelete.ExecuteNonQuery()

        adapt.SelectCommand = selectCmd
        adapt.InsertCommand = insertCmd

        adapt.Fill(DataSet, "dtOrganisation")

        insertCmd.Parameters.Add _
            (New OleDbParameter("@Organisation", OleDbType.VarChar)).Value = sCustomerName

        insertCmd.ExecuteNonQuery()

    End Function

    ''' <summary>
    ''' Returns the Organisation value of the last row read, or an empty string when the table has
    ''' no rows.
    ''' </summary>
    Private Function GetCustomerName() As String
        Dim adapt As OleDbDataAdapter
        Dim DataSet As New DataSet("Organisation")
        Dim DataTbl As DataTable
        Dim DataRow As DataRow
        adapt = New OleDbDataAdapter

        GetCustomerName = ""

        adapt.SelectCommand = New OleDbCommand("SELECT * FROM Organisation", m_Connection)

        adapt.SelectCommand.CommandText = "SELECT * FROM Organisation"
        adapt.Fill(DataSet, "Organisation")

        For Each DataTbl In DataSet.Tables
            For Each DataRow In DataTbl.Rows
                GetCustomerName = DataRow("Organisation")
            Next
        Next
    End Function

    'gets the product seed from the product table based om the parsed in product description
    Private Function GetProductSeed(ByVal txtProduct As String) As Integer

        ' Looks up the seed by product name; the last matching row wins, and with no match the
        ' result is 0, the default for an Integer function.
        Dim adapt As OleDbDataAdapter
        Dim DataSet As New DataSet("Products")
        Dim DataTbl As DataTable
        Dim DataRow As DataRow
        adapt = New OleDbDataAdapter

        adapt.SelectCommand = New OleDbCommand("SELECT * FROM Product", m_Connection)

        adapt.SelectCommand.CommandText = "SELECT * FROM Product"
        adapt.Fill(DataSet, "Product")

        For Each DataTbl In DataSet.Tables
            For Each DataRow In DataTbl.Rows
                If DataRow("product_name") = txtProduct Then
                    GetProductSeed = DataRow("product_seed")
                End If
            Next
        Next
    End Function

    'gets the product seed from the product table based om the parsed in product id
    Private Function GetProductSeed(ByVal nProductId As Long) As Long

        ' Load calls this overload with m_iProductId; the query is filtered by id, and if no row
        ' is found the result is 0.
        Dim adapt As OleDbDataAdapter
        Dim DataSet As New DataSet("Products")
        Dim DataTbl As DataTable
        Dim DataRow As DataRow
        adapt = New OleDbDataAdapter

        adapt.SelectCommand = New OleDbCommand("SELECT * FROM Product WHERE product_id=" & nProductId, m_Connection)

        adapt.SelectCommand.CommandText = "SELECT * FROM Product WHERE product_id=" & nProductId
        adapt.Fill(DataSet, "Product")

        For Each DataTbl In DataSet.Tables
            For Each DataRow In DataTbl.Rows
                GetProductSeed = DataRow("product_seed")
            Next
        Next
    End Function

    ''' <summary>
    ''' Reads the Count column of RegistrationCountQuery for this product; if the product has no
    ''' row, the result stays 0.
    ''' </summary>
    Private Function GetClientCount() As Long

        Dim adapt As OleDbDataAdapter
        Dim DataSet As New DataSet("RegistrationCountQuery")
        Dim DataTbl As DataTable
        Dim DataRow As DataRow
        adapt = New OleDbDataAdapter

        adapt.SelectCommand = New OleDbCommand("SELECT * FROM RegistrationCountQuery where reg_product_id =" & m_iProductId, m_Connection)

        adapt.SelectCommand.CommandText = "SELECT * FROM RegistrationCountQuery where reg_product_id=" & m_iProductId
        adapt.Fill(DataSet, "RegistrationCountQuery")

        For Each DataTbl In DataSet.Tables
            For Each DataRow In DataTbl.Rows
                GetClientCount = DataRow("Count")
            Next
        Next
    End Function


    ''' <summary>
    ''' Tracks first use in a counts file named with the product id in the data folder. If the file
    ''' exists, its stored date replaces today as dFirst. More than 7 days between that date and
    ''' today returns False; otherwise a message is shown and True is returned. The date is written
    ''' back on every call, so the first call creates the file with today's date.
    ''' </summary>
    Public Function NoLicenceGracePeriod() As Boolean

        Dim fs
        Dim sText As String
        Dim dFirst As Date
        Dim dLast As Date

        dFirst = Date.Today()
        dLast = Date.Today()

        ' The FileSystemObject is created late-bound only to test whether the counts file exists.
        fs = CreateObject("Scripting.FileSystemObject")
        If fs.FileExists(Common.Globals.DataPath & "counts" & m_iProductId & ".dat") Then 'get the first date from the counts file

            ' File number 1 is fixed, so no other file may be open under that number while this
            ' runs; the record length is the length of today's short date string.
            FileOpen(1, Common.Globals.DataPath & "counts" & m_iProductId & ".dat", OpenMode.Binary, OpenAccess.ReadWrite, OpenShare.Default, Len(dFirst.ToShortDateString()))

            FileGetObject(1, dFirst, 1)
            FileClose(1)
        End If

        ' A first-use date 8 days before today gives 8, which ends the grace period; 7 days or
        ' fewer keeps it.
        If DateDiff("d", dFirst, dLast) > 7 Then
            NoLicenceGracePeriod = False
        Else 'licence still within 7 day grace period

            ' Both branches build the same text, so the message is the same on the last day of the
            ' period as on any other.
            If DateDiff("d", DateAdd(DateInterval.Day, 7, dFirst), dLast) = 0 Then
                sText = "This is an unlicenced copy of P11D all reports will be disabled until" & vbCrLf
                sText = sText & "a full licence has been entered"
            Else
                sText = "This is an unlicenced copy of P11D all reports will be disabled until" & vbCrLf
                sText = sText & "a full licence has been entered"
            End If

            NoLicenceGracePeriod = True

            MsgBox(sText, vbInformation, "BRAROZO")

        End If

        ' Writing dFirst back means an existing file keeps its original date, so the seven-day
        ' window is measured from first use, not from the latest call.
        FileOpen(1, Common.Globals.DataPath & "counts" & m_iProductId & ".dat", OpenMode.Binary, OpenAccess.Default, OpenShare.Default, Len(dFirst.ToShortDateString()))
        FilePutObject(1, dFirst.ToShortDateString(), 1)
        FileClose(1)

    End Function



    ''' <summary>
    ''' Silent form used by LoadLicence and IsLicencedSilent: same counts file, same 7-day limit and
    ''' same write-back as NoLicenceGracePeriod, without the message.
    ''' </summary>
    Public Function NoLicenceGracePeriodSilent() As Boolean

        Dim fs
        Dim dFirst As Date
        Dim dLast As Date

        dFirst = Date.Today()
        dLast = Date.Today()

        fs = CreateObject("Scripting.FileSystemObject")
        If fs.FileExists(Common.Globals.DataPath & "counts" & m_iProductId & ".dat") Then 'get the first date from the counts file

            FileOpen(1, Common.Globals.DataPath & "counts" & m_iProductId & ".dat", OpenMode.Binary, OpenAccess.ReadWrite, OpenShare.Default, Len(dFirst.ToShortDateString()))

            FileGetObject(1, dFirst, 1)
            FileClose(1)
        End If

        ' dFirst is passed as a short-date string here and converted back to a date by DateDiff,
        ' which drops any time part.
        If DateDiff("d", dFirst.ToShortDateString(), dLast) > 7 Then
            NoLicenceGracePeriodSilent = False
        Else 'licence still within 7 day grace period

            NoLicenceGracePeriodSilent = True

        End If

        FileOpen(1, Common.Globals.DataPath & "counts" & m_iProductId & ".dat", OpenMode.Binary, OpenAccess.Default, OpenShare.Default, Len(dFirst.ToShortDateString()))
        FilePutObject(1, dFirst.ToShortDateString(), 1)
        FileClose(1)

    End Function

    'builds an 8 digit customer code from the standardised customer name
    Public Function GetCustomerCode(ByVal strCustomer As String) As String

        Dim i As Integer
        Dim nMin As Integer
        Dim nSum1 As Integer
        Dim nSum2 As Integer
        Dim nMax As Integer
        Dim sName As String = strCustomer

        sName = StandardiseName(sName)

        ' RndHash returns a fraction below 1 for a positive sum, so each value lies between 1000
        ' and 9999 plus a fraction. Both halves are therefore four digits and the code is eight
        ' digits.
        If Len(sName) > 2 Then
            nMin = 1000
            nMax = 9999

            nSum1 = 0
            ' CInt rounds halves to even, so a 5-character name sums characters 1-2 and 2-5, and a
            ' 7-character name 1-4 and 4-7; the character at the split is counted in both sums.
            For i = 1 To CInt(Len(sName) / 2)
                nSum1 = nSum1 + Asc(Mid(sName, i, 1))
            Next

            nSum2 = 0
            For i = CInt(Len(sName) / 2) To Len(sName)
                nSum2 = nSum2 + Asc(Mid(sName, i, 1))
            Next

            GetCustomerCode = Left(CStr((nMax - nMin + 1) * RndHash(nSum1) + nMin), 4) & Left(CStr((nMax - nMin + 1) * RndHash(nSum2) + nMin), 4)
        Else
            GetCustomerCode = ""
        End If

    End Function

    'returns a repeatable fraction for the given seed
    Public Function RndHash(ByVal seed As Long) As Double

        ' Divides the seed by its digit sum, multiplied by ten until it has one more digit than
        ' the seed, so a positive seed gives a fraction below 1. For 123 the digit sum 6 becomes
        ' 6000 and the result is 0.0205.
        Dim i As Long
        Dim nDivisor As Long

        ' nDivisor starts at 0 as a Long default, so this loop yields the plain digit sum.
        For i = 1 To Len(CStr(seed))
            nDivisor = CLng(nDivisor + CDbl(Mid(CStr(seed), CInt(i), 1)))
        Next

        Do While Len(CStr(nDivisor)) < Len(CStr(seed)) + 1
            nDivisor = nDivisor * 10
        Loop

        RndHash = seed / nDivisor

    End Function

    'converts the name to upper case and replaces or removes common words and punctuation
    Public Function StandardiseName(ByVal Name As String) As String

        ' "Acme & Co., Limited" becomes "ACME & CO., LIMITED", then "ACME & CO., LTD", then "ACME
        ' AND CO., LTD", and after punctuation and spaces are removed "ACMEANDCOLTD".
        Dim i As Long
        Dim sName As String = Name

        ' The pairs are rewritten into the shared array on every call, always with the same
        ' values.
        arrayChangeDetails(1).sfrom = "COMPANY"
        arrayChangeDetails(1).sto = "CO"
        arrayChangeDetails(2).sfrom = "LIMITED"
        arrayChangeDetails(2).sto = "LTD"
        arrayChangeDetails(3).sfrom = "&"
        arrayChangeDetails(3).sto = "AND"
        arrayChangeDetails(4).sfrom = ","
        arrayChangeDetails(4).sto = ""
        arrayChangeDetails(5).sfrom = "."
        arrayChangeDetails(5).sto = ""
        arrayChangeDetails(6).sfrom = "("
        arrayChangeDetails(6).sto = ""
        arrayChangeDetails(7).sfrom = ")"
        arrayChangeDetails(7).sto = ""
        arrayChangeDetails(8).sfrom = "-"
        arrayChangeDetails(8).sto = ""
        arrayChangeDetails(9).sfrom = " "
        arrayChangeDetails(9).sto = ""

        sName = UCase(sName)

        For i = 1 To UBound(arrayChangeDetails, 1)
            ' Text comparison makes each replacement case-insensitive; a start of 1 and a count of
            ' -1 replace every occurrence.
            sName = Replace(sName, arrayChangeDetails(i).sfrom, arrayChangeDetails(i).sto, 1, -1, CompareMethod.Text)
        Next

        StandardiseName = sName

    End Function

    ' **************************************************************************************
    ' ValidateLicenceCode:
    '       Properties: The authorisation code is calculated from the licence type, the
    '                   expiry date, the number of screens, the three package limits, the
    '                   customer code and the product seed, as two numbers joined together.
    '
    '       Arguments:  The licence details are passed in the first 6 arguments. The 7th
    '                   argument is the code which is to be checked
    '       Returns:    If the code is correct, True is returned. Otherwise, false is returned.
    ' **************************************************************************************

    Function ValidateLicenceCode(ByVal strType As String, ByVal strDate As String, ByVal strScreens As String, ByVal strLimit As String, ByVal strLimit2 As String, ByVal strLimit3 As String, ByVal strAuthorisationCode As String) As Boolean

        ' Builds two running totals from fixed character positions: the date parts, four screen
        ' digits, six digits of each limit and the first five customer-code characters. Some are
        ' weighted by multipliers and some go through arraySubst. Each total is multiplied by the
        ' seed and reduced modulo 10000, and the code is the two numbers' decimal strings joined
        ' without padding.
        Dim i, j, Seed As Long
        Dim tempStr As String
        Dim int1, int2 As Long
        Dim iBackPos, iFrontPos As Long

        ' From the pieces of quantitative information the code is fisrt calculated in the
        ' form of two integers then converted to a string

        int1 = 0
        int2 = 0

        Seed = m_iProductSeed

        ValidateLicenceCode = False
        If Not Seed = 0 Then

            ' Calculate a digit from expiry date

            tempStr = Left(strDate, 2)
            ' The day is read from positions 1 and 2, so strDate must be zero-padded as IsLicenced
            ' builds it; days below 24 are raised by 34 before weighting.
            i = CLng(tempStr)
            If i < 24 Then
                i = i + 34
            End If
            int1 = int1 + i * 39
            tempStr = Mid(strDate, 4, 2)
            ' Months 1 to 12 map to table positions 5 to 16, and the year is reduced modulo 20 to
            ' give a position from 0 to 19.
            int2 = int2 + arraySubst(CDbl(tempStr) + 4)
            tempStr = Mid(strDate, 7, 4)
            int2 = int2 + arraySubst(CDbl(tempStr) Mod 20)

            ' Calculate the 3 characteristc of screens into the codes ( 4 characters )

            If Len(strScreens) < 4 Then
                ' Shorter values are left-padded with zeros to four characters, so "1" becomes
                ' "0001"; longer values are not trimmed, and only their first four characters
                ' count.
                iFrontPos = Len(strScreens)
                'we need to add some zeros to the beginning
                For i = 1 To (4 - iFrontPos)
                    strScreens = "0" & strScreens
                Next
            End If

            ' Subtracting &H30, the character code of "0", turns each digit character into its
            ' numeric value.
            int1 = int1 + (Asc(Left(strScreens, 1)) - &H30) * 23
            int2 = int2 + (Asc(Mid(strScreens, 2, 1)) - &H30) * 26
            int1 = int1 + arraySubst(Asc(Mid(strScreens, 3, 1)) - &H30 + 7)
            int2 = int2 + arraySubst(13 - (Asc(Mid(strScreens, 4, 1)) - &H30))

            ' Calculate the 1st digit of description. ( 6 characters )

            If Len(strLimit) < 6 Then

                ' Limits are left-padded to six characters the same way, so "25" becomes "000025".
                iFrontPos = Len(strLimit)
                'we need to add some zeros to the beginning
                For i = 1 To (6 - iFrontPos)
                    strLimit = "0" & strLimit
                Next

            End If

            int2 = int2 + (Asc(Left(strLimit, 1)) - &H30) * 11
            int2 = int2 + (Asc(Mid(strLimit, 2, 1)) - &H30) * 43
            int1 = int1 + arraySubst(19 - (Asc(Mid(strLimit, 3, 1)) - &H30))
            int1 = int1 + arraySubst(Asc(Mid(strLimit, 4, 1)) - &H30 + 2)
            int2 = int2 + arraySubst((Asc(Mid(strLimit, 5, 1)) - &H30) * 2)
            int1 = int1 + arraySubst(16 - (Asc(Mid(strLimit, 6, 1)) - &H30))


            ' Calculate the 2nd digit of description. ( 6 characters )

            If Len(strLimit2) < 6 Then

                iFrontPos = Len(strLimit2)
                'we need to add some zeros to the beginning
                For j = 1 To (6 - iFrontPos)
                    strLimit2 = "0" & strLimit2
                Next
            End If

            int1 = int1 + (Asc(Left(strLimit2, 1)) - &H30) * 52
            int2 = int2 + (Asc(Mid(strLimit2, 2, 1)) - &H30) * 45
            int2 = int2 + arraySubst(Asc(Mid(strLimit2, 3, 1)) - &H30)
            int1 = int1 + arraySubst(9 + (Asc(Mid(strLimit2, 4, 1)) - &H30))
            int1 = int1 + arraySubst(5 + Asc(Mid(strLimit2, 5, 1)) - &H30)
            int2 = int2 + arraySubst(Asc(Mid(strLimit2, 6, 1)) - &H30 + 1)

            ' Calculate the 3rd digit of description. ( 6 characters )

            If Len(strLimit3) < 6 Then

                iFrontPos = Len(strLimit3)
                'we need to add some zeros to the beginning
                For iBackPos = 1 To (6 - iFrontPos)
                    strLimit3 = "0" & strLimit3
                Next
            End If

            int1 = int1 + (Asc(Left(strLimit3, 1)) - &H30) * 21
            int1 = int1 + (Asc(Mid(strLimit3, 2, 1)) - &H30) * 35
            int2 = int2 + arraySubst(10 + (Asc(Mid(strLimit3, 3, 1)) - &H30))
            int2 = int2 + arraySubst(12 - (Asc(Mid(strLimit3, 4, 1)) - &H30))
            int2 = int2 + arraySubst(15 + Asc(Mid(strLimit3, 5, 1)) - &H30)
            int1 = int1 + arraySubst(19 - (Asc(Mid(strLimit3, 6, 1)) - &H30) * 2)

            ' The right-padding is written back to m_sCustomerCode, so a short code stays padded
            ' for later calls.
            If Len(m_sCustomerCode) < 8 Then

                iFrontPos = Len(m_sCustomerCode)
                'we need to add some zeros to the end
                For iBackPos = 1 To (8 - iFrontPos)
                    m_sCustomerCode = m_sCustomerCode & "0"
                Next
            End If

            ' Only the first five of the eight customer-code characters enter the totals.
            int2 = int2 + (Asc(Left(m_sCustomerCode, 1)) - &H30) * 3
            int2 = int2 + (Asc(Mid(m_sCustomerCode, 2, 1)) - &H30) * 12
            int1 = int1 + (Asc(Mid(m_sCustomerCode, 3, 1)) - &H30) * 53
            int1 = int1 + (Asc(Mid(m_sCustomerCode, 4, 1)) - &H30) * 27
            int2 = int2 + (Asc(Mid(m_sCustomerCode, 5, 1)) - &H30) * 31

            ' Only the first letter of the type matters; an unrecognised letter adds nothing in
            ' this step.
            Select Case Left(strType, 1)

                Case "N"
                    j = 76
                Case "S"
                    j = 24
                Case "D"
                    j = 39
                Case Else
                    j = 0
            End Select

            ' Seed Mod 23 scales the type weight by product, so the same type letter adds a
            ' different amount for each product.
            j = j * (Seed Mod 23)
            int1 = int1 + j
            ' Multiplication binds tighter than Mod, so each total becomes (total × seed) Mod
            ' 10000, a value from 0 to 9999 when the product is non-negative.
            int1 = int1 * Seed Mod &H2710
            int2 = int2 * Seed Mod &H2710

        End If

        ' Neither half is zero-padded, so a first half of 42 and a second half of 7005 give
        ' "427005"; the stored code must match this string exactly.
        If strAuthorisationCode = CStr(int1) & CStr(int2) Then
            ValidateLicenceCode = True
        End If

    End Function

    ''' <summary>
    ''' Copies the newest licence row for the product into the type, expiry, screens and limit
    ''' fields and clears the grace flag. Without a row it leaves those fields unchanged and sets
    ''' the grace flag from the silent seven-day check, which also creates or rewrites the counts
    ''' file.
    ''' </summary>
    Public Function LoadLicence() As Boolean
        Dim adapt As OleDbDataAdapter
        Dim DataSet As New DataSet("Licence")
        Dim dtLicence As DataTable
        adapt = New OleDbDataAdapter

        ' Uses the same query and ordering as IsLicenced, so the loaded values come from the same
        ' row that IsLicenced validates.
        adapt.SelectCommand = New OleDbCommand("SELECT * FROM Licence WHERE licence_product_id=" & m_iProductId & " order by licence_id DESC", m_Connection)

        adapt.SelectCommand.CommandText = "SELECT * FROM Licence WHERE licence_product_id=" & m_iProductId & " order by licence_id DESC"
        adapt.Fill(DataSet, "Licence")

        If DataSet.Tables.Count > 0 Then

            dtLicence = DataSet.Tables(0)

            If dtLicence.Rows.Count > 0 Then
                'there is a licence code so load it
                m_sType = dtLicence.Rows(0)("licence_type")
                m_dExpiryDate = dtLicence.Rows(0)("licence_expiry_date")
                m_iScreens = dtLicence.Rows(0)("licence_screens")

                m_iPackageLimit1 = dtLicence.Rows(0)("licence_limit1")
                m_iPackageLimit2 = dtLicence.Rows(0)("licence_limit2")
                m_iPackageLimit3 = dtLicence.Rows(0)("licence_limit3")
                m_bInGracePeriod = False


            Else
                m_bInGracePeriod = NoLicenceGracePeriodSilent()
            End If
        Else
            m_bInGracePeriod = Me.NoLicenceGracePeriodSilent()
        End If
        Exit Function


    End Function

End Class
