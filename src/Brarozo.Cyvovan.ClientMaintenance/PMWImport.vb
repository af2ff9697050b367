' Lets the user pick one or more payroll data files, opens each through the Jet OLE DB provider
' into a DataSet, and copies its company, department and employee rows into a Business held by the
' shared Businesses list. ImportPAYEMASTERInfo stores the product, leaver cut-off, update mode and
' licence in fields. It then has GetDatabaseNames fill aDatabaseNames from a file dialog and runs
' ImportPMW as the progress form's callback. For each file, ImportPMW calls LoadPMWDataFile and
' IsPMWDatabase, then GetBusiness to choose or create the target Business, then LoadBusiness,
' which runs LoadDepartments before LoadEmployees. All of these read the Product field to choose
' between the Company/CompanyDepartments/Employees tables and the COM/DEP/EMP/EMP2 tables, and
' they share the connection, DataSet, progress controls and result flags held in fields, so they
' depend on being called in that order on one instance.
Imports System.Data.OleDb
Imports Brarozo.Cyvovan.Common.Common
Imports Brarozo.Cyvovan.Common.Common.Products
Imports Brarozo.Cyvovan.CCentralLicences

''' <summary>
''' Imports company, department and employee records from one or more data files into the business
''' list. The payroll products (Earnie, PayPac and both payroll editions) use the Company,
''' CompanyDepartments and Employees tables. PayeMaster and HR Manager use COM, DEP, EMP and EMP2.
''' Product decides which set every method reads.
''' </summary>
Public Class PMWImport

    ' CONSTANTS
    Const DATA_TABLE As String = "ClientData"
    Const DEPT_TABLE As String = "Departments"
    Const CLIENTDEPT_TABLE As String = "ClientDepartments"
    ''' <summary>
    ''' Table names of the COM/DEP/EMP/EMP2 set; EMP2 is read only for its EmpID and MEMO columns,
    ''' which give each employee's memo text.
    ''' </summary>
    Const EMP_TABLE As String = "EMP"
    Const EMP2_TABLE As String = "EMP2"
    Const COM_TABLE As String = "COM"
    Const DEP_TABLE As String = "DEP"
    ''' <summary>
    ''' Table names read when Product is one of the four payroll values; EmployeePayments is also
    ''' queried again in LoadEmployees for department history.
    ''' </summary>
    Const IPP_EMP_TABLE As String = "Employees"
    Const IPP_COM_TABLE As String = "Company"
    Const IPP_DEP_TABLE As String = "CompanyDepartments"
    Const IPP_EMP_PAYMENTS_TABLE As String = "EMPLOYEEPAYMENTS"
    Const BRAROZO_SALES_BUSINESS As String = "0800 000 0001"
    Const BRAROZO_SALES_ACCOUNTANT As String = "0800 000 0002"


    ''' <summary>
    ''' Owner of the progress form, refreshed once the import finishes.
    ''' </summary>
    Private m_Parent As Form
    ''' <summary>
    ''' Connection to the file being imported; LoadPMWDataFile replaces it for each file, and
    ''' IsPMWDatabase and LoadEmployees reuse it.
    ''' </summary>
    Private cnPMWData As OleDbConnection
    Private daCOM As OleDbDataAdapter
    Private daDEP As OleDbDataAdapter
    Private daEMP As OleDbDataAdapter
    Private daEMP2 As OleDbDataAdapter
    Private daEMPPAY As OleDbDataAdapter
    Private sSQL As String
    ''' <summary>
    ''' Tables of the current file, named after the source tables so that later methods can look
    ''' them up by the same constants.
    ''' </summary>
    Private dsPMWData As DataSet
    Private cBusinesses As Businesses
    ''' <summary>
    ''' Business the current file is written into; GetBusiness sets it and leaves it Nothing until a
    ''' match or a new business is chosen.
    ''' </summary>
    Private m_Business As Business
    ''' <summary>
    ''' True matches rows to existing businesses, departments and employees by their source ids;
    ''' False always creates new ones.
    ''' </summary>
    Private bUpdating As Boolean
    ''' <summary>
    ''' Set by GetBusiness when m_Business was newly created, so that ImportPMW takes a licence for
    ''' it after a successful load.
    ''' </summary>
    Private bNewBusiness As Boolean = False
    Private cLicence As CLicencing
    ''' <summary>
    ''' Outcome flags of the three load steps; LoadBusiness returns their And and calls cleanup when
    ''' any of them is False.
    ''' </summary>
    Private bImportBusiness As Boolean
    Private bImportEmployees As Boolean
    Private bImportDepartments As Boolean
    ''' <summary>
    ''' Paths chosen in the file dialog, which ImportPMW walks in that order.
    ''' </summary>
    Private aDatabaseNames As Array
    Private PMWDataFile As String
    Private pgbInfo As ProgressBar
    Private lblProgress As Label
    ''' <summary>
    ''' Chooses the table set and column names every method reads; it has to be set before
    ''' LoadPMWDataFile or IsPMWDatabase is called.
    ''' </summary>
    Private Product As Common.Common.Products
    ''' <summary>
    ''' Highest employee status imported; rows above it (above it plus 6 for the EMP table) are
    ''' skipped.
    ''' </summary>
    Private LeaverStatus As EmployeeStatus
    ' Files imported by the last ImportPMW run, which ImportPAYEMASTERInfo reports.
    Private iSuccess As Integer

    ''' <summary>
    ''' Keeps the owning form and the list that businesses are added to; nothing else is set until
    ''' ImportPAYEMASTERInfo runs.
    ''' </summary>
    Public Sub New(ByVal Parent As Form, ByVal AllBusinesses As Businesses)
        m_Parent = Parent
        cBusinesses = AllBusinesses
    End Sub

    ''' <summary>
    ''' Strips the folder from a path, so C:\Data\pay.mdb gives pay.mdb; this bare name is what
    ''' businesses are matched on and stored with.
    ''' </summary>
    Public Function GetDataFileName(ByVal strFileName As String) As String
        Dim finfo As New System.IO.FileInfo(strFileName)
        Return finfo.Name
    End Function

    ''' <summary>
    ''' Opens strFileName, fills dsPMWData with the tables of the current Product's set, then
    ''' returns IsPMWDatabase. Every exception, including those rethrown by the inner handlers, ends
    ''' in the outer Catch, so the caller gets False rather than an exception. strErrorMessage is
    ''' filled only for permission and file-lock errors and is otherwise empty, and ImportPMW uses
    ''' that to pick its message.
    ''' </summary>
    Public Function LoadPMWDataFile(ByRef strFileName As String, ByRef strErrorMessage As String) As Boolean
        Dim SystemFile As String
        ' Workgroup system database passed to the payroll connection; the trailing semicolon ends
        ' that attribute in the connection string.
        SystemFile = Environment.GetFolderPath(Environment.SpecialFolder.ProgramFiles) + "\BRAROZO P11D\System.mdw;"

        Cursor.Current = Cursors.WaitCursor
        strErrorMessage = ""
        Try
            If Product = Products.Earnie Or Product = Products.PayPac Or Product = Products.BrarozoPayroll Or Product = Products.BrarozoBureauPayroll Then
                Try
                    ' open the PMW itself

                    'Read as normal database structure with new version 12 drivers..
                    cnPMWData = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" + strFileName + ";Jet OLEDB:System Database=" + SystemFile + "User ID=<user id>;Password=<password>;")

                    ' A new DataSet for each file keeps a previous file's tables out of this one;
                    ' each Fill opens and closes the connection itself because it is closed here.
                    dsPMWData = New DataSet
                    daCOM = New OleDbDataAdapter("SELECT * FROM " & IPP_COM_TABLE, cnPMWData)
                    daDEP = New OleDbDataAdapter("SELECT * FROM " & IPP_DEP_TABLE, cnPMWData)
                    daEMP = New OleDbDataAdapter("SELECT * FROM " & IPP_EMP_TABLE, cnPMWData)
                    daEMPPAY = New OleDbDataAdapter("SELECT * FROM " & IPP_EMP_PAYMENTS_TABLE, cnPMWData)

                    daCOM.Fill(dsPMWData, IPP_COM_TABLE)
                    daDEP.Fill(dsPMWData, IPP_DEP_TABLE)
                    daEMP.Fill(dsPMWData, IPP_EMP_TABLE)
                    daEMPPAY.Fill(dsPMWData, IPP_EMP_PAYMENTS_TABLE)

                Catch ex As OleDbException
                    ' Permission and lock errors get a readable message for the caller; the
                    ' rethrow is caught by the outer handler, which turns it into a False result.
                    If ex.Message.IndexOf("you need permission to view its data") > 0 Then
                        strErrorMessage = "It may be in use by another program, or you do not have the correct permissions to view its data."
                        Throw
                    Else
                        If ex.Message.ToLower.IndexOf("could not lock file") > 0 Then
                            strErrorMessage = "It may be in use by another program, or you do not have the correct permissions to view its data."
                            Throw
                        Else
                            ' Other provider errors are shown as raw text here, and because
                            ' strErrorMessage stays empty, ImportPMW then also shows its generic
                            ' message.
                            MsgBox(ex.Message)
                            Throw
                        End If
                    End If
                End Try
            Else
                Try
                    ' open the PMW itself
                    cnPMWData = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;Data Source=" + strFileName + ";Jet OLEDB:Database Password=<password>")
                    dsPMWData = New DataSet
                    daCOM = New OleDbDataAdapter("SELECT * FROM " & COM_TABLE, cnPMWData)
                    daDEP = New OleDbDataAdapter("SELECT * FROM " & DEP_TABLE, cnPMWData)
                    daEMP = New OleDbDataAdapter("SELECT * FROM " & EMP_TABLE, cnPMWData)
                    ' Only the id and memo columns are loaded; LoadEmployees looks rows up by
                    ' EmpID to fill Employee.Memo.
                    daEMP2 = New OleDbDataAdapter("SELECT EmpID, [MEMO] FROM " & EMP2_TABLE, cnPMWData)

                    daCOM.Fill(dsPMWData, COM_TABLE)
                    daDEP.Fill(dsPMWData, DEP_TABLE)
                    daEMP.Fill(dsPMWData, EMP_TABLE)
                    daEMP2.Fill(dsPMWData, EMP2_TABLE)

                Catch ex As OleDbException
                    If ex.Message.IndexOf("you need permission to view its data") > 0 Then
                        strErrorMessage = "It may be in use by another program, or you do not have the correct permissions to view its data."
                        Throw
                    Else
                        ' Other errors are rethrown with no message set, so ImportPMW falls back
                        ' to its generic text about an unusable file.
                        If ex.Message.ToLower.IndexOf("could not lock file") >= 0 Then
                            strErrorMessage = "It may be in use by another program, or you do not have the correct permissions to view its data."
                            Throw
                        End If
                        Throw
                    End If
                End Try
            End If
            Return IsPMWDatabase()

        Catch ex As Exception
            Return False
        Finally
            ' Restores the cursor on every path, including the False return from the outer Catch.
            Cursor.Current = Cursors.Default
        End Try
    End Function

    ''' <summary>
    ''' Imports with the product fixed to a COM/DEP/EMP value and a leaver cut-off of
    ''' EmployeeStatus.Current.
    ''' </summary>
    Public Function ImportPAYEMASTERInfo(ByVal Licence As CLicencing, ByVal Updating As Boolean) As Boolean
        Return ImportPAYEMASTERInfo(Licence, Updating, Products.PayeMaster, EmployeeStatus.Current)
    End Function

    ''' <summary>
    ''' Stores the product, leaver cut-off, update mode and licence in fields before anything else,
    ''' because GetDatabaseNames, ImportPMW and everything ImportPMW calls read them from there.
    ''' Returns True only when files were picked and at least one of them imported; a cancelled
    ''' dialog returns False without showing the progress form.
    ''' </summary>
    Public Function ImportPAYEMASTERInfo(ByVal Licence As CLicencing, ByVal Updating As Boolean, ByVal ProductType As Products, ByVal EmployeeStatus As EmployeeStatus) As Boolean
        Dim bResult As Boolean = False
        Dim frmPMW As New Brarozo.Cyvovan.Common.frmProgress
        Product = ProductType
        LeaverStatus = EmployeeStatus
        bUpdating = Updating
        cLicence = Licence
        Try
            If GetDatabaseNames(Product) = True Then
                frmPMW.Text = "Checking Data file"
                frmPMW.btnCancel.Visible = False
                ' ImportPMW runs as the progress form's callback with its bar and label, and it
                ' resets iSuccess first, so the count read after this call covers only this run.
                frmPMW.ShowProgressBarWithCallback(m_Parent, New Brarozo.Cyvovan.Common.frmProgress.ProgressBarCallback(AddressOf ImportPMW))
                bResult = iSuccess > 0
            End If
            m_Parent.Refresh()
        Catch ex As Exception
            ' Any exception that escapes the dialog or the import is reported once here and gives
            ' False.
            MessageBox.Show("Getting database info failed.", "Data Import", MessageBoxButtons.OK, MessageBoxIcon.Error)
            bResult = False
        End Try
        Return bResult
    End Function

    ''' <summary>
    ''' Imports every chosen file in turn and counts successes in iSuccess. A file that cannot be
    ''' opened is reported and skipped. A business that fails to load stops the loop, so later files
    ''' are not imported. Businesses are saved once, after the loop, and only when at least one file
    ''' succeeded.
    ''' </summary>
    Public Sub ImportPMW(ByVal Progress As ProgressBar, ByVal ProgressLabel As Label)
        iSuccess = 0
        Dim sFile As String
        Dim sErrorMessage As String
        ' Caption used in window titles and messages; it stays PMW for the two COM/EMP products.
        Dim ProductTypeString As String = "PMW"

        sErrorMessage = ""
        pgbInfo = Progress
        lblProgress = ProgressLabel
        If Product = Products.Earnie Or Product = Products.PayPac Then
            ProductTypeString = Product.ToString
        ElseIf Product = Products.BrarozoPayroll Then
            ProductTypeString = "BRAROZO Payroll"
        ElseIf Product = Products.BrarozoBureauPayroll Then
            ProductTypeString = "BRAROZO Bureau Payroll"
        End If
        For Each sFile In aDatabaseNames
            ' Cleared for each file so that an earlier file's message is never shown for this one.
            sErrorMessage = ""
            If LoadPMWDataFile(sFile, sErrorMessage) Then
                pgbInfo.Parent.Text = ProductTypeString & " Import"
                lblProgress.Text = "Importing File: " & sFile
                pgbInfo.Parent.Refresh()
                If IsPMWDatabase() Then
                    ' False here means an empty company table, a declined prompt or the licence
                    ' limit; the file is skipped and the loop goes on.
                    If GetBusiness(sFile) Then
                        Cursor.Current = Cursors.WaitCursor
                        If LoadBusiness(sFile) Then
                            ' A licence is taken only for newly created businesses, and only after
                            ' their data loaded; reused businesses take none.
                            If bNewBusiness Then
                                cLicence.TakeLicence(m_Business.ClientId)
                            End If
                            Cursor.Current = Cursors.Default
                            iSuccess += 1
                        Else
                            Cursor.Current = Cursors.Default
                            MessageBox.Show("Unable to add business.", "Data Import", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            ' Stops importing the remaining files; businesses already imported in
                            ' this run still count and are saved below.
                            Exit For
                        End If
                    End If
                End If
            Else
                ' An empty message means an error other than permission or locking, or a file that
                ' failed the table check.
                If sErrorMessage = "" Then
                    MessageBox.Show("Unable to open file '" & sFile & "'" & Environment.NewLine & Environment.NewLine & _
                                    "It may be in use by another program or not a valid " & ProductTypeString & " database," & Environment.NewLine & _
                                    "please check and try importing again.", ProductTypeString & " Import", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Else
                    MessageBox.Show("Unable to open file '" & sFile & "'" & Environment.NewLine & Environment.NewLine & _
                                    sErrorMessage, ProductTypeString & " Import", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
            End If
        Next

        If iSuccess > 0 Then
            Cursor.Current = Cursors.WaitCursor
            lblProgress.Text = "Saving data..... please wait"
            pgbInfo.Parent.Refresh()
            cBusinesses.SaveBusinesses()
            Cursor.Current = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Parameterless form that uses a COM/EMP product's filter and folders.
    ''' </summary>
    Private Function GetDatabaseNames() As Boolean
        Return GetDatabaseNames(Products.PayeMaster)
    End Function

    ''' <summary>
    ''' Shows a multi-select open dialog filtered for the product's data files and stores the chosen
    ''' paths in aDatabaseNames. The initial folder is the first existing one of the product's
    ''' current default, its old default on the system drive and another product's folder, falling
    ''' back to a folder under Program Files. Returns False on cancel and leaves aDatabaseNames as
    ''' it was.
    ''' </summary>
    Private Function GetDatabaseNames(ByVal ProductType As Products) As Boolean
        Dim ofdFilename As New OpenFileDialog
        Dim strBrarozoDefaultPath As String
        Dim strOldDefault As String
        Dim strOtherProductDefault As String


        ' setup the dialog
        ofdFilename.Multiselect = True
        ofdFilename.AddExtension = True
        ofdFilename.CheckFileExists = True
        ofdFilename.CheckPathExists = True

        ' A product with no Case here, such as the bureau payroll value, leaves the filter empty
        ' and all three paths Nothing; Directory.Exists returns False for Nothing, so the dialog
        ' starts in the fallback folder.
        Select Case ProductType
            Case Is = Products.PayeMaster
                ofdFilename.Filter = "PAYE-Master Data (*.dta)|*.dta|All files (*.*)|*.*"
                strBrarozoDefaultPath = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\BRAROZO Software Ltd"
            Case Is = Products.HRManager
                ofdFilename.Filter = "HR Manager Data (*.dta)|*.dta|All files (*.*)|*.*"
                strBrarozoDefaultPath = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
            Case Is = Products.Earnie
                ofdFilename.Filter = "Earnie Data (*.mdb)|*.mdb|All files (*.*)|*.*"
                strBrarozoDefaultPath = Environment.GetFolderPath(Environment.SpecialFolder.ProgramFiles) & "\Earnie"
                strOldDefault = Environment.ExpandEnvironmentVariables("%SystemDrive%") & "\Earnie"
            Case Is = Products.PayPac
                ofdFilename.Filter = "BRAROZO Payroll Professional Data (*.mdb)|*.mdb|All files (*.*)|*.*"
                strBrarozoDefaultPath = Environment.GetFolderPath(Environment.SpecialFolder.ProgramFiles) & "\BRAROZO Software Ltd\BRAROZO Payroll"
                strOldDefault = Environment.ExpandEnvironmentVariables("%SystemDrive%") & "\BRAROZO Payroll"
                strOtherProductDefault = Environment.GetFolderPath(Environment.SpecialFolder.ProgramFiles) & "\Earnie"
            Case Is = Products.BrarozoPayroll
                ofdFilename.Filter = "BRAROZO Payroll Data (*.mdb)|*.mdb|All files (*.*)|*.*"
                strBrarozoDefaultPath = Environment.GetFolderPath(Environment.SpecialFolder.ProgramFiles) & "\BRAROZO Payroll"
                strOldDefault = Environment.ExpandEnvironmentVariables("%SystemDrive%") & "\BRAROZO Payroll"
        End Select

        ' check for the existence of the default dir and if it exists then use it
        If IO.Directory.Exists(strBrarozoDefaultPath) Then
            ofdFilename.InitialDirectory = strBrarozoDefaultPath
        ElseIf IO.Directory.Exists(strOldDefault) Then
            ofdFilename.InitialDirectory = strOldDefault
        ElseIf IO.Directory.Exists(strOtherProductDefault) Then
            ofdFilename.InitialDirectory = strOtherProductDefault
        Else
            ofdFilename.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.ProgramFiles) + "\BRAROZO P11D"
        End If
        ' Puts the process's current directory back after the dialog closes, so browsing elsewhere
        ' does not move relative paths for the rest of the program.
        ofdFilename.RestoreDirectory = True

        If ofdFilename.ShowDialog() = DialogResult.OK Then
            aDatabaseNames = ofdFilename.FileNames
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' Reads the Jet schema and returns True only if both the company table and the employee table
    ''' of the current Product's set are present, compared by exact, case-sensitive name. Opens the
    ''' connection if needed and closes it again; any error is shown and gives False.
    ''' </summary>
    Public Function IsPMWDatabase() As Boolean
        Dim bResult As Boolean = False
        Dim bComTablePresent As Object = False
        Dim bEMPTablePresent As Object = False
        Dim strEMPTable As String = EMP_TABLE
        Dim strCOMTable As String = COM_TABLE
        Dim row As DataRow
        Dim tblTable As DataTable

        ' The COM/EMP names are the defaults, and any other product switches to Company and
        ' Employees.
        If Product <> Products.HRManager And Product <> Products.PayeMaster Then
            strEMPTable = IPP_EMP_TABLE
            strCOMTable = IPP_COM_TABLE
        End If

        ' enumerate all objects of type "Table"
        Try
            If cnPMWData.State <> ConnectionState.Open Then
                cnPMWData.Open()
            End If
            ' The fourth restriction keeps only ordinary tables, leaving out views and system
            ' tables.
            tblTable = cnPMWData.GetOleDbSchemaTable(OleDbSchemaGuid.Tables, New Object() {Nothing, Nothing, Nothing, "TABLE"})
            For Each row In tblTable.Rows
                If row.Item("TABLE_NAME").ToString = strCOMTable Then
                    bComTablePresent = True
                End If
                If row.Item("TABLE_NAME").ToString = strEMPTable Then
                    bEMPTablePresent = True
                End If
            Next
            cnPMWData.Close()
            ' at the end, check that all the nedeed tables are present
            If bComTablePresent And bEMPTablePresent Then bResult = True
        Catch ex As Exception
            MessageBox.Show("An error occured whilst checking validity of database.", "Data Import", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Return bResult
    End Function

    ''' <summary>
    ''' Picks the Business the current file loads into and sets m_Business and bNewBusiness, passing
    ''' the first company row's name and the file's bare name to GetBusinessDataFileBusName. If
    ''' there is no match in update mode the user is asked whether to add it, and with no match
    ''' otherwise one is created at once. A match in update mode is reused, and a match otherwise
    ''' prompts whether to add a duplicate. Returns False when the user declines or the licence
    ''' limit blocks a new business.
    ''' </summary>
    Private Function GetBusiness(ByRef DataFile As String) As Boolean
        Dim bDialogResult As DialogResult
        Dim bContinue As Boolean = True
        Dim strFileName As String
        Dim Name As String
        Dim strCOMTable As String = COM_TABLE

        If Product <> Products.HRManager And Product <> Products.PayeMaster Then
            strCOMTable = IPP_COM_TABLE
        End If

        ' Reset first, so a business chosen for an earlier file is never carried into this one.
        m_Business = Nothing
        bNewBusiness = False

        ' Only the first company row names and matches the business, whichever table set is read.
        If dsPMWData.Tables.Item(strCOMTable).Rows.Count > 0 Then
            If Product = Products.Earnie Or Product = Products.PayPac Or Product = Products.BrarozoPayroll Or Product = Products.BrarozoBureauPayroll Then
                If Not dsPMWData.Tables(strCOMTable).Rows(0)("Name") Is DBNull.Value Then
                    Name = dsPMWData.Tables(strCOMTable).Rows(0)("Name")
                    strFileName = GetDataFileName(DataFile)
                    m_Business = cBusinesses.GetBusinessDataFileBusName(Name, strFileName)
                End If
            Else
                If Not dsPMWData.Tables(strCOMTable).Rows(0)("CoName") Is DBNull.Value Then
                    Name = dsPMWData.Tables(strCOMTable).Rows(0)("CoName")
                    strFileName = GetDataFileName(DataFile)
                    m_Business = cBusinesses.GetBusinessDataFileBusName(Name, strFileName)
                End If
            End If

            If m_Business Is Nothing Then
                If bUpdating Then
                    bDialogResult = MessageBox.Show("There is no business with the name '" & Name & "'" & Environment.NewLine & Environment.NewLine & _
                               "Do you want to insert this as a new business?", _
                               "Business Not Found", MessageBoxButtons.YesNo, MessageBoxIcon.Warning)
                    If bDialogResult = DialogResult.Yes Then
                        ' Licence headroom check: with PackageLimit1 10 and Used 10 the difference
                        ' is 0 and the business is refused; with Used 9 one more is allowed.
                        If (cLicence.PackageLimit1 - cLicence.Used) <= 0 Then
                            MessageBox.Show("Unable to register business for P11D, you have reached your package limit." & Environment.NewLine & Environment.NewLine & _
                                            "To add further businesses please contact BRAROZO Sales:" & Environment.NewLine & Environment.NewLine & _
                                            "Businesses" & Environment.NewLine & BRAROZO_SALES_BUSINESS & Environment.NewLine & Environment.NewLine & _
                                            "Accountants" & Environment.NewLine & BRAROZO_SALES_ACCOUNTANT, _
                                            "Package Limit Reached", MessageBoxButtons.OK, MessageBoxIcon.Error)

                            bContinue = False
                        Else
                            bNewBusiness = True
                            m_Business = cBusinesses.NewBusiness()
                        End If
                    Else
                        bContinue = False
                    End If
                Else
                    ' Outside update mode a missing business is created without a licence check
                    ' here; ImportPMW still takes a licence for it after loading.
                    bNewBusiness = True
                    m_Business = cBusinesses.NewBusiness()
                End If
            Else
                ' In update mode a matched business is reused as it is and takes no licence.
                If bUpdating = False Then
                    bDialogResult = MessageBox.Show("There is already a business with the name '" & Name & "'" & Environment.NewLine & Environment.NewLine & _
                                                    "Do you still want to add this business as a new one?", _
                                                    "Business Already Present", MessageBoxButtons.YesNo, MessageBoxIcon.Warning)
                    If bDialogResult <> DialogResult.Yes Then
                        bContinue = False
                    Else
                        If (cLicence.PackageLimit1 - cLicence.Used) <= 0 Then
                            MessageBox.Show("Unable to register business for P11D, you have reached your package limit." & Environment.NewLine & Environment.NewLine & _
                                            "To add further businesses please contact BRAROZO Sales:" & Environment.NewLine & Environment.NewLine & _
                                            "Businesses" & Environment.NewLine & BRAROZO_SALES_BUSINESS & Environment.NewLine & Environment.NewLine & _
                                            "Accountants" & Environment.NewLine & BRAROZO_SALES_ACCOUNTANT, _
                                            "Package Limit Reached", MessageBoxButtons.OK, MessageBoxIcon.Error)

                            bContinue = False
                        Else
                            m_Business = cBusinesses.NewBusiness()
                            bNewBusiness = True
                        End If
                    End If
                End If
            End If
        Else
            ' The file has no company row, so there is nothing to name or match a business by.
            MessageBox.Show("Unable to import as there is no information in the data file.", "Data Import", MessageBoxButtons.OK, MessageBoxIcon.Warning)

        End If
        Return bContinue
    End Function

    ''' <summary>
    ''' Copies each company row onto m_Business, then loads departments and employees into it. The
    ''' two loaders rethrow their errors, and the Catch here turns them into one message and a False
    ''' result. On any failure cBusinesses.Cleanup is called with the licence, and the result is
    ''' True only when all three steps succeeded.
    ''' </summary>
    Private Function LoadBusiness(ByVal strFileName As String) As Boolean
        Dim bTextCodeFormat As Boolean = False
        Dim row As DataRow

        ' All three flags start True; the loaders set their own flag again and clear it only on
        ' failure.
        bImportBusiness = True
        bImportEmployees = True
        bImportDepartments = True
        Try
            If Product = Products.Earnie Or Product = Products.PayPac Or Product = Products.BrarozoPayroll Or Product = Products.BrarozoBureauPayroll Then
                ' Every company row is written onto the same m_Business, so with several rows the
                ' last row's values remain.
                For Each row In dsPMWData.Tables(IPP_COM_TABLE).Rows
                    m_Business.BusName = GetData(row, "Name")
                    pgbInfo.Parent.Text = "Importing: " & m_Business.BusName
                    pgbInfo.Parent.Refresh()

                    ' Cut to at most 50 characters: a 60-character name keeps its first 50, and a
                    ' shorter one is unchanged apart from trailing spaces removed by TrimEnd.
                    m_Business.PMWDataFile = GetDataFileName(strFileName).PadRight(50).Substring(0, 50).TrimEnd
                    m_Business.Address = GetData(row, "Address1")
                    m_Business.Address &= vbNewLine & GetData(row, "Address2")
                    m_Business.Address &= vbNewLine & GetData(row, "Address3")
                    m_Business.Address &= vbNewLine & GetData(row, "Address4")
                    ' The fifth address line is stored as the postcode.
                    m_Business.Postcode = GetData(row, "Address5")
                    m_Business.Telephone = GetData(row, "IROSTelephone")
                    m_Business.Fax = ""
                    m_Business.Email = Convert.ToString(GetData(row, "IROSEMail")).padright(50).Substring(0, 50).TrimEnd
                    m_Business.Contact = GetData(row, "IROSSender")
                    m_Business.Memo = ""
                    m_Business.PAYEReference = GetData(row, "TaxEmployerRef")
                    m_Business.TaxDistrict = GetData(row, "TaxDistrictNo")
                    m_Business.AccountsOffice = GetData(row, "TaxAccountNumber")
                    ' When the character at index 18 of PreferencesString is "1", LoadEmployees
                    ' matches and numbers employees by EmployeeNo instead of EmployeeCode; a
                    ' string shorter than 19 characters throws and fails the load.
                    bTextCodeFormat = IIf(GetData(row, "PreferencesString").substring(18, 1) = "1", True, False)

                    ' Departments load before employees, whose department numbers are then
                    ' resolved through m_Business.Departments.
                    LoadDepartments()
                    LoadEmployees(bTextCodeFormat)
                    m_Business.Changed = True
                Next
            Else
                For Each row In dsPMWData.Tables(COM_TABLE).Rows
                    m_Business.BusName = GetData(row, "CoName")
                    pgbInfo.Parent.Text = "Importing: " & m_Business.BusName
                    pgbInfo.Parent.Refresh()

                    ' Unlike the payroll branch, the file name and email here are stored without
                    ' the 50-character cut.
                    m_Business.PMWDataFile = GetDataFileName(strFileName)
                    m_Business.Address = GetData(row, "CoAddr1")
                    m_Business.Address &= vbNewLine & GetData(row, "CoAddr2")
                    m_Business.Address &= vbNewLine & GetData(row, "CoAddr3")
                    m_Business.Address &= vbNewLine & GetData(row, "CoAddr4")
                    m_Business.Postcode = GetData(row, "CoPCode")
                    m_Business.Telephone = GetData(row, "FBIContactPhone")
                    m_Business.Fax = GetData(row, "FBIContactFax")
                    m_Business.Email = GetData(row, "FBIContactEMail")
                    m_Business.Contact = GetData(row, "FBIContactName")
                    m_Business.Memo = GetData(row, "Memo")
                    m_Business.PAYEReference = GetData(row, "CoTaxRef")
                    m_Business.TaxDistrict = GetData(row, "CoTaxDistrict")

                    LoadDepartments()
                    ' The COM/EMP set has no preference string, so employees are always matched by
                    ' EmpNo.
                    LoadEmployees()
                    m_Business.Changed = True
                Next
            End If
        Catch ex As Exception
            bImportBusiness = False
            MessageBox.Show("Unable to import data from datafile.", "Data Import Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        ' call the cleanup sub if we failed at some stage
        If bImportBusiness = False Or bImportEmployees = False Or bImportDepartments = False Then
            ' do the cleanup here
            cBusinesses.Cleanup(cLicence)
        End If

        ' return the thing
        Return bImportBusiness And bImportEmployees And bImportDepartments
    End Function

    ''' <summary>
    ''' Overload for the COM/EMP set, where the text-code choice does not apply.
    ''' </summary>
    Private Sub LoadEmployees()
        LoadEmployees(False)
    End Sub

    ''' <summary>
    ''' Creates or updates an Employee on m_Business for each row within the leaver cut-off and
    ''' advances the progress bar. In update mode an employee is matched by its source id through
    ''' GetPMWIdEmployee and created only when none matches; otherwise every row makes a new
    ''' employee. Errors clear bImportEmployees and are rethrown as a plain Exception with the same
    ''' message for LoadBusiness.
    ''' </summary>
    Private Sub LoadEmployees(ByVal TextCodeFormat As Boolean)
        Dim cDept As Department
        Dim cEmpl As Employee
        Dim row As DataRow
        Dim iDepartmentNumber As Integer

        ' database stuff here for dept
        Dim strDeptSQL As String
        Dim daEmployeePayments As OleDbDataAdapter
        Dim dtEmployeePayments As DataTable

        ' Payment history used by the payroll branch to find each employee's latest department;
        ' only that branch fills it.
        strDeptSQL = "SELECT PayrollDate, EmployeeNo, DepartmentNo FROM EmployeePayments"
        daEmployeePayments = New OleDbDataAdapter(strDeptSQL, cnPMWData)
        dtEmployeePayments = New DataTable

        bImportEmployees = True
        If Product = Products.Earnie Or Product = Products.PayPac Or Product = Products.BrarozoPayroll Or Product = Products.BrarozoBureauPayroll Then
            Try
                pgbInfo.Minimum = 0
                pgbInfo.Maximum = dsPMWData.Tables(IPP_EMP_TABLE).Rows.Count
                pgbInfo.Value = pgbInfo.Minimum
                lblProgress.Text = Product.ToString & " Import"
                pgbInfo.Parent.Refresh()
                daEmployeePayments.Fill(dtEmployeePayments)
                ' iterate thru the data
                For Each row In dsPMWData.Tables(IPP_EMP_TABLE).Rows
                    ' Rows whose ActiveStatus is above LeaverStatus are skipped but still advance
                    ' the progress bar, so the bar reaches its maximum.
                    If row.Item("ActiveStatus") <= LeaverStatus Then
                        If bUpdating Then
                            ' TextCodeFormat picks the identifying column, EmployeeNo when set and
                            ' EmployeeCode otherwise; the same column fills PMWClientId and
                            ' WorkNumber below, so a later update matches on it.
                            If TextCodeFormat Then
                                If Not row.Item("EmployeeNo") Is DBNull.Value Then
                                    cEmpl = m_Business.Employees.GetPMWIdEmployee(CInt(row.Item("EmployeeNo")))
                                    If cEmpl Is Nothing Then
                                        cEmpl = m_Business.NewEmployee()
                                    End If
                                End If
                            Else
                                If Not row.Item("EmployeeCode") Is DBNull.Value Then
                                    cEmpl = m_Business.Employees.GetPMWIdEmployee(CInt(row.Item("EmployeeCode")))
                                    If cEmpl Is Nothing Then
                                        cEmpl = m_Business.NewEmployee()
                                    End If
                                End If
                            End If
                        Else
                            cEmpl = m_Business.NewEmployee
                        End If
                        cEmpl.Changed = True

                        If row.Item("Forename1") Is DBNull.Value = False Then
                            cEmpl.FirstName = row.Item("Forename1")
                        End If
                        If row.Item("Surname") Is DBNull.Value = False Then
                            cEmpl.Surname = row.Item("Surname")
                        End If
                        If row.Item("Forename2") Is DBNull.Value = False Then
                            ' Keeps only the first non-blank character of the second forename: '
                            ' Anne' gives 'A', and an empty value gives a single space from
                            ' PadRight.
                            cEmpl.Inital = row.Item("Forename2").TrimStart.PadRight(1).Substring(0, 1)
                        End If
                        lblProgress.Text = "Importing: " & cEmpl.FirstName & " " & cEmpl.Surname
                        pgbInfo.Value += 1
                        pgbInfo.Parent.Refresh()

                        cEmpl.Title = GetData(row, "Title")
                        cEmpl.Address = GetData(row, "Address1")
                        cEmpl.Address &= vbNewLine & GetData(row, "Address2")
                        cEmpl.Address &= vbNewLine & GetData(row, "Address3")
                        cEmpl.Address &= vbNewLine & GetData(row, "Address4")
                        cEmpl.Postcode = GetData(row, "Address5")
                        cEmpl.Telephone = GetData(row, "PhoneNo")
                        cEmpl.DateOfBirth = GetPMWDate(row, "DOB")
                        cEmpl.Email = GetData(row, "EmailAddress")
                        ' As text, so that False (a woman) is not taken for Nothing (no value).
                        Select Case CStr(GetData(row, "Male"))
                            ' A null Male column leaves both Male and Female unset; the text True
                            ' sets Male and any other text sets Female.
                            Case Is = Nothing
                            Case Is = True
                                cEmpl.Male = True
                            Case Else
                                cEmpl.Female = True
                        End Select
                        cEmpl.Director = GetData(row, "CurrentDirector")
                        If TextCodeFormat Then
                            cEmpl.PMWClientId = GetData(row, "EmployeeNo")
                            cEmpl.WorkNumber = GetData(row, "EmployeeNo")
                        Else
                            cEmpl.PMWClientId = CInt(GetData(row, "EmployeeCode"))
                            cEmpl.WorkNumber = CInt(GetData(row, "EmployeeCode"))
                        End If
                        cEmpl.NINO = GetData(row, "NINo")
                        cEmpl.TaxCode = GetData(row, "CurrentTaxCode")
                        'Look for an entry in the employeepayments table this is a history so actually check the dept
                        'assigned to the employee on a particualar date
                        'hence get all and pick last one
                        Dim rowEmployeePayments() As DataRow
                        ' This employee's payment rows sorted by PayrollDate ascending, so the
                        ' last element is the most recent; two rows with different dates give the
                        ' later row's department.
                        rowEmployeePayments = dtEmployeePayments.Select("EmployeeNo = " & row("EmployeeNo"), "PayrollDate")
                        If rowEmployeePayments.GetUpperBound(0) <> -1 Then
                            iDepartmentNumber = rowEmployeePayments(rowEmployeePayments.GetUpperBound(0))("DepartmentNo")
                        Else
                            ' With no payment history, the department number on the employee row
                            ' is used instead.
                            iDepartmentNumber = GetData(row, "DepartmentNo")
                        End If
                        ' 0 means no department; otherwise the department is looked up and added
                        ' only when one is returned.
                        If iDepartmentNumber <> 0 Then
                            cDept = m_Business.Departments.GetDepartment(iDepartmentNumber, True)
                            If cDept Is Nothing = False Then
                                cEmpl.Departments.Add(cDept)
                            End If
                        End If
                    Else
                        pgbInfo.Value += 1
                        pgbInfo.Parent.Refresh()
                    End If
                Next
            Catch ex As Exception
                bImportEmployees = False
                Throw New Exception(ex.Message)
            End Try
        Else
            Try
                pgbInfo.Minimum = 0
                pgbInfo.Maximum = dsPMWData.Tables(EMP_TABLE).Rows.Count
                pgbInfo.Value = pgbInfo.Minimum
                lblProgress.Text = "PMW Import"
                pgbInfo.Parent.Refresh()
                ' iterate thru the data
                For Each row In dsPMWData.Tables(EMP_TABLE).Rows
                    ' Val reads leading digits, so blank or non-numeric LStatus counts as 0 and is
                    ' imported. The cut-off is LeaverStatus plus 6, so with LeaverStatus 1,
                    ' statuses up to 7 pass. Unlike the payroll branch, skipped rows do not
                    ' advance the progress bar.
                    If Val(row.Item("LStatus").ToString) <= (LeaverStatus + 6) Then
                        If bUpdating Then
                            If row.Item("EmpNo") Is DBNull.Value = False Then
                                cEmpl = m_Business.Employees.GetPMWIdEmployee(CInt(row.Item("EmpNo")))
                                If cEmpl Is Nothing Then
                                    cEmpl = m_Business.NewEmployee()
                                End If
                            End If
                        Else
                            cEmpl = m_Business.NewEmployee
                        End If
                        cEmpl.Changed = True

                        If row.Item("Forenames") Is DBNull.Value = False Then
                            ' shift the value to the right of the frist space into the inital.
                            ' if not then the inital is not set and the firstname is the name given
                            Dim strFirstName As String = row.Item("Forenames")
                            Dim strInital As String = ""
                            ' Splits at the first space only when it is not the first character
                            ' and something follows it: 'John Paul' gives 'John' and 'P', while
                            ' 'John ' and ' John' are kept whole with no initial.
                            If strFirstName.IndexOf(" ") > 0 And strFirstName.Length > strFirstName.IndexOf(" ") + 1 Then
                                strInital = strFirstName.Substring(strFirstName.IndexOf(" ") + 1, 1)
                                strFirstName = strFirstName.Substring(0, strFirstName.IndexOf(" "))
                            End If
                            cEmpl.FirstName = strFirstName
                            cEmpl.Inital = strInital
                        End If
                        If row.Item("Surname") Is DBNull.Value = False Then
                            cEmpl.Surname = row.Item("Surname")
                        End If
                        lblProgress.Text = "Importing: " & cEmpl.FirstName & " " & cEmpl.Surname
                        pgbInfo.Value += 1
                        pgbInfo.Parent.Refresh()

                        cEmpl.Title = GetData(row, "Title")
                        cEmpl.Address = GetData(row, "Addr1")
                        cEmpl.Address &= vbNewLine & GetData(row, "Addr2")
                        cEmpl.Address &= vbNewLine & GetData(row, "Addr3")
                        cEmpl.Address &= vbNewLine & GetData(row, "Addr4")
                        cEmpl.Postcode = GetData(row, "Pcode")
                        cEmpl.Telephone = GetData(row, "Tel")
                        cEmpl.DateOfBirth = GetPMWDate(row, "BDate")
                        cEmpl.Email = GetData(row, "EmailAddress")
                        Select Case GetData(row, "Sex")
                            Case Is = Nothing
                            Case Is = "M"
                                cEmpl.Male = True
                            Case Is = "F"
                                cEmpl.Female = True
                        End Select
                        cEmpl.Director = GetData(row, "Director")
                        ' EmpNo is both the id later updates match on and the key used to find
                        ' this employee's EMP2 memo row.
                        cEmpl.PMWClientId = GetData(row, "EmpNo")
                        cEmpl.WorkNumber = GetData(row, "EmpNo")
                        cEmpl.NINO = GetData(row, "NiNo")
                        cEmpl.TaxCode = GetData(row, "TaxCode")
                        ' memo
                        Dim rowEMP2 As DataRow = GetDataRow(dsPMWData.Tables(EMP2_TABLE), cEmpl.PMWClientId, "EmpID")
                        If Not rowEMP2 Is Nothing Then
                            cEmpl.Memo = GetData(rowEMP2, "Memo")
                        End If

                        ' A null DeptNo comes back from GetData as Nothing, which converts to 0
                        ' and so means no department.
                        iDepartmentNumber = GetData(row, "DeptNo")
                        If iDepartmentNumber <> 0 Then
                            cDept = m_Business.Departments.GetDepartment(iDepartmentNumber, True)
                            If cDept Is Nothing = False Then
                                cEmpl.Departments.Add(cDept)
                            End If
                        End If
                    End If
                Next
            Catch ex As Exception
                bImportEmployees = False
                Throw New Exception(ex.Message)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Creates or updates a Department on m_Business for each department row, storing its source id
    ''' in PMWId along with its name. In update mode a department is matched by that id and created
    ''' only when none matches; otherwise each row makes a new one. Errors clear bImportDepartments
    ''' and are rethrown for LoadBusiness.
    ''' </summary>
    Private Sub LoadDepartments()
        Dim cDept As Department
        Dim row As DataRow
        Dim strDeptName As String
        Dim id As Integer
        Dim bOK As Boolean

        If Product = Products.Earnie Or Product = Products.PayPac Or Product = Products.BrarozoPayroll Or Product = Products.BrarozoBureauPayroll Then
            pgbInfo.Minimum = 0
            pgbInfo.Maximum = dsPMWData.Tables(IPP_DEP_TABLE).Rows.Count
            pgbInfo.Value = pgbInfo.Minimum
            lblProgress.Text = Product.ToString & " Import"
            pgbInfo.Parent.Refresh()
            bImportDepartments = True
            Try
                ' process each row in the table and create new department
                For Each row In dsPMWData.Tables(IPP_DEP_TABLE).Rows
                    strDeptName = GetData(row, "DepartmentName")
                    If bUpdating Then
                        id = GetData(row, "DepartmentID")
                        If id <> 0 Then
                            cDept = m_Business.Departments.GetDepartmentPMWId(id)
                            If cDept Is Nothing Then
                                cDept = m_Business.NewDepartment()
                            End If
                        End If
                    Else
                        cDept = m_Business.NewDepartment()
                    End If
                    ' The label shows the department's name as it stands before this row's name is
                    ' assigned below.
                    lblProgress.Text = "Importing Department: " & cDept.DepartmentName
                    pgbInfo.Value += 1
                    pgbInfo.Parent.Refresh()
                    cDept.PMWId = GetData(row, "DepartmentID")
                    cDept.DepartmentName = GetData(row, "DepartmentName")
                Next
            Catch ex As Exception
                bImportDepartments = False
                Throw New Exception(ex.Message)
            End Try
        Else
            pgbInfo.Minimum = 0
            pgbInfo.Maximum = dsPMWData.Tables(DEP_TABLE).Rows.Count
            pgbInfo.Value = pgbInfo.Minimum
            lblProgress.Text = "PMW Import"
            pgbInfo.Parent.Refresh()

            bImportDepartments = True
            Try
                ' process each row in the table and create new department
                For Each row In dsPMWData.Tables(DEP_TABLE).Rows
                    strDeptName = GetData(row, "DeptName")
                    ' A null name is still imported; names equal to UNUSED or COMPANY TOTALS in
                    ' any letter case are skipped and do not advance the progress bar.
                    If strDeptName Is Nothing Then
                        bOK = True
                    Else
                        If strDeptName.ToUpper = "UNUSED" Then
                            bOK = False
                        ElseIf strDeptName.ToUpper = "COMPANY TOTALS" Then
                            bOK = False
                        Else
                            bOK = True

                        End If
                    End If
                    If bOK Then
                        If bUpdating Then
                            id = GetData(row, "DeptNo")
                            If id <> 0 Then
                                cDept = m_Business.Departments.GetDepartmentPMWId(id)
                                If cDept Is Nothing Then
                                    cDept = m_Business.NewDepartment()
                                End If
                            End If
                        Else
                            cDept = m_Business.NewDepartment()
                        End If
                        lblProgress.Text = "Importing Department: " & cDept.DepartmentName
                        pgbInfo.Value += 1
                        pgbInfo.Parent.Refresh()
                        cDept.PMWId = GetData(row, "DeptNo")
                        cDept.DepartmentName = GetData(row, "DeptName")
                    End If
                Next
            Catch ex As Exception
                bImportDepartments = False
                Throw New Exception(ex.Message)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Returns the first row whose IdName column equals Id, or Nothing when none does; For Each
    ''' leaves datrow on the last row when nothing matched, hence the reset.
    ''' </summary>
    Private Function GetDataRow(ByVal Table As DataTable, ByVal Id As Integer, ByVal IdName As String) As DataRow
        Dim bFound As Boolean = False
        Dim datrow As DataRow

        For Each datrow In Table.Rows
            If datrow(IdName) = Id Then
                bFound = True
                Exit For
            End If
        Next

        If bFound = False Then datrow = Nothing

        Return datrow

    End Function

    ''' <summary>
    ''' Returns the column's value, or Nothing when it is DBNull. An exception whose message
    ''' contains the column name, as when the column is missing, is swallowed and also yields
    ''' Nothing, so columns absent from one table set can be read harmlessly; any other exception is
    ''' rethrown as a plain Exception with the same message.
    ''' </summary>
    Private Function GetData(ByVal dr As DataRow, ByVal Item As String) As Object
        Dim result As Object

        Try
            If dr.Item(Item) Is DBNull.Value = False Then
                result = dr.Item(Item)
            End If
        Catch ex As Exception
            ' if we get an error here and the error is because theitem is inavlid then throw an error else ingore it
            If ex.Message.IndexOf(Item) = -1 Then
                Throw New Exception(ex.Message)
            End If
        End Try

        Return result

    End Function

    ''' <summary>
    ''' Reads a date column; DBNull, empty or blank text gives Nothing, which is Date's default
    ''' value. For the COM/EMP set the text is read as yyyyMMdd, with the first four characters as
    ''' the year, the next two as the month and the next two as the day. For the payroll set the
    ''' text is converted by Visual Basic's normal string-to-Date rules, and errors are filtered as
    ''' in GetData.
    ''' </summary>
    Private Function GetPMWDate(ByVal dr As DataRow, ByVal Item As String) As Date
        Dim result As Date
        Dim strDate As String
        Dim dtDate As Date

        Try
            If dr.Item(Item) Is DBNull.Value = False Then
                strDate = dr.Item(Item)
                If strDate.Trim = "" Then
                    result = Nothing
                Else
                    If Product <> Products.HRManager And Product <> Products.PayeMaster Then
                        result = strDate
                    Else
                        dtDate = New Date(CInt(strDate.Substring(0, 4)), CInt(strDate.Substring(4, 2)), CInt(strDate.Substring(6, 2)))
                        result = dtDate
                    End If
                End If
            End If
        Catch ex As Exception
            ' if we get an error here and the error is because theitem is inavlid then throw an error else ingore it
            If ex.Message.IndexOf(Item) = -1 Then
                Throw New Exception(ex.Message)
            End If
        End Try

        Return result

    End Function

End Class
