' Builds the main form by setting up the designer components, pointing both Jet database
' connections at files under the global data path, titling the window from assembly info, and then
' loading the form's data. If loading throws, the splash screen is hidden, the error message is
' shown and bCanLoad is left False.
#Const DEBUGGING = False
#Const QA_ENABLED = True

#Region " Imports statements "

Imports Brarozo.Cyvovan.Common

Imports Brarozo.Cyvovan.Cars
Imports Brarozo.Cyvovan.Accommodation
Imports Brarozo.Cyvovan.Loans
Imports Brarozo.Cyvovan.MileageAllowance
Imports Brarozo.Cyvovan.Relocation
Imports Brarozo.Cyvovan.Reports
Imports Brarozo.Cyvovan.ClientMaintenance
Imports Brarozo.Cyvovan.General

Imports Brarozo.Cyvovan.Controls

Imports System.Data.OleDb



#End Region

#Region " frmMain Class "

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    Private m_ClientId As Integer = -1
    Private m_taxYear As Integer = TAX_YEAR
    Private WithEvents objClient As New objClientMaintenance
    Private bNotLicensed As Boolean = False
    Private bClose As Boolean = False

#Region " Windows Form Designer generated code "

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are released only on an explicit Dispose, not from a finalizer.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

#End Region

#Region " Constructor "

    Public Sub New(ByVal frmSplashScreen As frmSplash)

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

        bCanLoad = True

        Dim strDataPath As String = Globals.DataPath

        ' strDataPath is concatenated as is, so it must end with a path separator.
        sP11dConnection = "Provider=Microsoft.Jet.OleDb.4.0;Data Source=" & strDataPath & "P11d.mdb"
        sCentralConnection = "Provider=Microsoft.Jet.OleDb.4.0;Data Source=" & strDataPath & "CentralDB.mdb"

        ' These repeat the strings stored just above, so any change must be made to both.
        OleDbConnectionP11d.ConnectionString = "Provider=Microsoft.Jet.OleDb.4.0;Data Source=" & strDataPath & "P11d.mdb"
        OleDbConnectionCentralDB.ConnectionString = "Provider=Microsoft.Jet.OleDb.4.0;Data Source=" & strDataPath & "CentralDB.mdb"

        'Set the title of the form
        Dim ai As AssemblyInfo = New AssemblyInfo
        Me.Text = ai.Title
        mnuAbout.Text = String.Format("&About {0} ...", ai.Title)

        Try
            ' The wait cursor is not restored anywhere in this constructor.
            Cursor.Current = Cursors.WaitCursor
            LoadForm()

        Catch ex As Exception

            ' Hiding the splash first keeps it from covering the message box.
            frmSplashScreen.Hide()
            MsgBox("Unable to load information: " & ex.Message)
            bCanLoad = False

        End Try

    End Sub

#End Region

End Class
#End Region
