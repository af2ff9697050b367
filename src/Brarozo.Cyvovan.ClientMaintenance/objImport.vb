Imports Brarozo.Cyvovan.CCentralLicences
Imports System.Data.OleDb
Imports System.IO
Imports System.Windows.Forms

''' <summary>
''' Imports or refreshes businesses from payroll data files chosen by the user, one file at a time,
''' against a single client dataset.
''' </summary>
Public Class objImport
    ''' <summary>
    ''' Stays 0 until a business is added. After several files it holds the id of the last one
    ''' added.
    ''' </summary>
    Dim m_iBusinessId As Integer
    Public ReadOnly Property NewBusinessId() As Integer
        Get
            Return m_iBusinessId
        End Get
    End Property

#Region "Import Public Methods"
    ''' <summary>
    ''' Returns True when at least one file produced a new business. An exception stops the loop and
    ''' returns False, even if earlier files were already added and saved.
    ''' </summary>
    Public Function ImportPAYEMASTERInfo(ByRef cnConnection As OleDbConnection) As Boolean
        Dim boolDBNamesArray As Array
        Dim strDatabase As String
        Dim boolReturn As Boolean = False

        'instant apps/database object/objects
        Dim objClients As New objClientData(cnConnection)
        Dim objPMWDB As objPMWData

        Try
            'setup the clientdata db
            objClients.SetupClientDataSet()

            'show the dialog to allow db connections
            If GetDatabaseNames(boolDBNamesArray) Then
                For Each strDatabase In boolDBNamesArray
                    'instantiate object 
                    objPMWDB = New objPMWData(strDatabase)

                    'make sure that the database is of a version that 
                    'was required for import
                    If objPMWDB.IsPMWDatabase Then
                        'add pmw business info 
                        If objClients.AddBusiness(objPMWDB) Then
                            ' Read straight after AddBusiness, before departments and employees,
                            ' so it holds this file's new id.
                            m_iBusinessId = objClients.NewBusinessId
                            ' The results of the department and employee adds are ignored.
                            ' UpdateDataSet runs once per file, after all three steps.
                            boolReturn = True

                            'attempt to add the departments to the database
                            objClients.AddDepartments(objPMWDB)

                            'attempt to add the employees to the database
                            objClients.AddEmployees(objPMWDB)

                            'update the dataset
                            objClients.UpdateDataSet()
                        End If
                    Else
                        'only pop up this msg when a pmw db that is not compatible occurs
                        If InStr(strDatabase, "DTA") = 0 Then
                            ' Paths containing "DTA" are skipped silently, so only other files get
                            ' this message.
                            System.Windows.Forms.MessageBox.Show(strDatabase & " is not a PMW database")
                        End If
                    End If
                Next
            End If
        Catch ex As Exception
            MsgBox("Getting PAYE-Master info failed: " & ex.Message, MsgBoxStyle.OkOnly, Nothing)
            boolReturn = False
        End Try

        Return boolReturn
    End Function

    ''' <summary>
    ''' Same flow as the import, but it updates existing records and leaves NewBusinessId unchanged.
    ''' Every incompatible file is reported here.
    ''' </summary>
    Public Function UpdatePAYEMasterData(ByRef cnConnection As OleDbConnection) As Boolean
        'Will handle the update of the data from pmw ..
        Dim boolDBNamesArray As Array
        Dim strDatabase As String
        Dim boolReturn As Boolean = False

        'instant apps/database object/objects
        Dim objClients As New objClientData(cnConnection)
        Dim objPMWDB As objPMWData

        'its should be updated at each import used.

        Try
            'setup the clientdata db
            objClients.SetupClientDataSet()

            'show the dialog to allow db connections
            If GetDatabaseNames(boolDBNamesArray) Then
                For Each strDatabase In boolDBNamesArray
                    'instantiate object that handles the moderation of the as it is imported from
                    objPMWDB = New objPMWData(strDatabase)

                    'make sure that the database is of a version that 
                    'was required for import
                    If objPMWDB.IsPMWDatabase Then
                        'add pmw business info 
                        If objClients.UpdateBusiness(objPMWDB) Then
                            boolReturn = True

                            'attempt to add the departments to the database
                            objClients.UpdateDepartments(objPMWDB)

                            'attempt to add the employees to the database
                            objClients.UpdateEmployees(objPMWDB)

                            'update the dataset
                            objClients.UpdateDataSet()
                        End If
                    Else
                        'only pop up this msg when a pmw db that is not compatible occurs
                        System.Windows.Forms.MessageBox.Show(strDatabase & " is not a PMW database")
                    End If
                Next
            End If
        Catch ex As Exception
            MsgBox("Getting PAYE-Master info failed: " & ex.Message, MsgBoxStyle.OkOnly, Nothing)
            boolReturn = False
        End Try

        Return boolReturn
    End Function
