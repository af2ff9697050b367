' Drives backup, restore and deletion of the paired data files from one form. A backup copies each
' live database through the system temp folder into the chosen file and its "C"-prefixed .DTA
' partner. Each folder holding backups is appended to a text file in the data folder. LoadBackups
' rebuilds the in-memory folder list from that file and rescans every folder, so callers clear the
' list view and call it again after each change. Before any file in a folder is used,
' TestVirtualisation checks that writes there are not redirected.
Imports System.IO

''' <summary>
''' Lets the user back up the main and central databases as a pair of files, list the backups in
''' every known folder, restore one (upgrading if needed) and delete one. A backup "X.P11" always
''' has a partner "CX.DTA" in the same folder; restore and delete expect both. Paths are split at
''' their last \ or / (file dialogs give / where the separator is /).
''' </summary>
Public Class frmBackupResore


    ''' <summary>
    ''' Live main data file. btnBackup_Click sets it before BackupData runs, and BackupData compares
    ''' the chosen destination against it.
    ''' </summary>
    Private fiDataFile As FileInfo

    Const BRAROZO_SUPPORT_NO As String = "01632 960001"

    ''' <summary>
    ''' Folders to scan for backups. LoadBackups rebuilds it with the data folder first, then each
    ''' line of the locations file. Entries end with a separator because they come from substrings
    ''' up to and including the last \ or /.
    ''' </summary>
    Dim BackupLocations As New ArrayList

    Private oleDbConnectionCentralDB As New OleDb.OleDbConnection
    Private daCompanyBackups As New OleDb.OleDbDataAdapter
    Private OleDbSelectCompanyBackups As New OleDb.OleDbCommand
    Private dtCompanyBackups As New DataTable

    ''' <summary>
    ''' Text file listing extra backup folders, one per line. The data folder itself is never
    ''' written to it.
    ''' </summary>
    Private BackupLocationFile As String = Common.Globals.DataPath + "P11DBackupLocations.Dat"


#Region "Form Start / Unload"
    ''' <summary>
    ''' Closes the form with an OK result; no other action is taken.
    ''' </summary>
    Private Sub btnFinish_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFinish.Click
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub
    ''' <summary>
    ''' The data folder becomes the single row of lvDataLocation, which btnBackup_Click later reads
    ''' back as the source folder.
    ''' </summary>
    Private Sub frmBackupResore_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim lviDataLocation As New ListViewItem(Common.Globals.DataPath)

        lvDataLocation.Items.Add(lviDataLocation)

        LoadBackups()
    End Sub
