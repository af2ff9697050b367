Option Strict Off

Imports System.Data.OleDb
Imports System.Windows.Forms

Public Class CCommonOld
    Inherits System.ComponentModel.Component

    Sub New(ByVal Container As System.ComponentModel.IContainer)
        MyClass.New()
        '
        'Required for Win.Form Designer support
        '
        Container.Add(Me)
        g_bConnected = False


    End Sub

    Sub New()
        '
        'Required for Win.Form Designer support
        '
        InitializeComponent()
        g_bConnected = False

    End Sub

    'iComponent overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    ' Required by the Win.Form Designer
    Private components As System.ComponentModel.IContainer

    ' NOTE: The following procedure is required by the Win.Form Designer
    ' It can be modified using the Win.Form Designer. 
    ' Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        components = New System.ComponentModel.Container()
    End Sub

#Region " Code Generated automatically "


    Private m_iProductId As Integer
    Private m_sLicencedFor As String
    Private m_dExpiry As Date
    Private m_iPackageLimit As Long

    Sub New(ByVal iProductId As Integer)
        '
        'Required for Win.Form Designer support
        '
        InitializeComponent()
        g_bConnected = False
    End Sub
#End Region

    'Database Connection 
    Public ReadOnly Property dbConnectionString() As String
        Get
            Dim sCS As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" + Common.Globals.DataPath + "CentralDb.mdb;"
            Return sCS
        End Get
    End Property

    'Create the database connection object from the given database file path
    Dim g_objConn As New OleDb.OleDbConnection
    Private g_bConnected As Boolean
    Private ReadOnly Property DbConnection() As OleDb.OleDbConnection
        Get
            If Not g_bConnected Then
                g_objConn.ConnectionString = dbConnectionString
                g_objConn.Open()
                g_bConnected = True
            End If
            Return g_objConn
        End Get
    End Property

    Public Function DisplayProductsInTV(ByVal tvProducts As TreeNode)
        ' Create a connection object
        Dim objDbConnection As New OleDb.OleDbConnection
        Dim dsProducts As New DataSet("Products")
        Dim daProducts As New OleDb.OleDbDataAdapter
        Dim rowProduct As DataRow
        Dim tableProducts As DataTable
        Dim tvProduct As TreeNode

        'Open the connection to Central Database
        objDbConnection.ConnectionString = dbConnectionString
        objDbConnection.Open()

        'Assign the command object to the dataadapter
        daProducts.SelectCommand = New OleDb.OleDbCommand("SELECT * FROM Product", objDbConnection)
        'Assign the command text for fetching 
        daProducts.SelectCommand.CommandText = "SELECT * FROM Product"
        'Fill the new dataset
        daProducts.Fill(dsProducts, "Product")

        'Add the products to the treeview
        For Each tableProducts In dsProducts.Tables
            For Each rowProduct In tableProducts.Rows
                tvProduct = tvProducts.Nodes.Add(rowProduct("product_name"))
                tvProduct.Tag = rowProduct("product_id")
            Next
        Next
        objDbConnection.Close()

    End Function
    Public Function DisplayProductsInCB(ByVal cbProducts As ComboBox)
        ' Create a connection object
        Dim objDbConnection As New OleDb.OleDbConnection
        Dim dsProducts As New DataSet("Products")
        Dim daProducts As New OleDb.OleDbDataAdapter
        Dim rowProduct As DataRow
        Dim tableProducts As DataTable
        Dim nCount As Integer

        'Open the connection to Central Database
        objDbConnection.ConnectionString = dbConnectionString
        objDbConnection.Open()

        'Assign the command object to the dataadapter
        daProducts.SelectCommand = New OleDb.OleDbCommand("SELECT * FROM Product", objDbConnection)
        'Assign the command text for fetching 
        daProducts.SelectCommand.CommandText = "SELECT * FROM Product"
        'Fill the new dataset
        daProducts.Fill(dsProducts, "Product")

        'Add the products to the combobox
        For Each tableProducts In dsProducts.Tables
            For Each rowProduct In tableProducts.Rows
                nCount = cbProducts.Items.Add(rowProduct("product_name"))
            Next
        Next
        objDbConnection.Close()

    End Function
    Public Function GetProductSeed(ByVal txtProduct As String) As Integer
        ' Create a connection object
        Dim objDbConnection As New OleDb.OleDbConnection
        Dim dsProducts As New DataSet("Products")
        Dim daProducts As New OleDb.OleDbDataAdapter
        Dim rowProduct As DataRow
        Dim tableProducts As DataTable
        Dim nSeed As Integer

        'Open the connection to Central Database
        objDbConnection.ConnectionString = dbConnectionString
        objDbConnection.Open()

        'Assign the command object to the dataadapter
        daProducts.SelectCommand = New OleDb.OleDbCommand("SELECT * FROM Product", objDbConnection)
        'Assign the command text for fetching 
        daProducts.SelectCommand.CommandText = "SELECT * FROM Product"
        'Fill the new dataset
        daProducts.Fill(dsProducts, "Product")

        'Find the seed of the named product
        For Each tableProducts In dsProducts.Tables
            For Each rowProduct In tableProducts.Rows
                If rowProduct("product_name") = txtProduct Then
                    nSeed = rowProduct("product_seed")
                End If
            Next
        Next
        objDbConnection.Close()
        Return nSeed
    End Function
    Public Function GetProductId(ByVal txtProduct As String) As Integer
        ' Create a connection object
        Dim objDbConnection As New OleDb.OleDbConnection
        Dim dsProducts As New DataSet("Products")
        Dim daProducts As New OleDb.OleDbDataAdapter
        Dim rowProduct As DataRow
        Dim tableProducts As DataTable
        Dim nId As Integer

        'Open the connection to Central Database
        objDbConnection.ConnectionString = dbConnectionString
        objDbConnection.Open()

        'Assign the command object to the dataadapter
        daProducts.SelectCommand = New OleDb.OleDbCommand("SELECT * FROM Product", objDbConnection)
        'Assign the command text for fetching 
        daProducts.SelectCommand.CommandText = "SELECT * FROM Product"
        'Fill the new dataset
        daProducts.Fill(dsProducts, "Product")

        'Find the id of the named product
        For Each tableProducts In dsProducts.Tables
            For Each rowProduct In tableProducts.Rows
                If rowProduct("product_name") = txtProduct Then
                    nId = rowProduct("product_id")
                End If
            Next
        Next
        objDbConnection.Close()
        Return nId
    End Function
    Public Function GetProductSeed(ByVal nProductId As Integer) As Integer
        ' Create a connection object
        Dim objDbConnection As New OleDb.OleDbConnection
        Dim dsProducts As New DataSet("Products")
        Dim daProducts As New OleDb.OleDbDataAdapter
        Dim rowProduct As DataRow
        Dim tableProducts As DataTable
        Dim nSeed As Integer

        'Open the connection to Central Database
        objDbConnection.ConnectionString = dbConnectionString
        objDbConnection.Open()

        'Assign the command object to the dataadapter
        daProducts.SelectCommand = New OleDb.OleDbCommand("SELECT * FROM Product WHERE product_id=" & nProductId, objDbConnection)
        'Assign the command text for fetching 
        daProducts.SelectCommand.CommandText = "SELECT * FROM Product WHERE product_id=" & nProductId
        'Fill the new dataset
        daProducts.Fill(dsProducts, "Product")

        'Read the seed of the product
        For Each tableProducts In dsProducts.Tables
            For Each rowProduct In tableProducts.Rows
                nSeed = rowProduct("product_seed")
            Next
        Next
        objDbConnection.Close()
        Return nSeed
    End Function
    Public Function DisplayLicencesInLV(ByVal lvLicences As ListView, ByVal nProductId As Integer)
        ' Create a connection object
        Dim objDbConnection As New OleDb.OleDbConnection
        Dim dsLicences As New DataSet("Licence")
        Dim daLicences As New OleDb.OleDbDataAdapter
        Dim rowLicence As DataRow
        Dim tableLicences As DataTable
        Dim lvwitem As ListViewItem

        'Open the connection to Central Database
        objDbConnection.ConnectionString = dbConnectionString
        objDbConnection.Open()

        'Assign the command object to the dataadapter
        daLicences.SelectCommand = New OleDb.OleDbCommand("SELECT * FROM Licence WHERE licence_product_id=" & nProductId, objDbConnection)
        'Assign the command text for fetching 
        daLicences.SelectCommand.CommandText = "SELECT * FROM Licence WHERE licence_product_id=" & nProductId
        'Fill the new dataset
        daLicences.Fill(dsLicences, "Licence")

        'Add the licences to the listview
        For Each tableLicences In dsLicences.Tables
            For Each rowLicence In tableLicences.Rows
                lvwitem = lvLicences.Items.Add(rowLicence("licence_type"))
                lvwitem.SubItems.Add(rowLicence("licence_date_entered"))
                lvwitem.SubItems.Add(rowLicence("licence_expiry_date"))
                lvwitem.SubItems.Add(rowLicence("licence_limit"))
                lvwitem.Tag = rowLicence("licence_id")
            Next
        Next
        objDbConnection.Close()

    End Function


    Dim arraySubst() As Integer = {43, 75, 47, 51, 97, 13, 19, 66, 37, 79, 91, 7, 29, 83, 49, 31, 3, 87, 53, 22}
    Public Function GetCustomerCode(ByVal strCustomer As String) As String
        Dim strCustomerCode As String
        Dim i As Integer
        Dim nLow As Integer = 1000
        Dim nHigh As Integer = 9999
        Dim nCode1 As Integer
        Dim nCode2 As Integer
        nCode1 = 0
        For i = 1 To Len(strCustomer) / 2
            nCode1 = nCode1 + Asc(Mid(strCustomer, i, 1))
        Next
        nCode2 = 0
        For i = Len(strCustomer) / 2 To Len(strCustomer)
            nCode2 = nCode2 + Asc(Mid(strCustomer, i, 1))
        Next
        strCustomerCode = Int((nHigh - nLow + 1) * Rnd(-nCode1) + nLow) & Int((nHigh - nLow + 1) * Rnd(-nCode2) + nLow)
        Return strCustomerCode
    End Function
    Public Function GetAuthorisationCode(ByVal nCustomerCode As String, ByVal nProduct As Integer, ByVal strType As String, ByVal strDate As String, ByVal strScreens As String, ByVal strLimit As String, ByVal strAuthorisationCode As String) As Boolean
        Dim i As Integer
        Dim j As Integer
        Dim k As Integer
        Dim l As Integer
        Dim strStr As String
        Dim nCode1 As Integer
        Dim nCode2 As Integer
        Dim nSeed As Integer
        Dim nType As Integer

        nCode1 = 0
        nCode2 = 0

        'determine product coefficient from product
        nSeed = GetProductSeed(nProduct)


        If nSeed Then
            'analyse date
            strStr = Left(strDate, 2)
            i = CType(strStr, Integer)
            If i < 24 Then
                i = i + 34
            End If
            nCode1 = nCode1 + i * 39
            strStr = Mid(strDate, 4, 2)
            nCode2 = nCode2 + arraySubst(CType(strStr, Double) + 4)
            strStr = Mid(strDate, 7, 4)
            nCode2 = nCode2 + arraySubst(CType(strStr, Double) Mod 20)

            'analyse screens
            If Not Len(strScreens) >= 4 Then
                j = Len(strScreens)
                For i = 1 To 4 - j
                    strScreens = "0" & strScreens
                Next i
            End If
            nCode1 = nCode1 + (Asc(Left(strScreens, 1)) - 48) * 23
            nCode2 = nCode2 + (Asc(Mid(strScreens, 2, 1)) - 48) * 26
            nCode1 = nCode1 + arraySubst((Asc(Mid(strScreens, 3, 1)) - 48) + 7)
            nCode2 = nCode2 + arraySubst(13 - (Asc(Mid(strScreens, 4, 1)) - 48))

            'analyse limit
            If Not Len(strLimit) >= 6 Then
                k = Len(strLimit)
                For i = 1 To 6 - k
                    strLimit = "0" & strLimit
                Next i
            End If
            nCode2 = nCode2 + (Asc(Left(strLimit, 1)) - 48) * 11
            nCode2 = nCode2 + (Asc(Mid(strLimit, 2, 1)) - 48) * 43
            nCode1 = nCode1 + arraySubst(19 - (Asc(Mid(strLimit, 3, 1)) - 48))
            nCode1 = nCode1 + arraySubst((Asc(Mid(strLimit, 4, 1)) - 48) + 2)
            nCode2 = nCode2 + arraySubst((Asc(Mid(strLimit, 5, 1)) - 48) * 2)
            nCode1 = nCode1 + arraySubst(16 - (Asc(Mid(strLimit, 6, 1)) - 48))

            'analyse customer code
            If Not Len(nCustomerCode) >= 8 Then
                l = Len(nCustomerCode)
                For i = 1 To 8 - l
                    nCustomerCode = nCustomerCode & "0"
                Next i
            End If
            nCode2 = nCode2 + (Asc(Left(nCustomerCode, 1)) - 48) * 3
            nCode2 = nCode2 + (Asc(Mid(nCustomerCode, 2, 1)) - 48) * 12
            nCode1 = nCode1 + (Asc(Mid(nCustomerCode, 3, 1)) - 48) * 53
            nCode1 = nCode1 + (Asc(Mid(nCustomerCode, 4, 1)) - 48) * 27
            nCode2 = nCode2 + (Asc(Mid(nCustomerCode, 5, 1)) - 48) * 31


            'determine type coefficient
            nType = 0
            If Left(strType, 1) = "N" Then
                nType = 76
            ElseIf Left(strType, 1) = "S" Then
                nType = 24
            ElseIf Left(strType, 1) = "D" Then
                nType = 39
            End If

            'add type code to number
            nType = nType * (nSeed Mod 23)
            nCode1 = nCode1 + nType

            'work out code and multiply by length coefficient
            nCode1 = (nCode1 * nSeed) Mod 10000
            nCode2 = (nCode2 * nSeed) Mod 10000
        End If
        'combine numbers to make code
        If strAuthorisationCode = nCode1 & nCode2 Then
            GetAuthorisationCode = True
        Else
            GetAuthorisationCode = False
        End If

    End Function
    Public Function GetAuthorisationCode(ByVal nCustomerCode As String, ByVal nProduct As Integer, ByVal strType As String, ByVal strDate As String, ByVal strScreens As String, ByVal strLimit As String, ByVal strLimit2 As String, ByVal strLimit3 As String, ByVal strAuthorisationCode As String) As Boolean
        Dim i As Integer
        Dim j As Integer
        Dim k As Integer
        Dim l As Integer
        Dim strStr As String
        Dim nCode1 As Integer
        Dim nCode2 As Integer
        Dim nSeed As Integer
        Dim nType As Integer

        nCode1 = 0
        nCode2 = 0

        'determine product coefficient from product
        nSeed = GetProductSeed(nProduct)

        If nSeed Then
            'analyse date
            strStr = Left(strDate, 2)
            i = CType(strStr, Integer)
            If i < 24 Then
                i = i + 34
            End If
            nCode1 = nCode1 + i * 39
            strStr = Mid(strDate, 4, 2)
            nCode2 = nCode2 + arraySubst(CType(strStr, Double) + 4)
            strStr = Mid(strDate, 7, 4)
            nCode2 = nCode2 + arraySubst(CType(strStr, Double) Mod 20)

            'analyse screens
            If Not Len(strScreens) >= 4 Then
                j = Len(strScreens)
                For i = 1 To 4 - j
                    strScreens = "0" & strScreens
                Next i
            End If
            nCode1 = nCode1 + (Asc(Left(strScreens, 1)) - 48) * 23
            nCode2 = nCode2 + (Asc(Mid(strScreens, 2, 1)) - 48) * 26
            nCode1 = nCode1 + arraySubst((Asc(Mid(strScreens, 3, 1)) - 48) + 7)
            nCode2 = nCode2 + arraySubst(13 - (Asc(Mid(strScreens, 4, 1)) - 48))

            'analyse limit
            If Not Len(strLimit) >= 6 Then
                k = Len(strLimit)
                For i = 1 To 6 - k
                    strLimit = "0" & strLimit
                Next i
            End If
            nCode2 = nCode2 + (Asc(Left(strLimit, 1)) - 48) * 11
            nCode2 = nCode2 + (Asc(Mid(strLimit, 2, 1)) - 48) * 43
            nCode1 = nCode1 + arraySubst(19 - (Asc(Mid(strLimit, 3, 1)) - 48))
            nCode1 = nCode1 + arraySubst((Asc(Mid(strLimit, 4, 1)) - 48) + 2)
            nCode2 = nCode2 + arraySubst((Asc(Mid(strLimit, 5, 1)) - 48) * 2)
            nCode1 = nCode1 + arraySubst(16 - (Asc(Mid(strLimit, 6, 1)) - 48))

            'analyse limit2
            If Not Len(strLimit2) >= 6 Then
                k = Len(strLimit2)
                For i = 1 To 6 - k
                    strLimit2 = "0" & strLimit2
                Next i
            End If
            nCode1 = nCode1 + (Asc(Left(strLimit2, 1)) - 48) * 52
            nCode2 = nCode2 + (Asc(Mid(strLimit2, 2, 1)) - 48) * 45
            nCode2 = nCode2 + arraySubst((Asc(Mid(strLimit2, 3, 1)) - 48))
            nCode1 = nCode1 + arraySubst(9 + (Asc(Mid(strLimit2, 4, 1)) - 48))
            nCode1 = nCode1 + arraySubst(5 + (Asc(Mid(strLimit2, 5, 1)) - 48))
            nCode2 = nCode2 + arraySubst((Asc(Mid(strLimit2, 6, 1)) - 48) + 1)

            'analyse limit 3
            If Not Len(strLimit3) >= 6 Then
                k = Len(strLimit3)
                For i = 1 To 6 - k
                    strLimit3 = "0" & strLimit3
                Next i
            End If
            nCode1 = nCode1 + (Asc(Left(strLimit3, 1)) - 48) * 21
            nCode1 = nCode1 + (Asc(Mid(strLimit3, 2, 1)) - 48) * 35
            nCode2 = nCode2 + arraySubst(10 + (Asc(Mid(strLimit3, 3, 1)) - 48))
            nCode2 = nCode2 + arraySubst(12 - (Asc(Mid(strLimit3, 4, 1)) - 48))
            nCode2 = nCode2 + arraySubst(15 + (Asc(Mid(strLimit3, 5, 1)) - 48))
            nCode1 = nCode1 + arraySubst(19 - (Asc(Mid(strLimit3, 6, 1)) - 48) * 2)


            'analyse customer code
            If Not Len(nCustomerCode) >= 8 Then
                l = Len(nCustomerCode)
                For i = 1 To 8 - l
                    nCustomerCode = nCustomerCode & "0"
                Next i
            End If
            nCode2 = nCode2 + (Asc(Left(nCustomerCode, 1)) - 48) * 3
            nCode2 = nCode2 + (Asc(Mid(nCustomerCode, 2, 1)) - 48) * 12
            nCode1 = nCode1 + (Asc(Mid(nCustomerCode, 3, 1)) - 48) * 53
            nCode1 = nCode1 + (Asc(Mid(nCustomerCode, 4, 1)) - 48) * 27
            nCode2 = nCode2 + (Asc(Mid(nCustomerCode, 5, 1)) - 48) * 31


            'determine type coefficient
            nType = 0
            If Left(strType, 1) = "N" Then
                nType = 76
            ElseIf Left(strType, 1) = "S" Then
                nType = 24
            ElseIf Left(strType, 1) = "D" Then
                nType = 39
            End If

            'add type code to number
            nType = nType * (nSeed Mod 23)
            nCode1 = nCode1 + nType

            'work out code and multiply by length coefficient
            nCode1 = (nCode1 * nSeed) Mod 10000
            nCode2 = (nCode2 * nSeed) Mod 10000
        End If
        'combine numbers to make code
        If strAuthorisationCode = nCode1 & nCode2 Then
            GetAuthorisationCode = True
        Else
            GetAuthorisationCode = False
        End If

    End Function
    Public Function GetClientCount(ByVal nProductId As Integer) As Integer
        ' Create a connection object
        Dim objDbConnection As New OleDb.OleDbConnection
        Dim dsCount As New DataSet("RegistrationCountQuery")
        Dim daCount As New OleDb.OleDbDataAdapter
        Dim rowCount As DataRow
        Dim tableCount As DataTable
        Dim nCount As Integer

        'Open the connection to Central Database
        objDbConnection.ConnectionString = dbConnectionString
        objDbConnection.Open()

        'Assign the command object to the dataadapter
        daCount.SelectCommand = New OleDb.OleDbCommand("SELECT * FROM RegistrationCountQuery where reg_product_id =" & nProductId, objDbConnection)
        'Assign the command text for fetching 
        daCount.SelectCommand.CommandText = "SELECT * FROM RegistrationCountQuery where reg_product_id=" & nProductId
        'Fill the new dataset
        daCount.Fill(dsCount, "RegistrationCountQuery")

        'Read the number of registered clients
        For Each tableCount In dsCount.Tables
            For Each rowCount In tableCount.Rows
                nCount = rowCount("Count")
            Next
        Next
        objDbConnection.Close()
        Return nCount
    End Function
    Public Function GetLimit(ByVal nProductId As Integer)
        ' Create a connection object
        Dim objDbConnection As New OleDb.OleDbConnection
        Dim dsLicences As New DataSet("Licence")
        Dim daLicences As New OleDb.OleDbDataAdapter
        Dim tblLicences As DataTable

        'Open the connection to Central Database
        objDbConnection.ConnectionString = dbConnectionString
        objDbConnection.Open()

        'Assign the command object to the dataadapter
        daLicences.SelectCommand = New OleDb.OleDbCommand("SELECT * FROM Licence WHERE licence_product_id=" & nProductId, objDbConnection)
        'Assign the command text for fetching 
        daLicences.SelectCommand.CommandText = "SELECT * FROM Licence WHERE licence_product_id=" & nProductId
        'Fill the new dataset
        daLicences.Fill(dsLicences, "Licence")

        'Return the limit of the last licence
        If dsLicences.Tables.Count > 0 Then
            tblLicences = dsLicences.Tables(0)
            If tblLicences.Rows.Count > 0 Then
                GetLimit = tblLicences.Rows(tblLicences.Rows.Count - 1).Item("licence_limit")
            End If
        End If
        objDbConnection.Close()
    End Function
    Public Function TakeClientLicence(ByVal nClientId As Integer, ByVal nProductId As Integer) As Boolean
        Dim nClientCount As Integer
        Dim nLimit As Integer

        nClientCount = Me.GetClientCount(nProductId)
        nLimit = Me.GetLimit(nProductId)

        nLimit = nLimit - nClientCount
        If nLimit > 0 Then
            Dim sSqlStmt As String 'This is the SQL statement to insert
            Dim sSqlSelect As String 'This is the SQL statement to select 
            Dim sCs As String 'This is the database connection string
            Dim objDbConnection As OleDbConnection 'This is the database connection object
            Dim comInsert As OleDb.OleDbCommand 'This is the insert command object
            Dim comSelect As OleDb.OleDbCommand 'This is the select command object 
            Dim daLicence As OleDb.OleDbDataAdapter 'This is Data Adapter object
            Dim dsLicence As DataSet 'This is an empty dataset (a table)
            'Initialise the SQL statement
            sSqlSelect = "SELECT reg_user_id, reg_product_id, reg_date FROM Registration"
            'This is the data source for the sql command 
            sCs = dbConnectionString
            'Create a database connection object from the connection string 
            objDbConnection = New OleDbConnection(sCs)
            'Initialise the insert SQL statement
            sSqlStmt = "INSERT INTO Registration(reg_user_id, reg_product_id, reg_date)" & _
                        "values(@reg_user_id,@reg_product_id, @reg_date)"
            'Create new Data Adapter
            daLicence = New OleDb.OleDbDataAdapter()
            'Create new empty dataset 
            dsLicence = New DataSet()
            'Create a new command object from the statement and the database connection
            comSelect = New OleDb.OleDbCommand(sSqlSelect, objDbConnection)
            'Create a new command object from the statement and the database connection
            comInsert = New OleDb.OleDbCommand(sSqlStmt, objDbConnection)
            'Assign select command to daLicence
            daLicence.SelectCommand = comSelect
            'Assign the INSERT command 
            daLicence.InsertCommand = comInsert
            'Open the connection on the database 
            objDbConnection.Open()
            'Fill the determined values in the data set
            daLicence.Fill(dsLicence, "dtLicence")
            'Add the parameters
            comInsert.Parameters.Add(New OleDb.OleDbParameter("@reg_user_id", OleDbType.Integer)).Value = nClientId
            comInsert.Parameters.Add(New OleDb.OleDbParameter("@reg_product_id", OleDbType.Integer)).Value = nProductId
            comInsert.Parameters.Add(New OleDb.OleDbParameter("@reg_date", OleDbType.Date)).Value = FormatDateTime(Now(), DateFormat.ShortDate)
            'Now execute the INSERT command 
            comInsert.ExecuteNonQuery()
            'Close the database connection
            objDbConnection.Close()
            MsgBox("Client Registered", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Registration")
            Return True
        Else
            MsgBox("Licence limit has already been reached", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Licences")
            Return False
        End If

    End Function
    Public Function PutClientLicence(ByVal nClientId As Integer, ByVal nProductId As Integer) As Boolean
        Dim sSqlSelect As String 'This is the SQL statement to select 
        Dim sSqlDelete As String 'This is the SQL statement to delete
        Dim sCs As String 'This is the database connection string
        Dim objDbConnection As OleDbConnection 'This is the database connection object
        Dim comDelete As OleDb.OleDbCommand 'This is the delete command object
        Dim comSelect As OleDb.OleDbCommand 'This is the select command object 
        Dim daLicence As OleDb.OleDbDataAdapter 'This is Data Adapter object
        Dim dsLicence As DataSet 'This is an empty dataset (a table)
        'Initialise the SQL statement
        sSqlSelect = "SELECT reg_user_id, reg_product_id, reg_date FROM Registration"
        'This is the data source for the sql command 
        sCs = dbConnectionString
        'Create a database connection object from the connection string 
        objDbConnection = New OleDbConnection(sCs)
        'Initialise the delete SQL statement
        sSqlDelete = "DELETE FROM Registration WHERE reg_user_id = @eg_user_id AND reg_product_id = @reg_product_id"
        'Create new Data Adapter
        daLicence = New OleDb.OleDbDataAdapter()
        'Create new empty dataset 
        dsLicence = New DataSet()
        'Create a new command object from the statement and the database connection
        comSelect = New OleDb.OleDbCommand(sSqlSelect, objDbConnection)
        'Create a new command object from the statement and the database connection
        comDelete = New OleDb.OleDbCommand(sSqlDelete, objDbConnection)
        'Assign select command to daLicence
        daLicence.SelectCommand = comSelect
        'Assign the DELETE command 
        daLicence.DeleteCommand = comDelete
        'Open the connection on the database 
        objDbConnection.Open()
        'Fill the determined values in the data set
        daLicence.Fill(dsLicence, "dtLicence")
        'Add the parameters
        comDelete.Parameters.Add(New OleDb.OleDbParameter("@reg_user_id", OleDbType.Integer)).Value = nClientId
        comDelete.Parameters.Add(New OleDb.OleDbParameter("@reg_product_id", OleDbType.Integer)).Value = nProductId
        'Now execute the DELETE command 
        comDelete.ExecuteNonQuery()
        'Close the database connection
        objDbConnection.Close()
        MsgBox("Client Unregistered", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Registration")
        Return True
    End Function
    Public Function GetClientRegistrations(ByVal nClientId As Integer) As DataTable
        ' Create a connection object
        Dim objDbConnection As New OleDb.OleDbConnection
        Dim dsCount As New DataSet("Registration")
        Dim daCount As New OleDb.OleDbDataAdapter

        'Open the connection to Central Database
        objDbConnection.ConnectionString = dbConnectionString
        objDbConnection.Open()

        'Assign the command object to the dataadapter
        daCount.SelectCommand = New OleDb.OleDbCommand("SELECT * FROM Registration where reg_user_id =" & nClientId, objDbConnection)
        'Assign the command text for fetching 
        daCount.SelectCommand.CommandText = "SELECT * FROM Registration where reg_user_id=" & nClientId
        'Fill the new dataset
        daCount.Fill(dsCount, "Registration")

        'Return the registrations table
        If dsCount.Tables.Count > 0 Then
            GetClientRegistrations = dsCount.Tables(0)
        Else
            GetClientRegistrations = Nothing
        End If
        objDbConnection.Close()
    End Function
    Public Function IsClientRegistered(ByVal nClientId As Integer, ByVal nProductId As Integer) As Boolean
        Dim dsCount As New DataSet("Registration")
        Dim daCount As New OleDb.OleDbDataAdapter

        'Assign the command object to the dataadapter
        daCount.SelectCommand = New OleDb.OleDbCommand("SELECT * FROM Registration where reg_user_id =" & nClientId & " AND reg_product_id=" & nProductId, DbConnection)
        'Fill the new dataset
        daCount.Fill(dsCount, "Registration")

        If dsCount.Tables.Count > 0 AndAlso dsCount.Tables(0).Rows.Count > 0 Then
            'If the dataset is not empty, then the tuple exists and the client is registered
            Return True
        Else
            Return False
        End If
        'Do not close the database connection, it is opened by the database connection property
    End Function
    Public Function GetClients(ByVal nProductId As Integer) As DataTable
        ' Create a connection object
        Dim objDbConnection As New OleDb.OleDbConnection
        Dim dsClients As New DataSet("ClientRegistrationQuery")
        Dim daClients As New OleDb.OleDbDataAdapter

        'Open the connection to Central Database
        objDbConnection.ConnectionString = dbConnectionString
        objDbConnection.Open()

        'Assign the command object to the dataadapter
        daClients.SelectCommand = New OleDb.OleDbCommand("SELECT * FROM ClientRegistrationQuery where reg_product_id =" & nProductId, objDbConnection)
        'Assign the command text for fetching 
        daClients.SelectCommand.CommandText = "SELECT * FROM ClientRegistrationQuery where reg_product_id =" & nProductId
        'Fill the new dataset
        daClients.Fill(dsClients, "ClientRegistrationQuery")

        'Return the clients table
        If dsClients.Tables.Count > 0 Then
            GetClients = dsClients.Tables(0)
        Else
            GetClients = Nothing
        End If
        objDbConnection.Close()

    End Function
    Public Function DisplayClientsInLV(ByVal nProductId As Integer, ByVal lvClients As ListView)
        ' Create a connection object
        Dim objDbConnection As New OleDb.OleDbConnection
        Dim dsClients As New DataSet("ClientRegistrationQuery")
        Dim daClients As New OleDb.OleDbDataAdapter
        Dim rowClient As DataRow
        Dim tableClients As DataTable
        Dim lvwitem As ListViewItem

        'Open the connection to Central Database
        objDbConnection.ConnectionString = dbConnectionString
        objDbConnection.Open()

        'Assign the command object to the dataadapter
        daClients.SelectCommand = New OleDb.OleDbCommand("SELECT * FROM ClientRegistrationQuery where reg_product_id =" & nProductId, objDbConnection)
        'Assign the command text for fetching 
        daClients.SelectCommand.CommandText = "SELECT * FROM ClientRegistrationQuery where reg_product_id =" & nProductId
        'Fill the new dataset
        daClients.Fill(dsClients, "ClientRegistrationQuery")

        'Add the clients to the listview
        For Each tableClients In dsClients.Tables
            For Each rowClient In tableClients.Rows
                If rowClient("ClientType") = "Business" Then
                    lvwitem = lvClients.Items.Add(rowClient("BusName"))
                Else
                    lvwitem = lvClients.Items.Add(rowClient("FirstName") & " " & rowClient("SurName"))
                End If
                lvwitem.Tag = rowClient("ClientId")
            Next
        Next
        objDbConnection.Close()
    End Function
    Public Function isLicenced(ByVal nCustomerCode As Integer, ByVal nProductId As Integer) As Boolean
        'Create a connection object
        Dim objDbConnection As New OleDb.OleDbConnection
        Dim dsLicences As New DataSet("Licence")
        Dim daLicences As New OleDb.OleDbDataAdapter
        Dim tableLicences As DataTable
        Dim sType As String
        Dim sExpiry As String
        Dim sAuthCode As String
        Dim sScreens As String
        Dim sLimit As String
        Dim sLimit2 As String
        Dim sLimit3 As String

        isLicenced = False

        'Open the connection to Central Database
        objDbConnection.ConnectionString = dbConnectionString
        objDbConnection.Open()

        'Assign the command object to the dataadapter
        daLicences.SelectCommand = New OleDb.OleDbCommand("SELECT * FROM Licence WHERE licence_product_id=" & nProductId & " order by licence_id DESC", objDbConnection)
        'Assign the command text for fetching 
        daLicences.SelectCommand.CommandText = "SELECT * FROM Licence WHERE licence_product_id=" & nProductId & " order by licence_id DESC"
        'Fill the new dataset
        daLicences.Fill(dsLicences, "Licence")

        'Add the licences to a table objects
        If dsLicences.Tables.Count > 0 Then
            tableLicences = dsLicences.Tables(0)
            If tableLicences.Rows.Count > 0 Then
                sType = tableLicences.Rows(0)("licence_type")
                sExpiry = tableLicences.Rows(0)("licence_expiry_date")
                sScreens = tableLicences.Rows(0)("licence_screens")
                sLimit = tableLicences.Rows(0)("licence_limit")
                sLimit2 = tableLicences.Rows(0)("licence_limit2")
                sLimit3 = tableLicences.Rows(0)("licence_limit3")
                sAuthCode = tableLicences.Rows(0)("licence_authorisation_code")
                If GetAuthorisationCode(nCustomerCode, nProductId, sType, sExpiry, sScreens, sLimit, sLimit2, sLimit3, sAuthCode) Then
                    isLicenced = True
                Else
                    MsgBox("This licence is not valid, please contact support", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Licence")
                End If
            End If
        End If
        objDbConnection.Close()
    End Function

End Class