#End Region

#Region "Import Private Methods"
    ''' <summary>
    ''' Returns False on cancel and leaves aDatabaseNames untouched, so callers loop only after
    ''' True. FileNames gives full paths, which are used directly as the Jet Data Source.
    ''' </summary>
    Private Function GetDatabaseNames(ByRef aDatabaseNames As Array) As Boolean
        Dim ofdClientDatabases As New OpenFileDialog
        Dim strDatabasePath As String

        With ofdClientDatabases
            .Multiselect = True
            .AddExtension = True
            .CheckFileExists = True
            .CheckPathExists = True
            .Filter = "PAYE-Master Data (*.dta)|*.dta|All files (*.*)|*.*"

            'check if the brarozo software folder exist in my documents
            strDatabasePath = Environment.GetFolderPath(System.Environment.SpecialFolder.Personal) + "\BRAROZO Software Ltd"
            ' Personal is the user's Documents folder. The vendor subfolder is used only when it
            ' exists.
            If Directory.Exists(strDatabasePath) Then
                .InitialDirectory = strDatabasePath
            Else
                .InitialDirectory = Environment.GetFolderPath(System.Environment.SpecialFolder.Personal)
            End If

            ' Puts the current directory back after the dialog closes, so choosing files does not
            ' change how relative paths resolve elsewhere.
            .RestoreDirectory = True

            'show the dialog and return the file names
            If .ShowDialog() = DialogResult.OK Then
                aDatabaseNames = .FileNames
                Return True
            End If
        End With

        'as no files were selected, return false
        Return False
    End Function

    Private Sub GetClients(ByRef cnDatabase As OleDbConnection, _
                              ByRef objClients As objClientData)

        'this is used to org the inintial database used 
        'get records from client table
        Dim cmCommand As OleDbCommand
        Dim drReader As OleDbDataReader
        Dim drClientInfo As String
        Dim strRecord As String
        Dim strSQL As String

        Try
            'open the connection
            If cnDatabase.State <> ConnectionState.Open Then cnDatabase.Open()

            'specify a database
            strSQL = "SELECT EmpNo, Surname, Forenames FROM EMP"

            'create the command to execute the query
            cmCommand = New OleDbCommand(strSQL, cnDatabase)

            'create the dataread to read the information in the database
            drReader = cmCommand.ExecuteReader
        Catch ex As Exception
            MsgBox("Execute Reader failed: " & ex.Message, MsgBoxStyle.OkOnly, Nothing)
        End Try

        Try
            'read the data from the database and show it in a msgbox, seperated by "," and the new line chars
            While drReader.Read
                strRecord = "ClientId: " & drReader.Item(0).ToString & ", " & drReader.Item(2).ToString & drReader.Item(1).ToString & vbCrLf
                drClientInfo &= strRecord
            End While
        Catch ex As Exception
            MsgBox("Reader read failed: " & ex.Message, MsgBoxStyle.OkOnly, Nothing)
        End Try

        System.Windows.Forms.MessageBox.Show(drClientInfo)

    End Sub

    Private Sub AddBusinessProduct()

        Dim objLicence As New CLicencing(3)

    End Sub
#End Region


End Class
