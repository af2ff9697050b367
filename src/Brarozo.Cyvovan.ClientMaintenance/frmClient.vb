' Defines the client maintenance window: a form whose designer-built controls cover personal,
' contact, business, department and notes data, next to a client tree view. The constructor builds
' the controls, keeps the tax year and an optional status bar panel, and creates two Jet database
' connections from Globals.DataPath. It also creates an empty typed client table and a licencing
' object. Dispose tears down the designer components and hands that same licencing object to the
' businesses collection's cleanup, so that object lives for the whole life of the form.
#Region "Imports statements"

Imports System.Data.OleDb
Imports System.Xml.XPath
Imports Brarozo.Cyvovan.ClientTreeView
Imports Brarozo.Cyvovan.Common
Imports Brarozo.Cyvovan.Controls
Imports Brarozo.Cyvovan.P11d
Imports Brarozo.Cyvovan
Imports Brarozo.Cyvovan.CCentralLicences
Imports Brarozo.Cyvovan.Print
Imports Brarozo.Cyvovan.Controls.Extended

#End Region

Partial Public Class frmClient
    Inherits System.Windows.Forms.Form

#Region "Declarations"

    ''' <summary>
    ''' Declaring these Friend fields WithEvents lets handlers attach with Handles clauses.
    ''' InitializeComponent assigns them, so every field is Nothing until the constructor has called
    ''' it.
    ''' </summary>
    Friend WithEvents labelWorkNumber As System.Windows.Forms.Label
    Friend WithEvents mnuitemDelete As System.Windows.Forms.MenuItem
    Friend WithEvents labelEmployerID As System.Windows.Forms.Label
    Friend WithEvents radioFemale As System.Windows.Forms.RadioButton
    Friend WithEvents radioMale As System.Windows.Forms.RadioButton
    Friend WithEvents groupboxSex As System.Windows.Forms.GroupBox
    Friend WithEvents checkboxDirector As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' The tax reference, work number, district, tax code, date, e-mail and telephone fields use
    ''' control types from Brarozo.Cyvovan.Controls.Extended, so any input checking they do lives in
    ''' that library rather than here.
    ''' </summary>
    Friend WithEvents txtPAYEReference As Brarozo.Cyvovan.Controls.Extended.TaxRefBox
    Friend WithEvents txtWorkId As Brarozo.Cyvovan.Controls.Extended.WorkNumberBox
    Friend WithEvents txtNINO As System.Windows.Forms.TextBox
    Friend WithEvents mnuMain As System.Windows.Forms.MainMenu
    Friend WithEvents mnuFile As System.Windows.Forms.MenuItem
    Friend WithEvents btnDepartmentRemove As System.Windows.Forms.Button
    Friend WithEvents mnuExit As System.Windows.Forms.MenuItem
    Friend WithEvents mnuImport As System.Windows.Forms.MenuItem
    Friend WithEvents mnuPAYEImport As System.Windows.Forms.MenuItem
    Friend WithEvents mnuPAYEUpdate As System.Windows.Forms.MenuItem
    Friend WithEvents txtPAYEDistrict As Brarozo.Cyvovan.Controls.Extended.TaxDistrictBox
    Friend WithEvents txtTaxCode As Brarozo.Cyvovan.Controls.Extended.TaxCodeBox
    Friend WithEvents txtDOB As Brarozo.Cyvovan.Controls.Extended.DateTimePicker
    Friend WithEvents labelDOB As System.Windows.Forms.Label
    Friend WithEvents labelTaxCode As System.Windows.Forms.Label
    Friend WithEvents LableNINO As System.Windows.Forms.Label
    Friend WithEvents mnuitemAddClient As System.Windows.Forms.MenuItem
    Friend WithEvents labelTaxDistrict As System.Windows.Forms.Label
    Friend WithEvents btnDepartmentAdd As System.Windows.Forms.Button
    Friend WithEvents labelPAYETaxREference As System.Windows.Forms.Label
    Friend WithEvents lableAccountOffice As System.Windows.Forms.Label
    Friend WithEvents txtAccountOffice As System.Windows.Forms.TextBox
    Friend WithEvents btnApply As System.Windows.Forms.Button
    Friend WithEvents btnGetPAYEdata As System.Windows.Forms.Button
    Friend WithEvents btnRefreshPAYEdata As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents txtPostcode As System.Windows.Forms.TextBox
    Friend WithEvents btnRename As System.Windows.Forms.Button
    Friend WithEvents lblPMWDataFile As System.Windows.Forms.Label
    Friend WithEvents txtPMWDatafile As System.Windows.Forms.TextBox
    Friend WithEvents lvDepartments As System.Windows.Forms.ListView
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox6 As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox

    Friend WithEvents txtBusinessName As System.Windows.Forms.TextBox
    Friend WithEvents txtBusinessID As System.Windows.Forms.TextBox
    Friend WithEvents txtInitial As System.Windows.Forms.TextBox
    Friend WithEvents labelBusinessID As System.Windows.Forms.Label
    Friend WithEvents btnAccept As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents statusClient As System.Windows.Forms.StatusBar
    Friend WithEvents labelDepartments As System.Windows.Forms.Label
    Friend WithEvents tabClientData As System.Windows.Forms.TabControl
    Friend WithEvents splitterClient As System.Windows.Forms.Splitter
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents menuTreeView As System.Windows.Forms.ContextMenu
    Friend WithEvents tabContact As System.Windows.Forms.TabPage
    Friend WithEvents tabNotes As System.Windows.Forms.TabPage
    Friend WithEvents tabPersonal As System.Windows.Forms.TabPage
    Friend WithEvents txtAddress As System.Windows.Forms.TextBox
    Friend WithEvents labelEmail As System.Windows.Forms.Label
    Friend WithEvents txtEmail As Brarozo.Cyvovan.Controls.Extended.eMailBox
    Friend WithEvents labelFax As System.Windows.Forms.Label
    Friend WithEvents txtFax As Brarozo.Cyvovan.Controls.Extended.TelephoneBox
    Friend WithEvents labelTelephone As System.Windows.Forms.Label
    Friend WithEvents tabDepartments As System.Windows.Forms.TabPage
    Friend WithEvents labelAddress As System.Windows.Forms.Label
    Friend WithEvents labelPostcode As System.Windows.Forms.Label
    Friend WithEvents txtTelephone As Brarozo.Cyvovan.Controls.Extended.TelephoneBox
    Friend WithEvents labelMemo As System.Windows.Forms.Label
    Friend WithEvents labelClientID As System.Windows.Forms.Label
    Friend WithEvents labelTitle As System.Windows.Forms.Label
    Friend WithEvents labelSurname As System.Windows.Forms.Label
    Friend WithEvents labelForename As System.Windows.Forms.Label
    Friend WithEvents txtClientID As System.Windows.Forms.TextBox
    Friend WithEvents txtSurname As System.Windows.Forms.TextBox
    Friend WithEvents txtTitle As System.Windows.Forms.TextBox
    Friend WithEvents txtForename As System.Windows.Forms.TextBox
    Friend WithEvents panelBtns As System.Windows.Forms.Panel
    Friend WithEvents txtMemo As System.Windows.Forms.TextBox
    Friend WithEvents tabBusiness As System.Windows.Forms.TabPage
    Friend WithEvents labelBusinessName As System.Windows.Forms.Label
    Friend WithEvents labelBusType As System.Windows.Forms.Label
    Friend WithEvents labelInitial As System.Windows.Forms.Label
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents labelContact As System.Windows.Forms.Label
    Friend WithEvents txtContact As System.Windows.Forms.TextBox
    Friend WithEvents checkboxCustomer As System.Windows.Forms.CheckBox
    Friend WithEvents checkboxSupplier As System.Windows.Forms.CheckBox
    Friend WithEvents panelClients As System.Windows.Forms.Panel
    ''' <summary>
    ''' The client tree sits in panelClients beside the tab pages, with splitterClient between them
    ''' in the designer layout.
    ''' </summary>
    Friend WithEvents tvClient As Brarozo.Cyvovan.ClientTreeView.ClientTreeView
    Friend WithEvents txtEmployerID As System.Windows.Forms.TextBox

