' Opens a PAYE-Master .dta file through the Jet OLE DB provider, loads its COM, DEP, EMP and EMP2
' tables into one DataSet, and exposes the tables, one current row per table and the company tax
' reference through properties. The constructor builds an adapter and command builder per table
' and reads each table's schema; unless the file is reported as in use, it then checks
' IsPMWDatabase and fills the four tables in order. objImport constructs one per selected file and
' checks IsPMWDatabase before handing it to objClientData. Load failures are shown in message
' boxes rather than thrown, so tables and rows can stay Nothing.
Imports Brarozo.Cyvovan.CCentralLicences
Imports System.Data.OleDb

Public Class objPMWData
#Region "Declares"
    ''' <summary>
    ''' Created by the path constructor; IsPMWDatabase opens and closes it, and the adapters' Fill
    ''' calls open and close it themselves when it is closed.
    ''' </summary>
    Private cnPMWData As OleDbConnection
    Private daPMWData As OleDbDataAdapter
    ''' <summary>
    ''' Holds all four tables, each keyed by one of the table name constants below.
    ''' </summary>
    Private dsPMWData As DataSet
    Private drPMWData As OleDbDataReader
    Private cbPMWData As OleDbCommandBuilder

    'pmw database tables
    Private daCOM, daEMP, daEMP2, daDEP As OleDbDataAdapter
    ''' <summary>
    ''' Each builder is bound to the adapter of the same table, so that adapter can derive insert,
    ''' update and delete commands from its SELECT.
    ''' </summary>
    Private cmCOM, cmDEP, cmEMP, cmEMP2 As OleDbCommandBuilder

    Private dtCOM, dtEMP, dtEMP2, dtDEP As DataTable

    ''' <summary>
    ''' After loading, each row is the first row of its table, or Nothing when the table was empty
    ''' or its fill failed.
    ''' </summary>
    Private drCOM, drEMP, drEMP2, drDEP As DataRow

    'company values
    Private strBusinessTaxRef As String
    ''' <summary>
    ''' Filled from the same CoTaxRef column as strBusinessTaxRef in the constructor.
    ''' </summary>
    Private strBusinessAccounts As String

    'pmw table reference names
    Private Const EMP_TABLE As String = "EMP"
    ''' <summary>
    ''' These names serve both as DataSet table names and as the exact text compared with TABLE_NAME
    ''' in IsPMWDatabase.
    ''' </summary>
    Private Const EMP2_TABLE As String = "EMP2"
    Private Const COM_TABLE As String = "COM"
    Private Const DEP_TABLE As String = "DEP"
#End Region
#Region "Properties"
    Public Property Connection() As OleDbConnection
        Get
            Return cnPMWData
        End Get
        Set(ByVal Value As OleDbConnection)
            cnPMWData = Value
        End Set
    End Property
    Public Property PMWDataSet() As DataSet
        Get
            Return dsPMWData
        End Get
        Set(ByVal Value As DataSet)
            dsPMWData = Value
        End Set
    End Property
    Public Property COMDataTable() As DataTable
        Get
            Return dtCOM
        End Get
        Set(ByVal Value As DataTable)
            dtCOM = Value
        End Set
    End Property
    Public Property EMPDataTable() As DataTable
        Get
            Return dtEMP
        End Get
        Set(ByVal Value As DataTable)
            dtEMP = Value
        End Set
    End Property
    Public Property EMP2DataTable() As DataTable
        Get
            Return dtEMP2
        End Get
        Set(ByVal Value As DataTable)
            dtEMP2 = Value
        End Set
    End Property
    Public Property DEPDataTable() As DataTable
        Get
            Return dtDEP
        End Get
        Set(ByVal Value As DataTable)
            dtDEP = Value
        End Set
    End Property
    Public Property COMDataRow() As DataRow
        Get
            Return drCOM
        End Get
        Set(ByVal Value As DataRow)
            drCOM = Value
        End Set
    End Property
    Public Property DEPDataRow() As DataRow
        Get
            Return drDEP
        End Get
        Set(ByVal Value As DataRow)
            drDEP = Value
        End Set
    End Property
    Public Property EMPDataRow() As DataRow
        Get
            Return drEMP
        End Get
        Set(ByVal Value As DataRow)
            drEMP = Value
        End Set
    End Property
    Public Property EMP2DataRow() As DataRow
        Get
            Return drEMP2
        End Get
        Set(ByVal Value As DataRow)
            drEMP2 = Value
        End Set
    End Property
    Public Property BusinessTaxRef() As String
        Get
            Return strBusinessTaxRef
        End Get
        Set(ByVal Value As String)
            strBusinessTaxRef = Value
        End Set
    End Property
    Public Property BusinessAccounts() As String
        Get
            Return strBusinessAccounts
        End Get
        Set(ByVal Value As String)
            strBusinessAccounts = Value
        End Set
    End Property