#End Region

    Private Sub btnBackup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBackup.Click

        If lvDataLocation.Items.Count > 0 Then
            ' The live main database path is the data folder text plus "P11D.MDB", passed through
            ' DataFileName.
            fiDataFile = New FileInfo(DataFileName(lvDataLocation.Items(0).SubItems(0).Text & "P11D.MDB"))
            BackupData()
        Else
            MessageBox.Show("There are no databases to backup.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If


    End Sub

    ''' <summary>
    ''' Shows a save dialog, keeps asking while the chosen file is the live data file, then writes
    ''' the backup pair. It also remembers a new folder and refreshes the list. A protected
    ''' destination or Cancel ends it without copying anything.
    ''' </summary>
    Private Sub BackupData()

        Dim strError As String


        saveBackup.InitialDirectory = Common.Globals.DataPath
        saveBackup.Filter = "P11D Backup File (*.P11)|*.P11"
        saveBackup.DefaultExt = ".P11"
        saveBackup.FilterIndex = 1
        saveBackup.AddExtension = True
        saveBackup.OverwritePrompt = True

        ' Default name is "P11D_" plus two-digit day, two-digit month and four-digit year. Day 5
        ' and month 3 give "05" and "03", because Right takes the last two characters of "05" and
        ' "03".
        saveBackup.FileName = ValidateFileName("P11D") & "_" & Strings.Right("0" & Now.Day.ToString, 2) & Strings.Right("0" & Now.Month.ToString, 2) & Now.Year.ToString

        ' GetUniqueFileName returns a bare name without folder or extension. The dialog supplies
        ' those through InitialDirectory and AddExtension.
        saveBackup.FileName = GetUniqueFileName(saveBackup.InitialDirectory & "\" & saveBackup.FileName & "." & saveBackup.DefaultExt)
        saveBackup.RestoreDirectory = True

        Dim DialogResult As DialogResult = saveBackup.ShowDialog

        ' The loop only repeats when the source and destination match. A Cancel from the re-shown
        ' dialog ends the loop, and the check below then skips the backup.
        While DialogResult = Windows.Forms.DialogResult.OK


            If Not TestVirtualisation(saveBackup.FileName) Then
                If saveBackup.FileName = fiDataFile.FullName Then
                    MessageBox.Show("The source and destination files are the same." + ControlChars.NewLine + ControlChars.NewLine + _
                                    "Please enter a different file path to backup to and try again.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

                    DialogResult = saveBackup.ShowDialog
                Else
                    Exit While
                End If

            Else
                MessageBox.Show("The file " & saveBackup.FileName & " you are trying to backup is located in a protected area." + ControlChars.NewLine + _
                            "This will result in virtualization. Please contact administrator to unprotect this area or contact Brarozo Support on " & BRAROZO_SUPPORT_NO & ".", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)

                Exit Sub
            End If

        End While

        If DialogResult = Windows.Forms.DialogResult.OK Then
            If Not TestVirtualisation(saveBackup.FileName) Then
                Dim strBackupPath As String

                Cursor.Current = Cursors.WaitCursor

                If BackupFile(fiDataFile.FullName, saveBackup.FileName, strError) Then
                    ' The folder part keeps its trailing separator, so it matches the form stored
                    ' in BackupLocations and the locations file.
                    strBackupPath = saveBackup.FileName.Substring(0, saveBackup.FileName.LastIndexOfAny("\/".ToCharArray()) + 1)

                    ' The data folder is always scanned, so only other folders are recorded.
                    If strBackupPath <> saveBackup.InitialDirectory Then
                        StoreBackupLocation(strBackupPath)
                    End If

                    ' LoadBackups only adds rows, so the list is cleared first to avoid
                    ' duplicates.
                    lvBackupFiles.Items.Clear()
                    LoadBackups()
                    Cursor.Current = Cursors.Default
                    MessageBox.Show("Backup Complete.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)

                Else
                    Cursor.Current = Cursors.Default
                    MessageBox.Show("An error has occured during backup." + ControlChars.NewLine & ControlChars.NewLine & strError, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If

            Else
                MessageBox.Show("The file " & saveBackup.FileName & " you are trying to access is located in a protected area." + ControlChars.NewLine + _
                            "This will result in virtualization. Please contact administrator to unprotect this area or contact Brarozo Support on " & BRAROZO_SUPPORT_NO & ".", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)

            End If


        End If

    End Sub

    ''' <summary>
    ''' Appends one folder to the locations file, creating the file if needed. Folders already in
    ''' BackupLocations are skipped. The in-memory list is not changed, so a later LoadBackups picks
    ''' the new folder up. Write errors are silently ignored.
    ''' </summary>
    Private Sub StoreBackupLocation(ByVal BackupLocation As String)
        Dim LocationFile As StreamWriter

        ' An empty folder string means nothing is recorded.
        If BackupLocation.Length = 0 Then Exit Sub

        If Not BackupLocations.Contains(BackupLocation) Then
            Try
                If Not File.Exists(BackupLocationFile) Then
                    LocationFile = New StreamWriter(BackupLocationFile, False)
                Else
                    LocationFile = New StreamWriter(BackupLocationFile, True)
                End If

                LocationFile.WriteLine(BackupLocation)
                LocationFile.Close()
            Catch ex As Exception
            End Try

        End If

    End Sub

    ''' <summary>
    ''' Rewrites the locations file from BackupLocations without the data folder, or deletes the
    ''' file when the list is empty. Nothing happens if the file does not exist, and I/O errors are
    ''' swallowed.
    ''' </summary>
    Private Sub UpdateBackupLocations()
        Dim LocationFile As StreamWriter
        Dim LocationStored As String

        If File.Exists(BackupLocationFile) Then
            Try
                If BackupLocations.Count = 0 Then
                    File.Delete(BackupLocationFile)
                    Exit Sub
                End If

                LocationFile = New StreamWriter(BackupLocationFile)

                For Each LocationStored In BackupLocations
                    If LocationStored <> Common.Globals.DataPath Then
                        LocationFile.WriteLine(LocationStored)
                    End If
                Next

                LocationFile.Close()
            Catch ex As Exception
            End Try

        End If

    End Sub

    ''' <summary>
    ''' Copies the live main database to destinationFile and the central database to its partner,
    ''' each through a temp copy. Returns True only if both copies succeed. On failure it returns
    ''' False with errorMessage set to the exception message. Temp copies are removed in every case.
    ''' </summary>
    Public Function BackupFile(ByVal sourceFileName As String, ByRef destinationFile As String, ByRef errorMessage As String) As Boolean
        Dim strTemporaryP11Location As String = Nothing
        Dim strTemporaryCentralDBLocation As String = Nothing
        Dim strCentralDBDestination As String

        Dim Ret As Boolean = False
        Dim intLastBackSlash As Integer

        intLastBackSlash = destinationFile.LastIndexOfAny("\/".ToCharArray())

        Try

            ' Copying to temp first means the destination copy reads a snapshot rather than the
            ' open live file.
            strTemporaryP11Location = CreateTemporaryFile(sourceFileName)

            RobustCopy(strTemporaryP11Location, destinationFile)


            ' Partner name: insert "C" before the file name and change the extension.
            ' "D:\B\P11D_1.P11" becomes "D:\B\CP11D_1.DTA", the same rule that restore and delete
            ' rebuild.
            strCentralDBDestination = destinationFile.Substring(0, intLastBackSlash + 1) + "C" + destinationFile.Substring(intLastBackSlash + 1)
            strCentralDBDestination = Path.ChangeExtension(strCentralDBDestination, ".DTA")

            strTemporaryCentralDBLocation = CreateTemporaryFile(DataFileName(Common.Globals.DataPath + "CentralDB.MDB"))

            RobustCopy(strTemporaryCentralDBLocation, strCentralDBDestination)

            Ret = True
        Catch ex As Exception
            errorMessage = ex.Message
            Ret = False
        Finally
            ' Cleanup failures are ignored so they cannot hide the copy result.
            Try


                ' Delete Temporary File
                If File.Exists(strTemporaryP11Location) Then
                    File.Delete(strTemporaryP11Location)
                End If
                If File.Exists(strTemporaryCentralDBLocation) Then
                    File.Delete(strTemporaryCentralDBLocation)
                End If

            Catch ex As Exception

            End Try
        End Try

        Return Ret
    End Function


    ''' <summary>
    ''' Copies a file into the system temp folder under its own name, overwriting any earlier copy,
    ''' and returns the new path. Copy errors propagate to the caller.
    ''' </summary>
    Private Function CreateTemporaryFile(ByVal originalFile As String) As String
        Dim strTemporaryCentralDBFileName As String
        strTemporaryCentralDBFileName = Path.Combine(Path.GetTempPath(), Path.GetFileName(originalFile))


        File.Copy(originalFile, strTemporaryCentralDBFileName, True)

        Return strTemporaryCentralDBFileName
    End Function

    ''' <summary>
    ''' Tries to copy up to 10 times, pausing 100 ms with a garbage collection after each attempt.
    ''' After 10 failures it throws one exception wrapping the last error.
    ''' </summary>
    Private Sub RobustCopy(ByVal sourceFile As String, ByVal destinationFile As String)
        Dim blnCopySuccess As Boolean = False
        Dim intCount As Integer = 0
        Dim lastError As Exception

        While (Not blnCopySuccess AndAlso intCount < 10)
            If (File.Exists(sourceFile)) Then
                Try
                    File.Copy(sourceFile, destinationFile, True)
                    blnCopySuccess = True
                Catch ex As Exception
                    blnCopySuccess = False
                    lastError = ex
                End Try
            Else
                ' A missing source is not retried; it throws at once.
                Throw New FileNotFoundException("Source Datafile Not Found", sourceFile)
            End If

            intCount += 1

            GC.Collect()
            Threading.Thread.Sleep(100)

        End While

        If Not blnCopySuccess Then
            Throw New Exception("Backup Failed - There may be a shortage of space on the media that you are trying to back up to. Please try backing up to a different media with adequate space.", lastError)
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds BackupLocations from the data folder plus the locations file. It then adds one row
    ''' per *.P11 file found in each existing folder. Folders that no longer exist are skipped
    ''' without being removed.
    ''' </summary>
    Private Sub LoadBackups()
        Dim astrFiles() As String
        Dim aFiles As New ArrayList
        Dim astr As String
        Dim lvItBackupFile As ListViewItem
        Dim strBackupFiles As StreamReader

        BackupLocations.Clear()
        BackupLocations.Add(Common.Globals.DataPath)

        If File.Exists(BackupLocationFile) Then
            strBackupFiles = New StreamReader(BackupLocationFile)

            While strBackupFiles.Peek <> -1
                BackupLocations.Add(strBackupFiles.ReadLine)
            End While

            strBackupFiles.Close()
        End If

        For Each astr In BackupLocations
            If Directory.Exists(astr) Then
                astrFiles = Directory.GetFiles(astr, "*.P11")

                For Each strBackupFile As String In astrFiles
                    aFiles.Add(New FileInfo(strBackupFile))
                Next
            End If
        Next


        For Each token As FileInfo In aFiles

            lvItBackupFile = New ListViewItem
            lvItBackupFile.Text = token.Name
            ' The creation date is shown as dd/MM/yyyy. The third column holds the folder without
            ' a trailing separator, which RestoreBackup and btnDelete_Click rejoin with "\".
            lvItBackupFile.SubItems.Add(token.CreationTime.ToString("dd/MM/yyyy"))
            lvItBackupFile.SubItems.Add(token.DirectoryName)

            lvBackupFiles.Items.Add(lvItBackupFile)

        Next

        ' Columns are only resized when at least one row exists to measure.
        If aFiles.Count > 0 Then
            SetWidth(lvBackupFiles)
        End If
    End Sub

#Region " Restore "

    ''' <summary>
    ''' Lets the user pick any .P11 file, derives its .DTA partner and restores the pair. If the
    ''' partner is missing, it reports a partial backup instead.
    ''' </summary>
    Private Sub RestoreFromFile()
        Dim str As String = ""
        Dim str1 As String
        Dim strCentralFile As String
        Dim intLastBackSlash As Integer
        Dim strHomeDir As String
        Dim blnError As Boolean

        strHomeDir = Common.Globals.DataPath

        If str Is Nothing Then
            MessageBox.Show("Please select a company to restore.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        With openRestore
            .Filter = "P11D Backup Files (*.P11)|*.p11"
            .FilterIndex = 1
            .CheckFileExists = True
            .CheckPathExists = True
            .InitialDirectory = strHomeDir
            Select Case .ShowDialog
                Case Windows.Forms.DialogResult.OK

                    ''See if our target file can be modified if not fail on virtualisation

                    If Not TestVirtualisation(openRestore.FileName) Then
                        str1 = openRestore.FileName

                        intLastBackSlash = str1.LastIndexOfAny("\/".ToCharArray()) + 1

                        ' Same partner rule as BackupFile: "C" is inserted after the last
                        ' separator and the extension is changed to .DTA.
                        strCentralFile = str1.Substring(0, intLastBackSlash) + "C" + str1.Substring(intLastBackSlash)
                        strCentralFile = Path.ChangeExtension(strCentralFile, ".DTA")

                        Try

                            If File.Exists(strCentralFile) Then
                                blnError = RestoreCompany(str1, strCentralFile)
                            Else
                                MessageBox.Show("The file you have selected cannot be restored as it is only a partial backup.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
                            End If

                        Catch ex As Exception
                            Cursor.Current = Cursors.Default
                            MessageBox.Show("Unable to restore this datafile." & ControlChars.NewLine & ControlChars.NewLine & ex.Message, "Restore Backup", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        End Try
                    Else
                        MessageBox.Show("The file " & openRestore.FileName & " you are trying to access is located in a protected area." + ControlChars.NewLine + _
                            "This will result in virtualization. Please contact administrator to unprotect this area or contact Brarozo Support on " & BRAROZO_SUPPORT_NO & ".", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End If


            End Select

            ' The process working directory is reset to the data folder whatever the dialog
            ' returned.
            Directory.SetCurrentDirectory(strHomeDir)
        End With

    End Sub

    ''' <summary>
    ''' Restores the pair for the selected list row. The path is rebuilt from the folder column and
    ''' the file name, and both files must exist before anything is copied.
    ''' </summary>
    Private Sub RestoreBackup()
        If lvBackupFiles.SelectedItems.Count = 0 Then
            MessageBox.Show("Please select a backup to restore.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        Dim strPath As String = lvBackupFiles.SelectedItems(0).SubItems(2).Text
        Dim strP11File As String = strPath & "\" & lvBackupFiles.SelectedItems(0).Text
        Dim strCentralFile As String = strPath & "\C" & lvBackupFiles.SelectedItems(0).Text
        strCentralFile = Path.ChangeExtension(strCentralFile, ".DTA")
        Dim p11BackupFile As New FileInfo(strP11File)
        Dim CentralBackupFile As New FileInfo(strCentralFile)

        ' Both checks always run, because And does not short-circuit.
        If (p11BackupFile.Exists And CentralBackupFile.Exists) Then

            If Not TestVirtualisation(p11BackupFile.ToString) Then
                RestoreCompany(p11BackupFile.ToString, CentralBackupFile.ToString)
            Else
                MessageBox.Show("The file " & p11BackupFile.ToString & " you are trying to access is located in a protected area." + ControlChars.NewLine + _
                    "This will result in virtualization. Please contact administrator to unprotect this area or contact Brarozo Support on 01632 960002.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If


        Else
            MessageBox.Show("The file you have selected cannot be restored as it is only a partial backup.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

    ''' <summary>
    ''' Overwrites the live main and central databases with the backup pair, then runs an upgrade if
    ''' Common.Database reports one is needed. It also records the backup folder if it is new.
    ''' Returns True only when both copies succeeded.
    ''' </summary>
    Private Function RestoreCompany(ByVal backupFilePath As String, ByVal centralFilePath As String) As Boolean
        Dim DB As Common.Database
        Dim strLocation As String
        Dim blnRestore As Boolean = False
        Dim strP11DBLocation As String = DataFileName(Common.Globals.DataPath + "P11D.MDB")
        Dim strCentralDBLocation As String = DataFileName(Common.Globals.DataPath + "CENTRALDB.MDB")

        Cursor.Current = Cursors.WaitCursor

        ' If the first copy fails, the second is not attempted. If the second fails, the main
        ' database is already replaced.
        Try
            File.Copy(backupFilePath, strP11DBLocation, True)
            File.Copy(centralFilePath, strCentralDBLocation, True)

            blnRestore = True
        Catch ex As Exception
            blnRestore = False
        End Try

        ' The upgrade check runs whether or not the copies succeeded.
        DB = New Common.Database

        If DB.NeedUpgrade = "True" Then
            DB.DoUpgrade(Me, False, Common.Globals.DataPath & "p11d.mdb")
        End If

        ' The folder keeps its trailing separator so Contains matches the stored form. Adding a
        ' new folder forces a list reload so its backups appear.
        strLocation = backupFilePath.Substring(0, backupFilePath.LastIndexOfAny("\/".ToCharArray()) + 1)

        If Not BackupLocations.Contains(strLocation) Then
            StoreBackupLocation(strLocation)
            lvBackupFiles.Items.Clear()
            LoadBackups()
        End If


        If blnRestore Then
            MessageBox.Show("Restore Complete.", "Restore Backup", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            MessageBox.Show("Unable to restore this datafile.", "Restore Backup", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If

        Cursor.Current = Cursors.Default

        Return blnRestore


    End Function

    ''' <summary>
    ''' Widens each column to the widest measured text in that column and never narrows one. Every
    ''' row needs a sub-item for each column index, or indexing throws.
    ''' </summary>
    Private Sub SetWidth(ByVal lv As ListView)
        Dim graphic As Graphics = lv.CreateGraphics
        Dim iCnt As Integer
        Dim sz As SizeF
        Dim fltMax As Single = 0

        Dim fltWidth As Single
        Dim intItem As Integer

        For iCnt = 0 To lv.Columns.Count - 1
            For intItem = 0 To lv.Items.Count - 1
                ' Text is measured in the list's own font with a Graphics object from the control,
                ' which is disposed at the end.
                sz = graphic.MeasureString(lv.Items(intItem).SubItems(iCnt).Text, lv.Font)
                fltWidth = sz.Width
                If fltWidth > fltMax Then fltMax = fltWidth
            Next intItem
            If fltMax > lv.Columns(iCnt).Width Then
                lv.Columns(iCnt).Width = CInt(fltMax)
            End If
            fltMax = 0
        Next iCnt
        graphic.Dispose()
    End Sub

    ''' <summary>
    ''' Removes the nine characters \ / : * ? " &lt; &gt; | and trims spaces. "a:b? " becomes "ab".
    ''' </summary>
    Private Function ValidateFileName(ByVal fileName As String) As String
        Dim i As Integer
        Dim invalidChars() As Char = {"\"c, "/"c, ":"c, "*"c, "?"c, """"c, "<"c, ">"c, "|"c}

        For i = 0 To invalidChars.Length - 1
            fileName = fileName.Replace(invalidChars(i), "")
        Next

        Return fileName.Trim()
    End Function

    ''' <summary>
    ''' Finds a unique file name by adding "_{number}" to end of the file if the file already exists
    ''' </summary>
    ''' <param name="filePathName">string - containing file path and name</param>
    ''' <returns>string - containing unique file name</returns>
    Private Function GetUniqueFileName(ByVal filePathName As String) As String
        Dim i As Integer = 1
        Dim fileExt, filePath, fileName As String

        ' The name is split at the last separator and the last dot. The folder keeps its separator
        ' and the extension keeps its dot.
        filePath = filePathName.Substring(0, filePathName.LastIndexOfAny("\/".ToCharArray()) + 1)
        fileName = filePathName.Substring(filePathName.LastIndexOfAny("\/".ToCharArray()) + 1)
        fileName = fileName.Substring(0, fileName.LastIndexOf("."))
        fileExt = filePathName.Substring(filePathName.LastIndexOf("."))

        fileName = ValidateFileName(fileName)

        While File.Exists(filePath + fileName + fileExt)
            ' A name N that exists becomes N_1. If that exists too, the character after the "_" is
            ' replaced, giving N_2 and so on.
            If (fileName.Length > 2 And fileName.Substring(fileName.Length - 2, 1) = "_") Then
                fileName = fileName.Substring(0, fileName.Length - 2) & "_" & i.ToString
            Else
                fileName = fileName & "_" & i.ToString
            End If

            i += 1

        End While

        ' Only the name is returned, with no folder and no extension.
        Return fileName

    End Function

    ''' <summary>
    ''' Returns True when a file written into the path's folder appears under the user's
    ''' VirtualStore copy of that folder. That means the write was redirected. The probe only runs
    ''' on OS major version 6 or later. Otherwise the function ends without a Return and yields the
    ''' default False.
    ''' </summary>
    Private Function TestVirtualisation(ByVal directory As String) As Boolean
        Dim lastChar As String
        Dim strVirtualPath As String = ""
        Dim blnResult As Boolean = False

        Dim blnVirtualisedCopyExists As Boolean = False

        Dim os As OperatingSystem = Environment.OSVersion

        Dim vs As Version = os.Version


        'If the OS is Vista then set secure mode
        If vs.Major >= 6 Then
            blnResult = True
        Else
            blnResult = False
        End If


        ' The index of the last separator is kept as a string and turned back into a number by
        ' Val. The folder therefore excludes the file name and its trailing separator.
        lastChar = directory.LastIndexOfAny("\/".ToCharArray())
        directory = directory.Substring(0, CInt(Val(lastChar)))
        If blnResult Then

            'act on virtualisation
            Try
                ' If the probe cannot be written, the redirected copy is still looked for, and the
                ' result stays False unless it exists.
                strVirtualPath = CreateNewFile(directory)

            Catch ex As Exception
                blnVirtualisedCopyExists = False
            Finally
                Dim strVirtualisedPath As String
                ' The VirtualStore path is the local application data folder plus "VirtualStore"
                ' plus the folder with its drive letter and colon removed.
                strVirtualisedPath = Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) + "\\VirtualStore" & directory.Substring(directory.IndexOf(":"c) + 1) & "\\" & strVirtualPath

                If File.Exists(strVirtualisedPath) Then
                    blnVirtualisedCopyExists = True
                End If

                Try
                    ' Both possible probe copies are removed, and delete errors are ignored.
                    File.Delete(directory + "\\" + strVirtualPath)
                    File.Delete(strVirtualisedPath)
                Catch ex As Exception

                End Try
            End Try

            'after having checked for virtualisation
            Return blnVirtualisedCopyExists

        End If
    End Function

    ''' <summary>
    ''' Writes a one-byte file with a new GUID name into the folder and returns only that name.
    ''' </summary>
    Private Function CreateNewFile(ByVal directory As String) As String
        Dim strFileName As String = Guid.NewGuid().ToString()
        Dim fsWriteFile As New FileStream(directory + "\\" + strFileName, FileMode.Create)
        fsWriteFile.WriteByte(CByte(65))
        fsWriteFile.Close()

        Return strFileName
    End Function
#End Region


#Region " Click Events "
    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
        RestoreFromFile()
    End Sub
    ''' <summary>
    ''' Deletes both files of the selected backup after a confirmation and removes its row. When the
    ''' folder then holds no .P11 files, the folder is dropped from BackupLocations and the
    ''' locations file is rewritten. Any error shows one generic message.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Try
            If lvBackupFiles.SelectedItems.Count <= 0 Then
                Exit Sub
            End If

            Dim dResult As DialogResult = MessageBox.Show("Are you sure you wish to delete this backup?", Application.ProductName, MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If dResult = Windows.Forms.DialogResult.Yes Then
                Dim strP11Path As String = lvBackupFiles.SelectedItems(0).SubItems(2).Text
                Dim strP11File As String = strP11Path & "\" & lvBackupFiles.SelectedItems(0).Text
                Dim strCentralFile As String = strP11Path & "\C" & lvBackupFiles.SelectedItems(0).Text
                strCentralFile = Path.ChangeExtension(strCentralFile, ".DTA")

                File.Delete(strP11File)
                File.Delete(strCentralFile)
                lvBackupFiles.Items(lvBackupFiles.SelectedItems(0).Index).Remove()

                Dim strBackupPath As String
                Dim strBackupFiles() As String

                ' The folder keeps its trailing separator so it matches the BackupLocations
                ' entries.
                strBackupPath = strP11File.Substring(0, strP11File.LastIndexOfAny("\/".ToCharArray()) + 1)

                strBackupFiles = Directory.GetFiles(strBackupPath, "*.P11")

                ' Only an emptied folder is forgotten, and UpdateBackupLocations never writes the
                ' data folder back.
                If strBackupFiles.Length = 0 Then
                    If BackupLocations.IndexOf(strBackupPath) <> -1 Then
                        BackupLocations.RemoveAt(BackupLocations.IndexOf(strBackupPath))
                    End If

                    UpdateBackupLocations()
                End If

            End If
        Catch e1 As Exception
            MessageBox.Show("An error occured deleting the backup.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Restores the selected row, the same action as a double-click.
    ''' </summary>
    Private Sub btnRestore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRestore.Click
        RestoreBackup()
    End Sub

    Private Sub lvBackupFiles_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lvBackupFiles.DoubleClick
        RestoreBackup()
    End Sub

    Private Sub btnBackup_Disposed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBackup.Disposed

    End Sub
#End Region

End Class