#End Region

#Region "Variables"
    ''' <summary>
    ''' This stays Nothing when the caller passes no panel, so any code that writes status text
    ''' through it has to allow for that case.
    ''' </summary>
    Private omdiStatusbar As StatusBarPanel = Nothing
    Private iLastClientID As Integer
    ''' <summary>
    ''' The constructor copies this from its optional taxYear argument. Nothing for an Integer is 0,
    ''' so a form built without a year holds 0 here.
    ''' </summary>
    Private m_taxYear As Integer
    Private m_ClientID As Integer

    ''' <summary>
    ''' A client type starts as "X" before any client is loaded.
    ''' </summary>
    Private m_ClientType As String = "X"
    Private m_Employee As Employee
    Private m_Business As Business
    Private cBusinesses As Businesses
    Private cClientTypes As ClientTypes
    Private dtClients As dsClientData.ClientDataDataTable
    ''' <summary>
    ''' These three flags start False, and only later code sets them.
    ''' </summary>
    Private m_NINumberMissing As Boolean = False
    Private bLoading As Boolean = False
    Private bChanged As Boolean = False
    ''' <summary>
    ''' This is public and is not set in the shown code, so it is Nothing until something outside
    ''' this form or a later routine assigns it.
    ''' </summary>
    Public dtTable As DataTable
    ''' <summary>
    ''' One instance is created in the constructor with argument 3 and passed back to
    ''' cBusinesses.Cleanup in Dispose, so both calls see the same object.
    ''' </summary>
    Private m_objCCommon As Brarozo.Cyvovan.CCentralLicences.CLicencing
    Private Const BRAROZO_SALES_BUSINESS As String = "01632 960100"
    Private Const BRAROZO_SALES_ACCOUNTANT As String = "01632 960200"
    ''' <summary>
    ''' The two connections are only constructed, not opened, in the constructor; they point at
    ''' Centraldb.mdb and P11d.mdb respectively.
    ''' </summary>
    Private cnConn As OleDbConnection
    Private cnP11d As OleDbConnection