#End Region

#Region "Constructors"
    ''' <summary>
    ''' The path goes straight into the Jet connection string; it is taken ByRef but never changed.
    ''' </summary>
    Public Sub New(ByRef strFileName As String)
        Dim blnImportError As Boolean = False

        'open to the relevant db connection
        Try
            'open db connection
            cnPMWData = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;Data Source=" & strFileName)

            'instantiate objects
            dsPMWData = New DataSet
            daCOM = New OleDbDataAdapter("SELECT * FROM COM", cnPMWData)
            daDEP = New OleDbDataAdapter("SELECT * FROM DEP", cnPMWData)
            daEMP = New OleDbDataAdapter("SELECT * FROM EMP", cnPMWData)
            ' Only the two EMP2 columns are loaded; MEMO is bracketed so Jet reads it as a column
            ' name rather than a keyword.
            daEMP2 = New OleDbDataAdapter("SELECT EmpID, [MEMO] FROM EMP2", cnPMWData)

            'bld the command for sql insert statements
            cmCOM = New OleDbCommandBuilder(daCOM)
            cmDEP = New OleDbCommandBuilder(daDEP)
            cmEMP = New OleDbCommandBuilder(daEMP)
            cmEMP2 = New OleDbCommandBuilder(daEMP2)

            'fill db with data
            daCOM.FillSchema(dsPMWData, SchemaType.Source, COM_TABLE)
            ' SchemaType.Source creates each table with its source columns and keys before any
            ' rows are read, so the later Fill adds rows to that structure.
            daDEP.FillSchema(dsPMWData, SchemaType.Source, DEP_TABLE)
            daEMP.FillSchema(dsPMWData, SchemaType.Source, EMP_TABLE)
            daEMP2.FillSchema(dsPMWData, SchemaType.Source, EMP2_TABLE)
        Catch ex As Exception
            ' The lock is recognised only by this text in the message; only this case sets
            ' blnImportError and so stops the Finally block from loading.
            If InStr(ex.Message, "file already in use") > 0 Then
                MsgBox("BRAROZO PAYE-Master currently open, please close and try importing again.", MsgBoxStyle.Exclamation, Nothing)
                blnImportError = True
            Else
                MsgBox("Database open failed: " & ex.Message, MsgBoxStyle.OkOnly, Nothing)
            End If
        Finally
            'get the data from the databases if the database version is okay
            If blnImportError = False Then
                ' Other open failures leave blnImportError False, so this still runs;
                ' IsPMWDatabase then catches its own error and returns False, and nothing is
                ' loaded.
                If IsPMWDatabase() Then
                    GetBusinessData()
                    GetDepartmentData()
                    GetEmployeeData()
                    GetEmployee2Data()

                    ' The Nothing test covers an empty or failed COM load; the DBNull test avoids
                    ' a conversion error when assigning to the String fields.
                    If drCOM IsNot Nothing AndAlso drCOM("CoTaxRef") Is DBNull.Value = False Then
                        strBusinessTaxRef = drCOM("CoTaxRef")
                        strBusinessAccounts = drCOM("CoTaxRef")
                    End If
                End If
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Leaves every field Nothing; IsPMWDatabase on such an instance fails on the Nothing
    ''' connection, shows its message and returns False.
    ''' </summary>
    Public Sub New()
    End Sub
#End Region

#Region "Gets"
    Private Sub GetBusinessData()
        Try
            ' Adds rows to the COM table created by FillSchema in the constructor.
            daCOM.Fill(dsPMWData, COM_TABLE)
            dtCOM = dsPMWData.Tables(COM_TABLE)

            'the table will only have 1 row in it.
            drCOM = dtCOM.Rows(0)
        Catch ex As Exception
            MsgBox("Get business data failed: " & ex.Message, MsgBoxStyle.OkOnly, Nothing)
        End Try
    End Sub

    Private Sub GetDepartmentData()
        Try
            daDEP.Fill(dsPMWData, DEP_TABLE)
            dtDEP = dsPMWData.Tables(DEP_TABLE)

            ' Same rule as for COM: an empty DEP table leaves drDEP Nothing after a message.
            drDEP = dtDEP.Rows(0)
        Catch ex As Exception
            MsgBox("Get department data failed: " & ex.Message, MsgBoxStyle.OkOnly, Nothing)
        End Try
    End Sub

    Private Sub GetEmployeeData()
        Try
            daEMP.Fill(dsPMWData, EMP_TABLE)
            dtEMP = dsPMWData.Tables(EMP_TABLE)

            drEMP = dtEMP.Rows(0)
        Catch ex As Exception
            MsgBox("Get employee data failed: " & ex.Message, MsgBoxStyle.OkOnly, Nothing)
        End Try
    End Sub

    Private Sub GetEmployee2Data()
        Try
            daEMP2.Fill(dsPMWData, EMP2_TABLE)
            dtEMP2 = dsPMWData.Tables(EMP2_TABLE)

            drEMP2 = dtEMP2.Rows(0)
        Catch ex As Exception
            MsgBox("Get employee 2 data failed: " & ex.Message, MsgBoxStyle.OkOnly, Nothing)
        End Try
    End Sub
#End Region

#Region "Functions"
    'will check the pmw db for version integrity. Will soon be obsolete when we
    'know how to check the db.ini file for relevant entries.
    Public Function IsPMWDatabase() As Boolean
        'check for the presence of the relevant pmw tables to ensure 
        'that the db is of the required version for import
        Dim drPMWTables As DataRow
        Dim dtPMWTables As System.Data.DataTable
        Dim blnIsPMWDatabase As Boolean = False
        Dim blnHasEMPTable, blnHasCOMTable As Object

        blnHasEMPTable = False
        blnHasCOMTable = False

        Try
            'open the pmw db for use
            If cnPMWData.State <> ConnectionState.Open Then cnPMWData.Open()

            'retrieve the list of existing tables
            dtPMWTables = cnPMWData.GetOleDbSchemaTable(OleDbSchemaGuid.Tables, New Object() {Nothing, Nothing, Nothing, "TABLE"})

            For Each drPMWTables In dtPMWTables.Rows
                ' The match is exact and case-sensitive, so a table listed as "emp" would not
                ' count.
                If drPMWTables("TABLE_NAME").ToString = EMP_TABLE Then
                    blnHasEMPTable = True
                End If
                If drPMWTables("TABLE_NAME").ToString = COM_TABLE Then
                    blnHasCOMTable = True
                End If
            Next

            'close the db
            cnPMWData.Close()

            'check if both the tables are present
            If (blnHasEMPTable And blnHasCOMTable) Then
                ' Only EMP and COM decide the result; a missing DEP or EMP2 table still passes
                ' here and fails later in its own Get method.
                blnIsPMWDatabase = True
            End If
        Catch ex As Exception
            MsgBox("New IsPMWDatabase failed: " & ex.Message, MsgBoxStyle.OkOnly, Nothing)
        End Try

        'return results here
        Return blnIsPMWDatabase
    End Function

    Public Function GetCompanyInfo() As DataRow
        Dim drCompanyInfo As DataRow
        Return drCompanyInfo
    End Function
#End Region
End Class
