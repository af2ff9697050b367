' Creates or brings up to date Jet database files for the application. DoUpgrade loads a table
' schema and seed rows from embedded XSD and XML streams into a DataSet. Behind a progress form,
' CreateDataBase then adds any missing tables, columns and primary keys through ADOX, and
' FillDataBase writes the seed rows with OLE DB adapters. UpgradeCentralDb and UpgradeP11Ddb then
' apply fixed DDL and data changes to Centraldb.mdb and p11d.mdb under the configured DataPath;
' most of their steps check for an existing table, column or row first, so reruns do not duplicate
' them. Shared fields carry the target file, the new-or-upgrade flag and the result between steps,
' and an INFO table of version rows, read by NeedUpgrade and appended by SetVersion, records which
' application version last completed.
Imports System.Data
Imports System.Data.OleDb
Imports System.Guid
Imports System.Data.OleDb.OleDbSchemaGuid
Imports ADOX
Imports System.Windows.Forms
Imports System.Configuration

''' <summary>
''' Per-run state lives in instance fields, so the progress callback and the helpers must run on the
''' same instance that DoUpgrade set up.
''' </summary>
Public Class Database

    ''' <summary>
    ''' Filled by DoUpgrade from the embedded schema and XML. CreateDataBase walks its tables to
    ''' shape the file, and FillDataBase merges the file's rows into it before writing back.
    ''' </summary>
    Private dsDBData As DataSet        'Holds the return data table.
    Private strXSDName As String
    Private strXMLName As String
    ''' <summary>
    ''' Full path of the file that CreateDataBase and FillDataBase work on. UpgradeP11Ddb and
    ''' UpgradeCentralDb only test it for existence before opening their own fixed files.
    ''' </summary>
    Private strDBName As String
    Private strCompanyName As String
    ''' <summary>
    ''' Set from DoUpgrade's IsNew. It switches the progress label wording and, in FillDataBase,
    ''' forces the write-back whatever the column count.
    ''' </summary>
    Private bIsNew As Boolean = False
    ''' <summary>
    ''' Result of the schema-and-data run. CreateDataBase sets it True only when it reaches the end
    ''' without a cancel, and DoUpgrade clears it if either fixed upgrade fails.
    ''' </summary>
    Private bComplete As Boolean = False
    Private XSD_NAME As String
    ''' <summary>
    ''' Reassigned by NeedUpgrade, SetVersion and FillDataBase; each of them builds a new connection
    ''' rather than reusing an earlier one.
    ''' </summary>
    Private cnData As OleDbConnection  'Holds our connection to the database.
    ''' <summary>
    ''' When True, CreateDataBase skips every remaining table and leaves bComplete False.
    ''' </summary>
    Private bCancel As Boolean         'Allow the user to cancel creation.

    ''' <summary>
    ''' Ordinals into a row of the OLE DB Tables schema rowset, whose leading columns are catalog,
    ''' schema, table name and table type, in that order.
    ''' </summary>
    Private Const TABLE_NAME_INDEX As Integer = 2
    Private Const TABLE_NAME_TYPE As Integer = 3
    ''' <summary>
    ''' Jet provider prefix. CreateDataBase appends a file path and a semicolon to form its
    ''' connection string.
    ''' </summary>
    Private Const PROVIDER As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source="

    ''' <summary>
    ''' Returns a string flag rather than a Boolean. The result is "New" when INFO holds exactly one
    ''' row, and "False" when the last row's Version equals the running application's version.
    ''' Otherwise it is "True": zero rows, two or more rows whose last version is null or different,
    ''' and any failure such as a missing file or table. Example: rows for an older and then the
    ''' current version give "False"; a single row of any version gives "New".
    ''' </summary>
    Public Function NeedUpgrade() As String
        Dim strReturn As String = "True"
        Dim strVersion As String = "0"
        Try
            ' Reads p11d.mdb in the configured DataPath folder, not the file passed to DoUpgrade.
            cnData = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;Data Source=" + ConfigurationSettings.AppSettings("DataPath") + "p11d.mdb")
            Dim infoData As New DataTable("INFO")
            Dim odaINFO As New OleDbDataAdapter("SELECT Version FROM INFO", cnData)
            ' Fill opens and closes the connection itself, so no explicit Open is needed. With no
            ' ORDER BY, "last row" means last in the order Jet returns the rows.
            odaINFO.Fill(infoData)

            If infoData.Rows.Count > 0 Then
                If infoData.Rows.Count = 1 Then
                    'Just one row - so new
                    strReturn = "New"
                    Return strReturn
                End If
                ' A null Version leaves strVersion at "0", which is then compared against the
                ' product version.
                If infoData.Rows(infoData.Rows.Count - 1)("Version") IsNot DBNull.Value Then
                    strVersion = infoData.Rows(infoData.Rows.Count - 1)("Version")
                End If

                If Application.ProductVersion = strVersion Then
                    strReturn = "False"
                    Return strReturn
                End If
            End If
        Catch ex As Exception
            'Ignore errors - not performance critical
        End Try

        Return strReturn
    End Function

    ''' <summary>
    ''' Appends a row carrying the running application version to INFO; it never updates an existing
    ''' row. Each completed run therefore grows the table by one, and NeedUpgrade's last-row check
    ''' then sees this version. Any failure is swallowed without a message.
    ''' </summary>
    Private Sub SetVersion()
        Try
            cnData = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;Data Source=" + ConfigurationSettings.AppSettings("DataPath") + "p11d.mdb")
            Dim infoData As New DataTable("INFO")
            Dim odaINFO As New OleDbDataAdapter("SELECT Version FROM INFO", cnData)
            ' The command builder supplies the INSERT that Update needs for the added row, which
            ' requires the adapter's SELECT to stay a single-table query.
            Dim ocbINFO As New OleDbCommandBuilder(odaINFO)
            cnData.Open()
            odaINFO.Fill(infoData)
            Dim drVersion As DataRow = infoData.NewRow
            drVersion("Version") = Application.ProductVersion
            infoData.Rows.Add(drVersion)
            odaINFO.Update(infoData)
            cnData.Close()
        Catch ex As Exception
            'Ignore errors - not performance critical
        End Try
    End Sub

    ''' <summary>
    ''' Entry point for the schema-and-data run. Parent owns the progress form, and DataFile is the
    ''' file to create or verify. It returns bComplete, which is True only when CreateDataBase
    ''' finished without a cancel and both fixed upgrades succeeded. Errors are shown in message
    ''' boxes rather than thrown, so callers see only the Boolean.
    ''' </summary>
    Public Function DoUpgrade(ByVal Parent As Form, ByVal IsNew As Boolean, ByVal DataFile As String) As Boolean
        Dim bSuccess As Boolean = False
        Dim oConfig As Config
        Dim oCommon As New Common
        bIsNew = IsNew
        strDBName = DataFile
        dsDBData = New DataSet

        Try
            ' The schema must be read before the XML so that the loaded rows take the declared
            ' column types, lengths and primary keys that CreateDataBase and FillDataBase rely on.
            dsDBData.ReadXmlSchema(oCommon.GetStream("DataFile.XSD"))
            dsDBData.ReadXml(oCommon.GetStream("DataFile.XML"))

            Try
                ' An empty DataSet means the resource had no tables, so nothing is created and the
                ' run counts as failed.
                If dsDBData.Tables.Count <> 0 Then

                    Dim oProgress As New frmProgress
                    oProgress.Text = "Checking Data file"
                    oProgress.btnCancel.Visible = False

                    ' The form is handed CreateDataBase as its callback, whose signature takes the
                    ' form's progress bar and label. CreateDataBase is what sets bComplete.
                    oProgress.ShowProgressBarWithCallback(Parent, AddressOf CreateDataBase)

                Else
                    MsgBox("There is no schema information", MsgBoxStyle.OkOnly, Application.ProductName)
                    bComplete = False
                End If
            Catch ex As Exception
                If bIsNew Then
                    MsgBox("Unable to create database: " + ex.Message, MsgBoxStyle.OkOnly, Application.ProductName)
                Else
                    MsgBox("Error upgrading database: " + ex.Message, MsgBoxStyle.OkOnly, Application.ProductName)
                End If
            End Try

        Catch ex As Exception
            MsgBox("Error loading resource: " + ex.Message, MsgBoxStyle.OkOnly, Application.ProductName)
        End Try

        ' The config entry records only the outcome of the schema-and-data step, as uppercase
        ' "TRUE" or "FALSE". It is written before the two fixed upgrades below, so their result is
        ' not reflected in it.
        oConfig = New Config(ConfigurationSettings.AppSettings("DataPath"), Application.ProductName)
        oConfig.WriteConfigFile("Update", "Upgrade", bComplete.ToString.ToUpper)

        ' Both fixed upgrades run on every call, Central first, even when the earlier step failed;
        ' either one returning False turns the overall result False.
        If Not UpgradeCentralDb() Then bComplete = False
        If Not UpgradeP11Ddb() Then bComplete = False

        Return bComplete
    End Function

    ''' <summary>
    ''' Applies fixed column, row and table changes to p11d.mdb in the DataPath folder. It uses two
    ''' connections to the same file: a late-bound ADODB connection behind an ADOX catalog, used
    ''' only to test which tables and columns exist, and an OLE DB connection that runs the Jet SQL.
    ''' If any statement throws, it shows a message and returns False, and the statements already
    ''' run stay applied.
    ''' </summary>
    Private Function UpgradeP11Ddb() As Boolean
        Dim bSuccess As Boolean
        Dim objAccessConn As OleDbConnection 'allows upgrade of p11d table
        Dim odcCommand As New OleDbCommand
        Dim dr1 As OleDbDataReader
        bSuccess = True

        '*** ver 1.1 begin
        '*** add DateOfBirth to P11d table
        Dim oCat1 As New CatalogClass
        Dim oTable1 As New TableClass
        Dim cnc1 As Object

        Try

            ' This guard tests the file passed to DoUpgrade, while both connections below open
            ' p11d.mdb under DataPath. When that file is absent nothing is done and True is
            ' returned.
            If System.IO.File.Exists(strDBName) Then
                cnc1 = CreateObject("ADODB.Connection")
                Call cnc1.Open("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" + ConfigurationSettings.AppSettings("DataPath") + "p11d.mdb")
                oCat1.ActiveConnection = cnc1

                objAccessConn = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" + ConfigurationSettings.AppSettings("DataPath") + "p11d.mdb")
                If objAccessConn.State <> ConnectionState.Open Then objAccessConn.Open()
                odcCommand.Connection = objAccessConn
                odcCommand.CommandType = CommandType.Text
                ' Each ADD COLUMN is guarded by ColumnExists, so a rerun does not try to add a
                ' column twice, which Jet would reject.
                If TableExists(oCat1, "P11d") Then

                    'DateOfBirth
                    If Not ColumnExists(oCat1.Tables("P11d"), "DateOfBirth") Then
                        odcCommand.CommandText = "ALTER TABLE P11d ADD COLUMN DateOfBirth TEXT(10)"
                        odcCommand.ExecuteNonQuery()
                    Else
                        ' When the column already exists it is re-typed to TEXT(10), so a column
                        ' made with another type or length ends up matching a freshly added one.
                        odcCommand.CommandText = "ALTER TABLE P11d ALTER DateOfBirth TEXT(10)"
                        odcCommand.ExecuteNonQuery()
                    End If

                    'Gender
                    If Not ColumnExists(oCat1.Tables("P11d"), "Gender") Then
                        odcCommand.CommandText = "ALTER TABLE P11d ADD COLUMN Gender TEXT(1)"
                        odcCommand.ExecuteNonQuery()
                    End If

                    'DateOfBirth
                    If Not ColumnExists(oCat1.Tables("P46Cars"), "DateOfBirth") Then
                        odcCommand.CommandText = "ALTER TABLE P46Cars ADD COLUMN DateOfBirth TEXT(10)"
                        odcCommand.ExecuteNonQuery()
                    End If

                    'Gender
                    If Not ColumnExists(oCat1.Tables("P46Cars"), "Gender") Then
                        ' Gender here is a number defaulting to 0, unlike the one-character text
                        ' Gender added to P11d and P9d.
                        odcCommand.CommandText = "ALTER TABLE P46Cars ADD COLUMN Gender LONG DEFAULT 0"
                        odcCommand.ExecuteNonQuery()
                    End If

                    'ProvidedModel
                    If Not ColumnExists(oCat1.Tables("P46Cars"), "ProvidedModel") Then
                        odcCommand.CommandText = "ALTER TABLE P46Cars ADD COLUMN ProvidedModel TEXT(50)"
                        odcCommand.ExecuteNonQuery()
                    End If
                    If Not ColumnExists(oCat1.Tables("P11d"), "VansFuelCharge") Then
                        odcCommand.CommandText = "ALTER TABLE [P11d] ADD COLUMN [VansFuelCharge] CURRENCY DEFAULT 0"
                        odcCommand.ExecuteNonQuery()
                    End If

                    If Not ColumnExists(oCat1.Tables("General"), "FuelCharge") Then
                        odcCommand.CommandText = "ALTER TABLE [General] ADD COLUMN [FuelCharge] CURRENCY DEFAULT 0"
                        odcCommand.ExecuteNonQuery()
                    End If

                    'DateOfBirth
                    If Not ColumnExists(oCat1.Tables("P9d"), "DateOfBirth") Then
                        odcCommand.CommandText = "ALTER TABLE P9d ADD COLUMN DateOfBirth TEXT(10)"
                        odcCommand.ExecuteNonQuery()
                    Else
                        odcCommand.CommandText = "ALTER TABLE P9d ALTER DateOfBirth TEXT(10)"
                        odcCommand.ExecuteNonQuery()
                    End If

                    'Gender
                    If Not ColumnExists(oCat1.Tables("P9d"), "Gender") Then
                        odcCommand.CommandText = "ALTER TABLE P9d ADD COLUMN Gender TEXT(1)"
                        odcCommand.ExecuteNonQuery()
                    End If
                End If

                If TableExists(oCat1, "WS1") Then
                    'Address
                    odcCommand.CommandText = "ALTER TABLE WS1 ALTER Address TEXT(150)"
                    odcCommand.ExecuteNonQuery()

                    If Not ColumnExists(oCat1.Tables("WS1"), "EESurname") Then
                        odcCommand.CommandText = "ALTER TABLE WS1 ADD COLUMN EESurname TEXT(30)"
                        odcCommand.ExecuteNonQuery()
                    End If

                    If Not ColumnExists(oCat1.Tables("WS1"), "EEForename") Then
                        odcCommand.CommandText = "ALTER TABLE WS1 ADD COLUMN EEForename TEXT(30)"
                        odcCommand.ExecuteNonQuery()
                    End If
                End If

                If TableExists(oCat1, "WS2") Then
                    If Not ColumnExists(oCat1.Tables("WS2"), "EESurname") Then
                        odcCommand.CommandText = "ALTER TABLE WS2 ADD COLUMN EESurname TEXT(30)"
                        odcCommand.ExecuteNonQuery()
                    End If

                    If Not ColumnExists(oCat1.Tables("WS2"), "EEForename") Then
                        odcCommand.CommandText = "ALTER TABLE WS2 ADD COLUMN EEForename TEXT(30)"
                        odcCommand.ExecuteNonQuery()
                    End If

                    If Not ColumnExists(oCat1.Tables("WS2"), "5ccN") Then
                        odcCommand.CommandText = "ALTER TABLE WS2 ADD COLUMN 5ccN CURRENCY DEFAULT 0"
                        odcCommand.ExecuteNonQuery()
                    End If
                End If

                If TableExists(oCat1, "WS4") Then
                    If Not ColumnExists(oCat1.Tables("WS4"), "EESurname") Then
                        odcCommand.CommandText = "ALTER TABLE WS4 ADD COLUMN EESurname TEXT(30)"
                        odcCommand.ExecuteNonQuery()
                    End If

                    If Not ColumnExists(oCat1.Tables("WS4"), "EEForename") Then
                        odcCommand.CommandText = "ALTER TABLE WS4 ADD COLUMN EEForename TEXT(30)"
                        odcCommand.ExecuteNonQuery()
                    End If
                End If

                If TableExists(oCat1, "WS5") Then
                    If Not ColumnExists(oCat1.Tables("WS5"), "EESurname") Then
                        odcCommand.CommandText = "ALTER TABLE WS5 ADD COLUMN EESurname TEXT(30)"
                        odcCommand.ExecuteNonQuery()
                    End If

                    If Not ColumnExists(oCat1.Tables("WS5"), "EEForename") Then
                        odcCommand.CommandText = "ALTER TABLE WS5 ADD COLUMN EEForename TEXT(30)"
                        odcCommand.ExecuteNonQuery()
                    End If
                End If

                If TableExists(oCat1, "WS6") Then
                    If Not ColumnExists(oCat1.Tables("WS6"), "EESurname") Then
                        odcCommand.CommandText = "ALTER TABLE WS6 ADD COLUMN EESurname TEXT(30)"
                        odcCommand.ExecuteNonQuery()
                    End If

                    If Not ColumnExists(oCat1.Tables("WS6"), "EEForename") Then
                        odcCommand.CommandText = "ALTER TABLE WS6 ADD COLUMN EEForename TEXT(30)"
                        odcCommand.ExecuteNonQuery()
                    End If
                End If
                '*** ver 1.1 end

                If TableExists(oCat1, "BenefitDescription") Then
                    'Other Expense
                    odcCommand.CommandText = "SELECT COUNT(*) FROM BenefitDescription WHERE ID = 26"
                    ' Seed rows follow a count-then-insert pattern, and only a count of zero
                    ' inserts, so reruns add nothing. The reader is closed before the same command
                    ' is reused for the INSERT because its connection stays busy while a reader is
                    ' open.
                    dr1 = odcCommand.ExecuteReader
                    If dr1.Read Then
                        If dr1.Item(0) = 0 Then
                            dr1.Close()
                            odcCommand.CommandText = "INSERT INTO BenefitDescription (ID, Description) VALUES (26, 'Other Expense')"
                            odcCommand.ExecuteNonQuery()
                        End If
                    End If
                    dr1.Close()
                End If

                ' Rows are matched on DateFrom, and Jet reads the #..# literals month first. Each
                ' period is inserted if absent. For some periods an unconditional UPDATE then
                ' forces the final rate, so an existing row carrying an earlier figure is
                ' corrected too.
                If TableExists(oCat1, "InterestRate") Then
                    'Add 6.25% rate for 2007 1st quarter
                    odcCommand.CommandText = "SELECT COUNT(*) FROM InterestRate WHERE DateFrom = #04/06/2007#"
                    dr1 = odcCommand.ExecuteReader
                    If dr1.Read Then
                        If dr1.Item(0) = 0 Then
                            dr1.Close()
                            ' Each period runs for a year, with DateTo one day before the next
                            ' period's DateFrom.
                            odcCommand.CommandText = "INSERT INTO InterestRate (InterestRate, DateFrom, DateTo) VALUES (6.25,#04/06/2007#,#04/05/2008#)"
                            odcCommand.ExecuteNonQuery()
                        End If
                    End If
                    dr1.Close()

                    'Add 6.10% rate for 2008 1st quarter
                    odcCommand.CommandText = "SELECT COUNT(*) FROM InterestRate WHERE DateFrom = #04/06/2008#"
                    dr1 = odcCommand.ExecuteReader
                    If dr1.Read Then
                        If dr1.Item(0) = 0 Then
                            dr1.Close()
                            odcCommand.CommandText = "INSERT INTO InterestRate (InterestRate, DateFrom, DateTo) VALUES (6.10,#04/06/2008#,#04/05/2009#)"
                            odcCommand.ExecuteNonQuery()
                        End If
                    End If
                    dr1.Close()

                    'Update the 2008 1st quarter rate to 6.10% (it may have been added at 6.25% by Client Agent 1.0.3)
                    odcCommand.CommandText = "UPDATE InterestRate SET InterestRate = 6.10 WHERE DateFrom = #04/06/2008#"
                    ' Runs whether the row was just inserted or already existed; after a fresh
                    ' insert with the same rate it changes nothing.
                    odcCommand.ExecuteNonQuery()
                    dr1.Close()


                    'Add 4.75% rate for 2009 1st quarter
                    odcCommand.CommandText = "SELECT COUNT(*) FROM InterestRate WHERE DateFrom = #04/06/2009#"
                    dr1 = odcCommand.ExecuteReader
                    If dr1.Read Then
                        If dr1.Item(0) = 0 Then
                            dr1.Close()
                            odcCommand.CommandText = "INSERT INTO InterestRate (InterestRate, DateFrom, DateTo) VALUES (4.75,#04/06/2009#,#04/05/2010#)"
                            odcCommand.ExecuteNonQuery()
                        End If
                    End If
                    dr1.Close()

                    'Update the 2009 1st quarter rate to 4.75% (it may have been added at 6.10 by Client Agent 1.1)
                    odcCommand.CommandText = "UPDATE InterestRate SET InterestRate = 4.75 WHERE DateFrom = #04/06/2009#"
                    odcCommand.ExecuteNonQuery()
                    dr1.Close()


                    'Add 4.75% rate for 2010 1st quarter
                    odcCommand.CommandText = "SELECT COUNT(*) FROM InterestRate WHERE DateFrom = #04/06/2010#"
                    dr1 = odcCommand.ExecuteReader
                    If dr1.Read Then
                        If dr1.Item(0) = 0 Then
                            dr1.Close()
                            odcCommand.CommandText = "INSERT INTO InterestRate (InterestRate, DateFrom, DateTo) VALUES (4.75,#04/06/2010#,#04/05/2011#)"
                            odcCommand.ExecuteNonQuery()
                        End If
                    End If
                    dr1.Close()

                    'Update the 2010 1st quarter rate to 4% (it may have been added at 4.75 by Client Agent 1.1.0.7)
                    odcCommand.CommandText = "UPDATE InterestRate SET InterestRate = 4.00 WHERE DateFrom = #04/06/2010#"
                    ' Worked example: the INSERT above writes 4.75 for this period and this UPDATE
                    ' then sets 4.00, so new and existing rows both end at 4.00.
                    odcCommand.ExecuteNonQuery()
                    dr1.Close()

                    'Add 4% rate for 2011 1st quarter
                    odcCommand.CommandText = "SELECT COUNT(*) FROM InterestRate WHERE DateFrom = #04/06/2011#"
                    dr1 = odcCommand.ExecuteReader
                    If dr1.Read Then
                        If dr1.Item(0) = 0 Then
                            dr1.Close()
                            odcCommand.CommandText = "INSERT INTO InterestRate (InterestRate, DateFrom, DateTo) VALUES (4.0,#04/06/2011#,#04/05/2012#)"
                            odcCommand.ExecuteNonQuery()
                        End If
                    End If
                    dr1.Close()

                    'Extend the DateTo of the last row of InterestRate from 5 April 2012 to 5 April 2013
                    odcCommand.CommandText = "UPDATE InterestRate SET DateTo = #04/05/2013# WHERE DateTo = #04/05/2012#"
                    ' Moves the end of the period that closes on the older date to the later one.
                    ' After the first run no row matches, so repeats change nothing.
                    odcCommand.ExecuteNonQuery()
                End If

                If TableExists(oCat1, "Mileage") Then
                    'Add S232Claim
                    If Not ColumnExists(oCat1.Tables("Mileage"), "S232Claim") Then
                        odcCommand.CommandText = "ALTER TABLE Mileage ADD COLUMN S232Claim YESNO"
                        odcCommand.ExecuteNonQuery()
                    End If
                End If

                If TableExists(oCat1, "TaxRates") Then
                    'Class_1a_NIC_2012
                    odcCommand.CommandText = "SELECT COUNT(*) FROM TaxRates WHERE TaxRate = 'Class_1a_NIC_2012'"
                    dr1 = odcCommand.ExecuteReader
                    If dr1.Read Then
                        If dr1.Item(0) = 0 Then
                            dr1.Close()
                            ' Inserts the rate only when no row of that name exists; an existing
                            ' row keeps its stored rate.
                            odcCommand.CommandText = "INSERT INTO TaxRates (TaxRate, Rate) VALUES ('Class_1a_NIC_2012',13.8)"
                            odcCommand.ExecuteNonQuery()
                        End If
                    End If
                    dr1.Close()
                End If

                ' Created only when missing, so existing rows are kept. The SQL makes ClientID the
                ' primary key through a named constraint.
                If Not TableExists(oCat1, "MileageRates") Then
                    'if table does not exists then create it ...
                    odcCommand.CommandText = "CREATE TABLE MileageRates (ClientID INTEGER CONSTRAINT FKMileageClientId PRIMARY KEY, CVBelow INTEGER, CVAbove INTEGER, MCBelow INTEGER, MCAbove INTEGER, CYBelow INTEGER, CYAbove INTEGER, TaxYear INTEGER)"
                    odcCommand.ExecuteNonQuery()
                End If

                ' This table, keyed on S232ClaimID, is separate from the S232Claim yes/no column
                ' added to Mileage above.
                If Not TableExists(oCat1, "S232Claim") Then
                    'if table does not exists then create it ...
                    odcCommand.CommandText = "CREATE TABLE S232Claim (S232ClaimID INTEGER CONSTRAINT FKS232ClaimClaimID PRIMARY KEY, ClientId INTEGER, ClientName CHAR(255), ClientAddress CHAR(255), NINO CHAR(10), EmployerName CHAR(255), PAYERef CHAR(255), TAXYEAR INTEGER)"
                    odcCommand.ExecuteNonQuery()
                End If

            End If
        Catch ex As Exception
            ' On any failure the user is told and False is returned; the Finally closes whichever
            ' connections were created.
            MessageBox.Show("Cannot update P11Ddb: " & ex.Message, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            bSuccess = False
        Finally
            If objAccessConn IsNot Nothing Then objAccessConn.Close()
            ' State 0 is ADO's closed state, so Close is called only on an open connection.
            If cnc1 IsNot Nothing AndAlso cnc1.State <> 0 Then cnc1.Close()
        End Try

        Return bSuccess
    End Function

    ''' <summary>
    ''' Follows the UpgradeP11Ddb pattern on Centraldb.mdb under DataPath: an ADOX catalog over an
    ''' ADODB connection answers the existence checks, and an OLE DB command runs the ALTERs. It
    ''' returns False after a message box if any statement fails, and True when the guard file is
    ''' absent.
    ''' </summary>
    Private Function UpgradeCentralDb() As Boolean
        Dim bSuccess As Boolean
        Dim odcConnection As OleDbConnection 'allows upgrade of ClientData table
        Dim odcCommand As New OleDbCommand
        bSuccess = True

        '*** ver 1.1 begin
        '*** increase PMWDataFile char number
        Dim oTable1 As New CatalogClass
        Dim cnc1 As Object

        Try

            If System.IO.File.Exists(strDBName) Then
                cnc1 = CreateObject("ADODB.Connection")
                Call cnc1.Open("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" + ConfigurationSettings.AppSettings("DataPath") + "Centraldb.mdb")
                oTable1.ActiveConnection = cnc1

                odcConnection = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" + ConfigurationSettings.AppSettings("DataPath") + "Centraldb.mdb")
                If odcConnection.State <> ConnectionState.Open Then odcConnection.Open()
                If TableExists(oTable1, "ClientData") Then
                    odcCommand.Connection = odcConnection
                    odcCommand.CommandType = CommandType.Text
                    'PMWDataFile
                    If Not ColumnExists(oTable1.Tables("ClientData"), "PMWDataFile") Then
                        odcCommand.CommandText = "ALTER TABLE ClientData ADD COLUMN PMWDataFile TEXT(50)"
                        odcCommand.ExecuteNonQuery()
                    Else
                        odcCommand.CommandText = "ALTER TABLE ClientData ALTER COLUMN PMWDataFile TEXT(100)"
                        odcCommand.ExecuteNonQuery()
                    End If
                    ' Runs on every call whenever ClientData exists.
                    odcCommand.CommandText = "ALTER TABLE ClientData ALTER WorkNumber Varchar(50)"
                    odcCommand.ExecuteNonQuery()
                End If
                '*** ver 1.1 end
                '*** licence table contains product passwords

                If TableExists(oTable1, "licence") Then
                    odcCommand.Connection = odcConnection
                    odcCommand.CommandType = CommandType.Text
                    If Not ColumnExists(oTable1.Tables("licence"), "ProductPW") Then
                        odcCommand.CommandText = "ALTER TABLE licence ADD COLUMN ProductPW TEXT(64)"
                        odcCommand.ExecuteNonQuery()
                    End If
                End If
                ' The connection is closed here and again in Finally; closing an already closed
                ' OleDbConnection does nothing.
                odcConnection.Close()
            End If
        Catch ex As Exception
            MsgBox("Cannot update CentralDb: " & ex.Message, MsgBoxStyle.OkOnly, Application.ProductName)
            bSuccess = False
        Finally
            If odcConnection IsNot Nothing Then odcConnection.Close()
            If cnc1 IsNot Nothing AndAlso cnc1.State <> 0 Then cnc1.Close()
        End Try

        Return bSuccess
    End Function

    ''' <summary>
    ''' Progress callback that makes the file at strDBName match dsDBData's schema. It creates the
    ''' file if absent, then for each DataSet table adds the table, any missing columns and any
    ''' missing primary-key columns through ADOX. It then calls FillDataBase and, when not
    ''' cancelled, records the version with SetVersion. Errors go to message boxes, and an exception
    ''' leaves bComplete unchanged.
    ''' </summary>
    Private Sub CreateDataBase(ByVal pgbInfo As ProgressBar, ByVal lblProgress As Label)
        Dim dcField As DataColumn
        Dim dtTable As DataTable
        Dim ocat As New ADOX.Catalog                         'Setup ADOX catalog to hold the tables to be created.
        Dim objColumn As Object                             'ADOX column object.
        Dim objPrimaryKey As ADOX.Key                      'ADOX Primary Key object.
        Dim objTable As Object                              'ADOX table object.
        Dim intTotalTables As Integer
        Dim strCol As String

        ' The bar counts DataSet tables here; FillDataBase later resets it to count the file's
        ' tables.
        intTotalTables = dsDBData.Tables.Count
        pgbInfo.Minimum = 0
        pgbInfo.Maximum = intTotalTables
        pgbInfo.Value = pgbInfo.Minimum
        pgbInfo.Text = "Creating XML"
        pgbInfo.Parent.Refresh()

        Try

            ' Catalog.Create makes a new empty Jet file and binds the catalog to it. An existing
            ' file is opened through a late-bound ADODB connection instead.
            If Not System.IO.File.Exists(strDBName) Then

                ocat.Create(PROVIDER + strDBName + ";")

            Else
                Dim cnc1 As Object
                cnc1 = CreateObject("ADODB.Connection")
                Call cnc1.Open(PROVIDER + strDBName + ";")
                ocat.ActiveConnection = cnc1

            End If

            lblProgress.Text = "Checking database"
            pgbInfo.Parent.Refresh() 'required

            For Each dtTable In dsDBData.Tables
                If Not bCancel Then
                    If Not bIsNew Then
                        lblProgress.Text = "Verifying: " + dtTable.TableName
                    Else
                        lblProgress.Text = "Creating: " + dtTable.TableName
                    End If

                    pgbInfo.Value += 1
                    pgbInfo.Parent.Refresh() 'required

                    ' A missing table is appended with no columns, which the loop below then adds.
                    ' A failed append stops the whole table loop, leaving later tables untouched.
                    If Not TableExists(ocat, dtTable.TableName) Then
                        objTable = CreateObject("ADOX.Table")
                        objTable.Name = dtTable.TableName
                        Try
                            ocat.Tables.Append(objTable)
                        Catch exCat As Exception
                            MsgBox("Adding table failed: " + exCat.ToString, MsgBoxStyle.OkOnly, Application.ProductName)
                            Exit For
                        End Try
                    End If

                    Try
                        For Each dcField In dtTable.Columns
                            If Not ColumnExists(ocat.Tables(dtTable.TableName), dcField.ColumnName) Then
                                objColumn = CreateObject("ADOX.Column")
                                strCol = dcField.ColumnName
                                ' Dots in DataSet column names become double underscores in the
                                ' file's column name.
                                strCol = strCol.Replace(".", "__")
                                With objColumn
                                    .Name = strCol
                                    .Type = GetDBType(dcField.DataType)
                                    ' MaxLength -1 means the DataSet sets no limit, so the
                                    ' provider's default size is kept. A string longer than 255
                                    ' becomes a long text column, since Jet text columns hold at
                                    ' most 255 characters; for example, MaxLength 500 gives
                                    ' adLongVarWChar with DefinedSize 500.
                                    If dcField.MaxLength <> -1 Then
                                        If .Type = ADOX.DataTypeEnum.adVarWChar And dcField.MaxLength > 255 Then
                                            .Type = ADOX.DataTypeEnum.adLongVarWChar
                                        End If
                                        .DefinedSize = dcField.MaxLength
                                    End If
                                    .ParentCatalog = ocat
                                    ' ParentCatalog must be set before provider-specific
                                    ' properties such as AutoIncrement can be used.
                                    If dcField.AutoIncrement = True Then .properties("AutoIncrement").value = True
                                End With

                                Try
                                    ' Nullable is set for columns that allow nulls, except Boolean
                                    ' and DateTime columns, which are created without it.
                                    If dcField.AllowDBNull AndAlso Not ((dcField.DataType Is Type.GetType("System.Boolean")) Or (dcField.DataType Is Type.GetType("System.DateTime"))) Then objColumn.Properties("Nullable").Value = True
                                    ocat.Tables.Item(dtTable.TableName).Columns.Append(objColumn, ADOX.DataTypeEnum.adVarWChar)
                                Catch exCol As Exception
                                    MsgBox("Adding column " + dcField.ColumnName + " into table " + dtTable.TableName + " failed: " + exCol.Message, MsgBoxStyle.OkOnly, Application.ProductName)
                                    objColumn.type = ADOX.DataTypeEnum.adBigInt
                                    Try
                                        ocat.Tables.Item(dtTable.TableName).Columns.Append(objColumn, ADOX.DataTypeEnum.adVarWChar)
                                    Catch ex As Exception
                                        MsgBox("Failed at second attempt to add column: " & ex.Message, MsgBoxStyle.OkOnly, Application.ProductName)
                                    End Try
                                    Exit For 'Break out of the loop.
                                End Try
                                objColumn = Nothing
                            End If
                        Next
                    Catch ex As Exception
                        MsgBox("Appending columns failed: " + ex.ToString, MsgBoxStyle.OkOnly, Application.ProductName)
                    End Try

                    ' Only key columns not already in some key of the table are collected. The key
                    ' named "PrimaryKey" is appended only if at least one was missing, so a table
                    ' whose key columns are all present is left alone.
                    If dtTable.PrimaryKey.Length > 0 Then
                        Dim bMissingKey As Boolean = False
                        objPrimaryKey = New ADOX.Key
                        objPrimaryKey.Name = "PrimaryKey"
                        objPrimaryKey.Type = ADOX.KeyTypeEnum.adKeyPrimary
                        For Each dcField In dtTable.PrimaryKey
                            If Not PrimaryKeyExists(ocat.Tables(dtTable.TableName), dcField.ColumnName) Then
                                objPrimaryKey.Columns.Append(dcField.ColumnName, ADOX.DataTypeEnum.adVarWChar)
                                bMissingKey = True
                            End If
                        Next
                        If bMissingKey Then
                            ocat.Tables.Item(dtTable.TableName).Keys.Append(objPrimaryKey, ADOX.KeyTypeEnum.adKeyPrimary)
                        End If
                    End If
                End If
            Next

            ' The catalog connection is closed before FillDataBase opens its own OLE DB connection
            ' to the same file.
            ocat.ActiveConnection.Close()
            FillDataBase(pgbInfo, lblProgress)
            ' Reaching this point without a cancel is what marks the run complete, and the version
            ' row is written only then.
            bComplete = (Not bCancel = True)
            If bComplete Then SetVersion()

        Catch ex As Exception
            MsgBox("Creating DB failed: " + ex.Message, MsgBoxStyle.OkOnly, Application.ProductName)
            ocat.ActiveConnection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Handles each user table in the file that also has rows in dsDBData: it reads the file's
    ''' current rows, merges them into the DataSet and writes the combined set back through a
    ''' command-built adapter. A table whose UPDATE or INSERT cannot be generated, for example one
    ''' without a primary key, is skipped silently. A failure in one table is reported and the loop
    ''' moves on.
    ''' </summary>
    Private Sub FillDataBase(ByVal pgbInfo As ProgressBar, ByVal lblProgress As Label)              'This finally fills the new database with the data definitions.
        Dim ocbBuilder As OleDbCommandBuilder
        Dim odaAdapter As OleDbDataAdapter
        Dim drRow As DataRow
        Dim dsData As DataSet
        Dim dtTables As DataTable
        Dim iTableCount As Integer
        Dim strSQL As String
        Dim strTable As String
        Dim strType As String
        Dim dtTempTable As DataTable
        Dim bError As Boolean

        Try
            dsData = New DataSet
            ' Connects to strDBName, the file CreateDataBase just shaped, not to the fixed
            ' DataPath files.
            cnData = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;Data Source=" + strDBName)
            dtTables = GetTables(cnData)
            iTableCount = dtTables.Rows.Count
            pgbInfo.Minimum = 0
            pgbInfo.Maximum = iTableCount
            pgbInfo.Value = pgbInfo.Minimum
            pgbInfo.Text = "Creating DataSet"
            pgbInfo.Parent.Refresh()

            For Each drRow In dtTables.Rows
                ' Schema row columns are read by ordinal. GetTables already restricts rows to type
                ' TABLE, so this test repeats that filter.
                strType = drRow(TABLE_NAME_TYPE)
                strTable = drRow(TABLE_NAME_INDEX)

                If Not bIsNew Then
                    lblProgress.Text = "Adding data to: " + strTable
                Else
                    lblProgress.Text = "Adding to: " + strTable
                End If

                pgbInfo.Value += 1
                pgbInfo.Parent.Refresh()

                If strType = "TABLE" Then
                    ' File tables with no matching DataSet table, or whose DataSet table has no
                    ' rows, are left as they are.
                    If dsDBData.Tables.Item(strTable) IsNot Nothing Then
                        If dsDBData.Tables(strTable).Rows.Count > 0 Then
                            SetMemoBlank(dsDBData.Tables.Item(strTable))

                            dtTempTable = New DataTable(strTable)

                            strSQL = "SELECT * FROM " + strTable
                            odaAdapter = New OleDbDataAdapter(strSQL, cnData)
                            ocbBuilder = New OleDbCommandBuilder(odaAdapter)
                            ' Bracket quoting lets the generated commands use table and column
                            ' names that are Jet keywords or contain spaces.
                            ocbBuilder.QuotePrefix = "["
                            ocbBuilder.QuoteSuffix = "]"
                            bError = False
                            Try
                                odaAdapter.UpdateCommand = ocbBuilder.GetUpdateCommand
                                odaAdapter.InsertCommand = ocbBuilder.GetInsertCommand
                            Catch exx As Exception
                                bError = True
                            End Try

                            If Not bError Then
                                Try
                                    ' GetTables left the connection closed, so it is reopened for
                                    ' each table and closed again in Finally.
                                    If cnData.State <> ConnectionState.Open Then cnData.Open()
                                    odaAdapter.Fill(dtTempTable)
                                    FillBlanks(dtTempTable)
                                    ' Merge matches rows by primary key. With preserveChanges
                                    ' True, the DataSet's pending values win over those just read
                                    ' from the file, and MissingSchemaAction.Add brings in any
                                    ' file columns the DataSet lacked.
                                    dsDBData.Merge(dtTempTable, True, MissingSchemaAction.Add)
                                    ' Runs on the merged DataSet table as well, whose column
                                    ' settings come from the XSD rather than from the file.
                                    FillBlanks(dsDBData.Tables(strTable))
                                    ' Tables with 100 or more columns are written only when
                                    ' creating a new file; on an upgrade they are merged in memory
                                    ' but not written back. Example: on an upgrade a 120-column
                                    ' table is not written, while a 40-column one is.
                                    If bIsNew Or dsDBData.Tables(strTable).Columns.Count < 100 Then odaAdapter.Update(dsDBData, strTable) 'Update the database data.
                                Catch exTable As Exception
                                    MsgBox("Unable to update dataset: " + strTable + vbNewLine + exTable.Message, MsgBoxStyle.OkOnly, Application.ProductName)
                                Finally
                                    cnData.Close()
                                End Try
                            End If
                        End If
                    End If
                End If
            Next
        Catch ex As Exception
            MsgBox("Unable to create connection: " + ex.Message, MsgBoxStyle.OkOnly, Application.ProductName)
        End Try
    End Sub

    ''' <summary>
    ''' Maps a column's CLR type to the ADOX type used when creating its column, by comparing full
    ''' type names. Types not listed fall through and return the enum's zero value.
    ''' </summary>
    Private Function GetDBType(ByVal DataType As System.Type) As ADOX.DataTypeEnum
        Dim strType = DataType.ToString
        Select Case strType
            Case Type.GetType("System.Boolean").ToString : Return ADOX.DataTypeEnum.adBoolean
            Case Type.GetType("System.Byte").ToString : Return ADOX.DataTypeEnum.adChar
            Case Type.GetType("System.Char").ToString : Return ADOX.DataTypeEnum.adChar
            Case Type.GetType("System.DateTime").ToString : Return ADOX.DataTypeEnum.adDate
            Case Type.GetType("System.Decimal").ToString : Return ADOX.DataTypeEnum.adCurrency
            Case Type.GetType("System.Double").ToString : Return ADOX.DataTypeEnum.adDouble
            Case Type.GetType("System.Int16").ToString : Return ADOX.DataTypeEnum.adSmallInt
            Case Type.GetType("System.Int32").ToString : Return ADOX.DataTypeEnum.adInteger
            Case Type.GetType("System.Int64").ToString : Return ADOX.DataTypeEnum.adInteger
            Case Type.GetType("System.SByte").ToString : Return ADOX.DataTypeEnum.adSingle
            Case Type.GetType("System.Single").ToString : Return ADOX.DataTypeEnum.adSingle
            Case Type.GetType("System.String").ToString : Return ADOX.DataTypeEnum.adVarWChar
            Case Type.GetType("System.TimeSpan").ToString : Return ADOX.DataTypeEnum.adDBTime
            Case Type.GetType("System.UInt16").ToString : Return ADOX.DataTypeEnum.adUnsignedSmallInt
            Case Type.GetType("System.UInt32").ToString : Return ADOX.DataTypeEnum.adUnsignedInt
            Case Type.GetType("System.UInt64").ToString : Return ADOX.DataTypeEnum.adUnsignedBigInt
        End Select
    End Function

    ''' <summary>
    ''' Linear scan of the catalog's tables for an exact name match; all the table existence checks
    ''' in this class rely on it.
    ''' </summary>
    Private Function TableExists(ByVal ocat As ADOX.Catalog, ByVal strTableName As String) As Boolean
        Dim tbl As ADOX.Table                      'ADOX Table object.
        For Each tbl In ocat.Tables
            If tbl.Name = strTableName Then
                Return (True)
            End If
        Next
        Return (False)
    End Function

    ''' <summary>
    ''' Linear scan of a table's columns by exact name. The catalog lookup that supplies oTable
    ''' throws if the table itself is absent.
    ''' </summary>
    Private Function ColumnExists(ByVal oTable As ADOX.Table, ByVal strColumnName As String) As Boolean
        Dim col As ADOX.Column                      'ADOX Column object.
        For Each col In oTable.Columns
            If col.Name = strColumnName Then
                Return (True)
            End If
        Next
        Return (False)
    End Function

    ''' <summary>
    ''' True when the column name appears in any key of the table, of any key type, not only the
    ''' primary key.
    ''' </summary>
    Private Function PrimaryKeyExists(ByVal oTable As ADOX.Table, ByVal strKeyName As String) As Boolean
        Dim jRef As Integer
        Dim key As ADOX.Key                      'ADOX Key object.

        For Each key In oTable.Keys
            For jRef = 0 To key.Columns.Count - 1
                If key.Columns.Item(jRef).Name = strKeyName Then
                    Return (True)
                End If
            Next
        Next

        Return (False)
    End Function

    ''' <summary>
    ''' Matches on the index's own name, not on the columns it covers.
    ''' </summary>
    Private Function IndexExists(ByVal oTable As ADOX.Table, ByVal strIndexName As String) As Boolean
        Dim idx As ADOX.Index                      'ADOX Index object.
        For Each idx In oTable.Indexes
            If idx.Name = strIndexName Then
                Return (True)
            End If
        Next
        Return (False)
    End Function

    ''' <summary>
    ''' Opens and closes conn itself, so the caller's connection is left closed. The restriction
    ''' array filters on table type only (catalog, schema and name are Nothing), which leaves out
    ''' views and system tables.
    ''' </summary>
    Private Function GetTables(ByVal conn As OleDbConnection) As DataTable
        conn.Open()
        Dim schemaTable As DataTable = conn.GetOleDbSchemaTable( _
                                       OleDbSchemaGuid.Tables, _
                                       New Object() {Nothing, Nothing, Nothing, "TABLE"})
        conn.Close()
        Return schemaTable
    End Function

    ''' <summary>
    ''' For string columns longer than 255 characters, the ones CreateDataBase creates as long text,
    ''' it replaces empty strings with a single space before writing. Null values stay null.
    ''' </summary>
    Private Sub SetMemoBlank(ByVal Data As DataTable)
        Dim dcBuilder As DataColumn
        Dim drRow As DataRow
        Dim bFound As Boolean = False

        For Each dcBuilder In Data.Columns
            If dcBuilder.DataType Is Type.GetType("System.String") And dcBuilder.MaxLength > 255 Then
                bFound = True
                For Each drRow In Data.Rows
                    If drRow(dcBuilder.ColumnName) IsNot DBNull.Value AndAlso drRow(dcBuilder.ColumnName) = "" Then
                        drRow(dcBuilder.ColumnName) = " "
                    End If
                Next drRow
            End If
        Next dcBuilder
    End Sub

    ''' <summary>
    ''' Replaces empty strings with a single space in every string column that disallows nulls, so
    ''' such columns are not written a zero-length value.
    ''' </summary>
    Private Sub FillBlanks(ByVal Data As DataTable)
        Dim dcBuilder As DataColumn
        Dim drRow As DataRow

        For Each dcBuilder In Data.Columns
            If dcBuilder.DataType Is Type.GetType("System.String") And dcBuilder.AllowDBNull = False Then
                For Each drRow In Data.Rows
                    If drRow(dcBuilder.ColumnName) = "" Then
                        drRow(dcBuilder.ColumnName) = " "
                    End If
                Next drRow
            End If
        Next dcBuilder
    End Sub

    ''' <summary>
    ''' Sets AllowDBNull to State on every string column, changing only those whose setting differs.
    ''' </summary>
    Private Sub SetAllowNull(ByVal Data As DataTable, ByVal State As Boolean)
        Dim dcBuilder As DataColumn

        For Each dcBuilder In Data.Columns
            If dcBuilder.DataType Is Type.GetType("System.String") And dcBuilder.AllowDBNull <> State Then
                dcBuilder.AllowDBNull = State
            End If
        Next dcBuilder
    End Sub

    ''' <summary>
    ''' Tests whether SourceTable can be merged into DestinationTable by merging copies inside a
    ''' scratch DataSet. Neither argument is changed, and any merge exception yields False.
    ''' </summary>
    Private Function CanMerge(ByVal SourceTable As DataTable, ByVal DestinationTable As DataTable) As Boolean
        Dim bMerge As Boolean = False
        Dim dsTest As New DataSet

        Try
            dsTest.Tables.Add(DestinationTable.Copy)
            dsTest.Merge(SourceTable.Copy)
            bMerge = True
        Catch ex As Exception
            'do nothing ignore errors
        End Try

        Return bMerge
    End Function
End Class