#End Region

#Region "Public Routine Displayclients"
    ''' <summary>
    ''' InitializeComponent runs first so every WithEvents control exists before anything else in
    ''' the form touches it. taxYear is ByRef but only read here.
    ''' </summary>
    Public Sub New(Optional ByRef taxYear As Integer = Nothing, Optional ByVal c_StatusBar As StatusBarPanel = Nothing)
        InitializeComponent()
        m_taxYear = taxYear
        ' The path is plain concatenation, so Globals.DataPath must end with a separator. For
        ' example, "C:\Data\" gives Data Source=C:\Data\Centraldb.mdb, while "C:\Data" gives
        ' C:\DataCentraldb.mdb.
        cnConn = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;Data Source=" & Globals.DataPath & "Centraldb.mdb")
        cnP11d = New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;Data Source=" & Globals.DataPath & "P11d.mdb")
        ' The typed table starts empty, and this form fills it separately from the database
        ' connections above.
        dtClients = New dsClientData.ClientDataDataTable
        m_objCCommon = New Brarozo.Cyvovan.CCentralLicences.CLicencing(3)
        ' The panel is stored by reference, so text set through omdiStatusbar appears on the
        ' caller's status bar.
        omdiStatusbar = c_StatusBar

    End Sub
#End Region

#Region "Windows Form Designer generated code"

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' When disposing is True, this releases the designer container and then the businesses
    ''' collection; when called with False, only the base class runs.
    ''' </summary>
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
                ' The businesses cleanup is nested inside the components check, so it runs only
                ' when both components and cBusinesses are set. It receives m_objCCommon, the
                ' licencing object made in the constructor.
                If Not (cBusinesses Is Nothing) Then
                    cBusinesses.Cleanup(m_objCCommon)
                End If
            End If
        End If

        ' The base Form dispose runs on every path, whatever the value of disposing, so the window
        ' handle and base resources are released even when nothing above ran.
        MyBase.Dispose(disposing)
    End Sub

#End Region

End Class
