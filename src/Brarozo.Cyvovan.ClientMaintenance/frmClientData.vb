' Defines the client data editing form, whose designer-created controls, menus and OLE DB commands
' are all declared as WithEvents fields. The constructor runs InitializeComponent first, then
' points the shared OleDbConnection at the Centraldb.mdb Access file through the Jet 4.0 provider,
' so every command bound to that connection reads and writes the same database file. Dispose
' releases the designer component container before handing off to the base form.
#Region "Options & Imports"

Imports Brarozo.Cyvovan.ClientTreeView
Imports Brarozo.Cyvovan.Common
Imports Brarozo.Cyvovan.Controls.Extended
Imports Brarozo.Cyvovan.CCentralLicences
Imports System.Data.OleDb

#End Region

Partial Public Class frmClientData
    Inherits System.Windows.Forms.Form

    Private iLastClientID As Integer
    Private m_ClientID As Integer
    Private m_ClientType As String
    Private m_EmployerID As Integer
    Private m_LoadingProducts As Boolean
    Private m_ProductsTabLoaded As Boolean
    Private m_BindingContextPosition As Boolean
    ''' <summary>
    ''' Public, so other classes can read or replace this table directly; it stays Nothing until
    ''' something assigns it.
    ''' </summary>
    Public dtTable As System.Data.DataTable

    ''' <summary>
    ''' Const strings are compiled into every place that uses them, so changing a value requires
    ''' rebuilding those callers.
    ''' </summary>
    Private Const BRAROZO_SALES_BUSINESS As String = "01632 960 100"
    Private Const BRAROZO_SALES_ACCOUNTANT As String = "01632 960 200"

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' The connection string must be assigned after InitializeComponent, because that call is what
    ''' creates the OleDbConnection instance; assigning earlier would hit a null reference.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.
        OleDbConnection.ConnectionString = "Provider=Microsoft.Jet.OleDb.4.0;Data Source=" & Globals.DataPath & "Centraldb.mdb"
    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' disposing is True when Dispose() is called explicitly and False when called from the
        ' finalizer, where managed objects may already be collected and must not be touched.
        If disposing Then
            ' components stays Nothing when the designer adds no container-owned components, so it
            ' is checked before use.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' The base call runs whether or not disposing is True, so the window handle and the form's
        ' own resources are always released.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents statusClient As System.Windows.Forms.StatusBar
    ''' <summary>
    ''' WithEvents lets Handles clauses bind to these controls; assigning a new instance to one of
    ''' these fields moves its handlers onto that new instance.
    ''' </summary>
    Friend WithEvents btnAccept As System.Windows.Forms.Button
    Friend WithEvents labelBusinessID As System.Windows.Forms.Label
    Friend WithEvents txtInitial As System.Windows.Forms.TextBox
    Friend WithEvents txtBusinessID As System.Windows.Forms.TextBox
    Friend WithEvents txtBusinessName As System.Windows.Forms.TextBox
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents splitterClient As System.Windows.Forms.Splitter
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents btnRefreshPAYEdata As System.Windows.Forms.Button
    Friend WithEvents btnGetPAYEdata As System.Windows.Forms.Button
    Friend WithEvents btnApply As System.Windows.Forms.Button
    Friend WithEvents txtAccountOffice As System.Windows.Forms.TextBox
    Friend WithEvents lableAccountOffice As System.Windows.Forms.Label
    Friend WithEvents labelPAYETaxREference As System.Windows.Forms.Label
    Friend WithEvents labelTaxDistrict As System.Windows.Forms.Label
    Friend WithEvents labelWorkNumber As System.Windows.Forms.Label
    Friend WithEvents menuTreeView As System.Windows.Forms.ContextMenu
    Friend WithEvents LableNINO As System.Windows.Forms.Label
    Friend WithEvents labelTaxCode As System.Windows.Forms.Label
    Friend WithEvents labelDOB As System.Windows.Forms.Label
    ''' <summary>
    ''' These input controls are custom types from the imported Controls.Extended namespace rather
    ''' than standard Windows Forms controls.
    ''' </summary>
    Friend WithEvents txtDOB As Brarozo.Cyvovan.Controls.Extended.DateTimePicker
    Friend WithEvents txtTaxCode As Brarozo.Cyvovan.Controls.Extended.TaxCodeBox
    Friend WithEvents txtPAYEDistrict As Brarozo.Cyvovan.Controls.Extended.TaxDistrictBox
    Friend WithEvents mnuPAYEUpdate As System.Windows.Forms.MenuItem
    Friend WithEvents mnuPAYEImport As System.Windows.Forms.MenuItem
    Friend WithEvents mnuImport As System.Windows.Forms.MenuItem
    Friend WithEvents mnuExit As System.Windows.Forms.MenuItem
    Friend WithEvents mnuFile As System.Windows.Forms.MenuItem
    Friend WithEvents mnuMain As System.Windows.Forms.MainMenu
    Friend WithEvents tabContact As System.Windows.Forms.TabPage
    Friend WithEvents txtNINO As Brarozo.Cyvovan.Controls.Extended.NIBox
    Friend WithEvents txtWorkId As Brarozo.Cyvovan.Controls.Extended.SortCodeBox
    Friend WithEvents txtPAYEReference As Brarozo.Cyvovan.Controls.Extended.TaxRefBox
    Friend WithEvents checkboxDirector As System.Windows.Forms.CheckBox
    Friend WithEvents groupboxSex As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' The OLE DB commands declared here and below only reach the database once they are attached
    ''' to OleDbConnection, whose connection string the constructor sets.
    ''' </summary>
    Friend WithEvents OleDbDeleteCommand2 As System.Data.OleDb.OleDbCommand
    Friend WithEvents radioMale As System.Windows.Forms.RadioButton
    Friend WithEvents OleDbUpdateCommand4 As System.Data.OleDb.OleDbCommand
    Friend WithEvents radioFemale As System.Windows.Forms.RadioButton
    Friend WithEvents OleDbInsertCommand2 As System.Data.OleDb.OleDbCommand
    Friend WithEvents labelEmployerID As System.Windows.Forms.Label
    Friend WithEvents tabNotes As System.Windows.Forms.TabPage
    Friend WithEvents OleDbSelectCommand4 As System.Data.OleDb.OleDbCommand
    Friend WithEvents mnuitemDelete As System.Windows.Forms.MenuItem
    Friend WithEvents OleDbSelectClientType As System.Data.OleDb.OleDbCommand
    Friend WithEvents mnuitemAddClient As System.Windows.Forms.MenuItem
    Friend WithEvents OleDbCommandDeleteClient As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbCommandUpdateRegistration As System.Data.OleDb.OleDbCommand
    Friend WithEvents tabPersonal As System.Windows.Forms.TabPage
    ''' <summary>
    ''' A data adapter opens its command's connection when it fills or updates and closes it again
    ''' afterwards if it found the connection closed.
    ''' </summary>
    Friend WithEvents daClientType As System.Data.OleDb.OleDbDataAdapter
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents txtEmail As Brarozo.Cyvovan.Controls.Extended.eMailBox
    Friend WithEvents tabClientData As System.Windows.Forms.TabControl
    Friend WithEvents OleDbCommand5 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbCommand3 As System.Data.OleDb.OleDbCommand
    Friend WithEvents labelEmail As System.Windows.Forms.Label
    Friend WithEvents OleDbDeleteCommand3 As System.Data.OleDb.OleDbCommand
    ''' <summary>
    ''' A single connection object is shared by the form's commands and adapters, so they all target
    ''' the same database file.
    ''' </summary>
    Friend WithEvents OleDbConnection As System.Data.OleDb.OleDbConnection
    Friend WithEvents OleDbSelectCommand1 As System.Data.OleDb.OleDbCommand
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents OleDbInsertCommand4 As System.Data.OleDb.OleDbCommand
    Friend WithEvents txtAddress As System.Windows.Forms.TextBox
    Friend WithEvents OleDbUpdateCommand3 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbDeleteCommand4 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbCommand2 As System.Data.OleDb.OleDbCommand
#End Region

End Class
