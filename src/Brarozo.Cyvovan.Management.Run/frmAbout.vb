#Region "Option Statements"

Option Explicit On
Option Strict On

#End Region

#Region "Imports"

Imports System.IO
Imports System.Management
Imports Brarozo.Cyvovan.CCentralLicences
Imports Brarozo.Cyvovan.Common

#End Region

#Region "Class"

''' <summary>
''' Summary of About.
''' </summary>
Public Class frmAbout

    ' This call is required by the Windows Form Designer
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

#Region "Load"

    ''' <summary>
    ''' Summary of Load
    ''' </summary>
    ''' <param name="sender">Object</param>
    ''' <param name="e">EventArgs</param>
    Private Sub frmAbout_Load( _
        ByVal sender As System.Object, _
        ByVal e As System.EventArgs) _
        Handles MyBase.Load

        ' Access centralised licencing module.
        Dim moCentralLicencingModule As New CLicencing(3)

        ' Retrieve access to assembly information.
        Dim moAssemblyInfo As New AssemblyInfo

        ' An exception in any step below stops the remaining fields from being filled. Fields
        ' already set keep their values, and the error message is shown to the user.
        Try
            ' Set up assembly information.
            Me.Icon = Owner.Icon
            pbIcon.Image = Owner.Icon.ToBitmap
            Me.Text = _
                "About " & _
                moAssemblyInfo.Product

            ' Set up path and version information.
            Me.txtProgramVersion.Text = _
                moAssemblyInfo.Version
            Me.txtProgramFolder.Text = _
                System.Windows.Forms.Application.StartupPath
            Me.txtSystemFolder.Text = _
                System.Environment.SystemDirectory
            Me.txtWindowsFolder.Text = _
                System.Environment.ExpandEnvironmentVariables( _
                    "%WinDir%")
            ' The inner Try stops a failure while reading the executable's file info from ending
            ' the rest of the load. The raw command line is shown instead.
            Try
                ' Try to retrieve full path information...
                Dim loFileInfo As New FileInfo( _
                        System.Windows.Forms.Application.ExecutablePath)

                ' Set up program file name.
                Me.txtProgramFile.Text = loFileInfo.Name
            Catch oException As Exception
                ' Fallback in case FileInfo value is not avaiable for some reason.
                Me.txtProgramFile.Text = System.Environment.CommandLine
            End Try

            ' Set up hardware information.
            Me.txtParallel.Text = GetParallelPorts.ToString
            Me.txtSerial.Text = GetSerialPorts.ToString
            Me.txtFloppies.Text = GetRemoveableDrives.ToString
            Me.txtClientsUsed.Text = moCentralLicencingModule.Used.ToString
            Me.lblPackageLimit.Text = moCentralLicencingModule.PackageLimit1.ToString

            ' Set up product description...
            Me.lblProdDesc.Text = ControlChars.CrLf & ControlChars.CrLf & moAssemblyInfo.Product & " v" & moAssemblyInfo.Version.Substring(0, moAssemblyInfo.Version.LastIndexOf("."))

            ' Set up database paths.
            Me.txtCentralDatabase.Text = DataPath
            ' The file name is appended directly to DataPath with no separator added.
            ' GetFileLengthString builds the same path again on its own.
            Me.txtDataFile.Text = _
                DataPath & "P11D.MDB"
            Me.txtDataFileSize.Text = GetFileLengthString()

        Catch oException As Exception
            ' Notify user with error message in case they see this dialog for some reason.
            MessageBox.Show( _
                oException.Message, _
                Me.Text, _
                MessageBoxButtons.OK, _
                MessageBoxIcon.Error)
        End Try

    End Sub
    ''' <summary>
    ''' Counts Win32_ParallelPort instances by enumerating the query result, disposing each object
    ''' as it goes. The Finally block then disposes the collection and the searcher. A
    ''' ManagementException is not caught here, so it reaches the outer handler in the Load event.
    ''' </summary>
    Private Function GetParallelPorts() As Integer

        Dim loParallelPort As ManagementObject
        Dim loParallelPorts As ManagementObjectCollection
        Dim loParallelPortsFound As New ManagementObjectSearcher("SELECT * FROM Win32_ParallelPort")
        Dim liCount As Integer

        Try
            loParallelPorts = loParallelPortsFound.Get
            For Each loParallelPort In loParallelPorts
                liCount += 1
                loParallelPort.Dispose()
            Next loParallelPort
        Finally
            ' The collection is still Nothing if Get threw before assigning it, hence the check
            ' before disposing.
            If loParallelPorts IsNot Nothing Then loParallelPorts.Dispose()
            loParallelPortsFound.Dispose()
        End Try

        Return liCount

    End Function

    ''' <summary>
    ''' Uses the same counting and disposal pattern as GetParallelPorts, applied to
    ''' Win32_SerialPort.
    ''' </summary>
    Private Function GetSerialPorts() As Integer

        Dim loSerialPort As ManagementObject
        Dim loSerialPorts As ManagementObjectCollection
        Dim loSerialPortsFound As New ManagementObjectSearcher("SELECT * FROM Win32_SerialPort")
        Dim liCount As Integer

        Try
            loSerialPorts = loSerialPortsFound.Get
            For Each loSerialPort In loSerialPorts
                liCount += 1
                loSerialPort.Dispose()
            Next loSerialPort
        Finally
            If loSerialPorts IsNot Nothing Then loSerialPorts.Dispose()
            loSerialPortsFound.Dispose()
        End Try

        Return liCount

    End Function

    ''' <summary>
    ''' Counts Win32_FloppyDrive instances in the root\CIMV2 namespace, and Using blocks dispose the
    ''' searcher and the collection. A ManagementException returns the count reached so far instead
    ''' of propagating. For example, an error raised after the first drive was counted returns 1.
    ''' </summary>
    Private Function GetRemoveableDrives() As Integer

        Dim liFloppyDrives As Integer = 0

        Try
            Using loManagementObjectSearcher As New ManagementObjectSearcher( _
                "root\CIMV2", _
                "SELECT * FROM Win32_FloppyDrive")
                Using loManagementObjects As ManagementObjectCollection = loManagementObjectSearcher.Get
                    For Each loManagementObject As ManagementObject In loManagementObjects
                        liFloppyDrives += 1
                        loManagementObject.Dispose()
                    Next
                End Using
            End Using

            Return liFloppyDrives
        Catch oException As ManagementException
            Return liFloppyDrives
        End Try

    End Function


    ''' <summary>
    ''' Reads the size of the file at the path returned by DataFileName. Kilobytes use integer
    ''' division, so a 2,600-byte file gives "2 KB (2,600 bytes)". Str puts a leading space before a
    ''' positive number, and Trim removes it. A missing file yields an empty string.
    ''' </summary>
    Private Function GetFileLengthString() As String
        Dim lsPath As String = DataPath & "P11D.MDB"
        Dim loFileInfo As New System.IO.FileInfo(DataFileName(lsPath))
        Dim lsLength As String

        If loFileInfo.Exists Then lsLength = Str(loFileInfo.Length \ 1024) & " KB (" & Format(loFileInfo.Length, "#,###,##0") & " bytes)" Else lsLength = ""

        Return lsLength.Trim

    End Function

#End Region

#Region "Copyright"

    Private Sub btnCopyright_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopyright.Click

        Dim moAssemblyInfo As New AssemblyInfo
        Me.txtCopyright.Text = moAssemblyInfo.Copyright

        Me.pnlMain.Visible = False
        Me.btnOK.Text = "OK"
        Me.btnClose.Visible = False
        Me.btnOK.Visible = True
        Me.btnCopyright.Enabled = False
        Me.btnOK.Focus()

    End Sub

    Private Sub btnOK_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        Me.pnlMain.Visible = True
        Me.btnClose.Visible = True
        Me.btnOK.Visible = False
        Me.btnCopyright.Enabled = True

    End Sub

#End Region

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click

    End Sub

End Class

#End Region
