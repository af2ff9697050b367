' Declares the state of the main form: its menus, context menus, toolbar and status bar, the
' benefit tab pages with their data grids and grid styles, and the OLE DB connections, commands,
' adapters and typed data sets behind them. Every control and data component is a WithEvents
' field, so a method of the class can bind to its events with a Handles clause, and that binding
' moves with the field whenever it is reassigned. Alongside them are plain fields for the selected
' employer and client, the two connection strings, the column widths and the report file names,
' plus one Public flag, bCanLoad. Only the two constants have initializers, so every other field
' holds Nothing, False or 0 until it is assigned.
Imports System.Data.OleDb
Imports Brarozo.Cyvovan.Common.ModCommon
Imports Brarozo.Cyvovan.General
Imports Brarozo.Cyvovan.Common
Imports Brarozo.Cyvovan.Controls.Extended
Imports Brarozo.Cyvovan.Cars
Imports Brarozo.Cyvovan.Loans
Imports Brarozo.Cyvovan.Benefit
Imports Brarozo.Cyvovan.MileageAllowance
Imports Brarozo.Cyvovan.GeneralBenefit
Imports Brarozo.Cyvovan.Relocation
Imports Brarozo.Cyvovan.Accommodation
Imports Brarozo.Cyvovan.Registration.Masters
Imports Brarozo.Cyvovan.Registration
Imports System.Management

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "
#Region "Menu Items"
    ''' <summary>
    ''' mnuSortTFS, mnuSortSFT and mnuSortSF are declared next to mnuSort. Since each one is
    ''' WithEvents, a Click handler can be attached through Handles with no AddHandler call.
    ''' </summary>
    Private WithEvents mnuSortTFS As System.Windows.Forms.MenuItem
    Private WithEvents mnuEditCar As System.Windows.Forms.MenuItem
    Private WithEvents mnuSortSFT As System.Windows.Forms.MenuItem
    Private WithEvents mnuSortSF As System.Windows.Forms.MenuItem
    Private WithEvents mnuSort As System.Windows.Forms.MenuItem
    Private WithEvents mnuPrintBlank As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' The tax-year items are not kept together: 2003 to 2005 are here, and 2006 to 2014 are
    ''' scattered further down. Search the whole region when looking for one.
    ''' </summary>
    Private WithEvents mnuTaxYear2005 As System.Windows.Forms.MenuItem
    Private WithEvents mnuTaxYear2004 As System.Windows.Forms.MenuItem
    Private WithEvents mnuTaxYear2003 As System.Windows.Forms.MenuItem
    Private WithEvents mnuTaxYear As System.Windows.Forms.MenuItem
    Private WithEvents mnuBringForward As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' An OleDbDataAdapter fills a DataTable by running its SelectCommand when Fill is called.
    ''' Declaring it does not bind it to any grid.
    ''' </summary>
    Private WithEvents daMileage As System.Data.OleDb.OleDbDataAdapter
    ''' <summary>
    ''' These buttons are named after the P9D, P11D, P11Db and P46 forms. They pair by name with the
    ''' mnuP9d, mnuP11d, mnuP11db and mnuP46 menu items and with the report file-name fields below.
    ''' </summary>
    Private WithEvents btnP9D As System.Windows.Forms.Button
    Private WithEvents btnP11D As System.Windows.Forms.Button
    Private WithEvents btnP11Db As System.Windows.Forms.Button
    Private WithEvents btnP46 As System.Windows.Forms.Button
    ''' <summary>
    ''' A ToolBarButton raises no Click event of its own. Clicks arrive through the owning ToolBar's
    ''' ButtonClick event, where e.Button is compared with fields such as this one.
    ''' </summary>
    Private WithEvents ToolBarBtnAddClient As System.Windows.Forms.ToolBarButton
    Private WithEvents daGeneralBenefits As System.Data.OleDb.OleDbDataAdapter
    ''' <summary>
    ''' A separator takes a slot in the toolbar's Buttons collection like any other button, so it
    ''' shifts the index of every button after it. Compare buttons against their fields, not their
    ''' positions.
    ''' </summary>
    Private WithEvents ToolBarSeperator7 As System.Windows.Forms.ToolBarButton
    Private WithEvents mnuHelpContents As System.Windows.Forms.MenuItem
    Private WithEvents mnuS198Claim As System.Windows.Forms.MenuItem
    Private WithEvents mnuTaxYear2006 As System.Windows.Forms.MenuItem
    Private WithEvents mnuTaxYear2007 As System.Windows.Forms.MenuItem
    Private WithEvents mnuS336Claim As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' Generically named items such as MenuItem5 and MenuItem9 to MenuItem13 reveal their role only
    ''' through their Text and the handlers that refer to them.
    ''' </summary>
    Private WithEvents MenuItem5 As System.Windows.Forms.MenuItem
    Private WithEvents ToolBarSeperator6 As System.Windows.Forms.ToolBarButton
    Private WithEvents MenuItem10 As System.Windows.Forms.MenuItem
    Private WithEvents MnuUpdateNotes As System.Windows.Forms.MenuItem
    Private WithEvents MenuItem9 As System.Windows.Forms.MenuItem
    Private WithEvents MenuItem11 As System.Windows.Forms.MenuItem
    Private WithEvents mnuTaxYear2008 As System.Windows.Forms.MenuItem
    Private WithEvents MenuItem12 As System.Windows.Forms.MenuItem
    Private WithEvents MenuItem13 As System.Windows.Forms.MenuItem
    Private WithEvents ToolBarSeperator5 As System.Windows.Forms.ToolBarButton
    Private WithEvents Panel1 As System.Windows.Forms.Panel
    Private WithEvents ToolBarbtnAddCompany As System.Windows.Forms.ToolBarButton
    Private WithEvents ToolBarBtnAddEmployee As System.Windows.Forms.ToolBarButton
    ''' <summary>
    ''' A DataGridTextBoxColumn shows the single DataTable column named by its MappingName, inside
    ''' the DataGridTableStyle that contains it.
    ''' </summary>
    Private WithEvents DataGridTextBoxTotalPasengerPayments As System.Windows.Forms.DataGridTextBoxColumn
    Private WithEvents DataGridTextBoxTotalPassengerMiles As System.Windows.Forms.DataGridTextBoxColumn
    Private WithEvents DataGridTextBoxColumn6 As System.Windows.Forms.DataGridTextBoxColumn
    Private WithEvents mnuHelpIndex As System.Windows.Forms.MenuItem
    Private WithEvents DataGridTextBoxColumn5 As System.Windows.Forms.DataGridTextBoxColumn
    Private WithEvents mnuitemAddRelocation As System.Windows.Forms.MenuItem
    Private WithEvents mnuitemAddAccommodation As System.Windows.Forms.MenuItem
    Private WithEvents mnuitemAddMileage As System.Windows.Forms.MenuItem
    Private WithEvents DataGridTextBoxCostEmployer As System.Windows.Forms.DataGridTextBoxColumn
    Private WithEvents mnuitemAddCar As System.Windows.Forms.MenuItem
    Private WithEvents DataGridTextBoxCostEmployee As System.Windows.Forms.DataGridTextBoxColumn
    Private WithEvents mnuReports As System.Windows.Forms.MenuItem
    Private WithEvents DataGridTextBoxGross As System.Windows.Forms.DataGridTextBoxColumn
    Private WithEvents mnuLicencing As System.Windows.Forms.MenuItem
    Private WithEvents mnuUtils As System.Windows.Forms.MenuItem
    Private WithEvents toolbarbtnSeparator4 As System.Windows.Forms.ToolBarButton
    Private WithEvents toolbarbtnseparator3 As System.Windows.Forms.ToolBarButton
    Private WithEvents toolbarbtnSupport As System.Windows.Forms.ToolBarButton
    Private WithEvents daRelocation As System.Data.OleDb.OleDbDataAdapter
    Private WithEvents mnuOtherReport1 As System.Windows.Forms.MenuItem
    Private WithEvents mnuOtherReport2 As System.Windows.Forms.MenuItem
    Private WithEvents mnuTaxYear2009 As System.Windows.Forms.MenuItem
    Private WithEvents MenuItem15 As System.Windows.Forms.MenuItem
    Private WithEvents toolbarbtnHelp As System.Windows.Forms.ToolBarButton
    Private WithEvents mnuBusinessEditCar As System.Windows.Forms.MenuItem
    Private WithEvents mnuBusinessAddCar As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' A ContextMenu raises Popup just before it is shown. That is the last point at which items
    ''' such as mnuBusinessEditCar can be enabled or disabled for the current row.
    ''' </summary>
    Private WithEvents ctxmnuBusinessCar As System.Windows.Forms.ContextMenu
    Private WithEvents DataGridTextBoxColumnModel As System.Windows.Forms.DataGridTextBoxColumn
    Private WithEvents DataGridTextBoxColumnMake As System.Windows.Forms.DataGridTextBoxColumn
    Private WithEvents MenuIBackup As System.Windows.Forms.MenuItem
    Private WithEvents DataGridTextBoxColumnDescription As System.Windows.Forms.DataGridTextBoxColumn
    Private WithEvents mnuTaxYear2010 As System.Windows.Forms.MenuItem
    Private WithEvents mnuTaxYear2011 As System.Windows.Forms.MenuItem
    Private WithEvents mnuTaxYear2012 As System.Windows.Forms.MenuItem
    Private WithEvents mnuTaxYear2013 As System.Windows.Forms.MenuItem
    Private WithEvents mnuMileageRates As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' The S198, S336 and S232 claim items pair by name with the sS198Report, sS336Report and
    ''' sS232Report fields near the end of the class.
    ''' </summary>
    Private WithEvents mnuS232Claim As System.Windows.Forms.MenuItem
    Private WithEvents mnuTaxYear2014 As System.Windows.Forms.MenuItem
#End Region

#Region "Labels"
    Private WithEvents Label1 As System.Windows.Forms.Label
    Private WithEvents Label2 As System.Windows.Forms.Label
#End Region

#Region "Data Grid Table Styles"
    Private WithEvents DataGridTableStyle2 As System.Windows.Forms.DataGridTableStyle
#End Region

#Region "ComboBoxes"
    Private WithEvents comboClientSelect As System.Windows.Forms.ComboBox
#End Region

#Region "Data Grid Text Box Columns"
    Private WithEvents DataGridTextBoxColumnReg As System.Windows.Forms.DataGridTextBoxColumn
#End Region

#Region "Data Sets"
    ''' <summary>
    ''' This is a typed DataSet held in a WithEvents field. Assigning a new instance detaches
    ''' Handles-bound handlers from the old one and attaches them to the new one.
    ''' </summary>
    Private WithEvents DsBenefits1 As dsBenefits
#End Region

#Region "Data Grid tabkle Styles"
    ''' <summary>
    ''' A table style applies only when its MappingName equals the name of the table bound to the
    ''' grid. Otherwise the grid uses its default layout and ignores every column style in it.
    ''' </summary>
    Private WithEvents dgridstylesBusinessCars As System.Windows.Forms.DataGridTableStyle
#End Region

#Region "Data Grids"
    Private WithEvents dgridBusinessCars As System.Windows.Forms.DataGrid
#End Region

#Region "Data Adapters"
    ''' <summary>
    ''' OLE DB parameters are positional. The "?" placeholders in a command's SQL are filled in the
    ''' order the parameters were added, not by their names.
    ''' </summary>
    Private WithEvents OleDbSelectBusinessCars As System.Data.OleDb.OleDbCommand
    Private WithEvents daBusinessCars As System.Data.OleDb.OleDbDataAdapter
#End Region

#Region "Toolbar Seperators"
    Private WithEvents toolbarbtnSeparator2 As System.Windows.Forms.ToolBarButton
#End Region

#Region "Buttons"
    Private WithEvents btnAddCar As System.Windows.Forms.Button
    Private WithEvents btnEditCar As System.Windows.Forms.Button
#End Region

#Region "Status Bar and Panels"
    ''' <summary>
    ''' A StatusBar shows its panels only when ShowPanels is True. When it is False, the bar shows
    ''' its own Text instead.
    ''' </summary>
    Private WithEvents statusbarClient As System.Windows.Forms.StatusBar
    Private WithEvents statusPanelClient1 As System.Windows.Forms.StatusBarPanel
#End Region

#Region "Menu Items"
    Private WithEvents mnuEdit As System.Windows.Forms.MenuItem
    Private WithEvents mnuEditClient As System.Windows.Forms.MenuItem
    Private WithEvents mnuAddClient As System.Windows.Forms.MenuItem

#End Region

#Region "Context Menus"
    Private WithEvents ctxmnuClienttreeView As System.Windows.Forms.ContextMenu
#End Region

#Region "Buttons"
    Private WithEvents btnAddBenefit As System.Windows.Forms.Button
    Private WithEvents btnEditBenefit As System.Windows.Forms.Button
    Private WithEvents btnDeleteBenefit As System.Windows.Forms.Button
#End Region

#Region "Data Grid Text Box Columns"
    Private WithEvents DataGridTextBoxTaxDeducted As System.Windows.Forms.DataGridTextBoxColumn
    Private WithEvents DataGridTextBoxBusinessMiles As System.Windows.Forms.DataGridTextBoxColumn
    Private WithEvents DataGridTextBoxVehicleType As System.Windows.Forms.DataGridTextBoxColumn
    Private WithEvents DataGridTextBoxAllowance As System.Windows.Forms.DataGridTextBoxColumn

#End Region

    ''' <summary>
    ''' OleDbSelectClientStatus, OleDbUpdateClientStatus, OleDbInsertClientStatus and
    ''' OleDbDeleteClientStatus are spread through the region, next to daClientStatus. An adapter's
    ''' Update sends each changed row through the matching Insert, Update or Delete command and
    ''' throws if the command it needs is not set.
    ''' </summary>
    Private WithEvents OleDbSelectClientStatus As System.Data.OleDb.OleDbCommand
    ''' <summary>
    ''' There is one blank-form item per form. They sit beside mnuPrintBlank and share their P46,
    ''' P11Db, P9D and P11D naming with the report items.
    ''' </summary>
    Private WithEvents mnuBlankP46Car As System.Windows.Forms.MenuItem
    Private WithEvents mnuBlankP11Db As System.Windows.Forms.MenuItem
    Private WithEvents mnuBlankP9D As System.Windows.Forms.MenuItem
    Private WithEvents mnuBlankP11D As System.Windows.Forms.MenuItem
    Private WithEvents MenuItem8 As System.Windows.Forms.MenuItem
    Private WithEvents txtClientSearch As System.Windows.Forms.TextBox
    Private WithEvents mnuAdjustments As System.Windows.Forms.MenuItem
    Private WithEvents dgridAccom As System.Windows.Forms.DataGrid
    Private WithEvents dgridMileage As System.Windows.Forms.DataGrid
    Private WithEvents dgridCars As System.Windows.Forms.DataGrid
    Private WithEvents OleDbSelectRelocation As System.Data.OleDb.OleDbCommand
    Private WithEvents OleDbSelectAccommodation As System.Data.OleDb.OleDbCommand
    Private WithEvents OleDbSelectLoans As System.Data.OleDb.OleDbCommand
    ' WithEvents to data grid text box columns
    Private WithEvents DataGridTextBoxQualExpenses As System.Windows.Forms.DataGridTextBoxColumn

    ' WithEvents to tab pages
    Private WithEvents tabRelocation As System.Windows.Forms.TabPage
    ''' <summary>
    ''' A TabControl raises SelectedIndexChanged when the user moves between pages, such as tabCars,
    ''' tabMileage, tabAccommodation, tabRelocation, tabGeneralBenefit and tabLoanBenefits.
    ''' </summary>
    Private WithEvents tabcontrolBenefits As System.Windows.Forms.TabControl


    Private WithEvents mnuEditRelocation As System.Windows.Forms.MenuItem
    Private WithEvents mnuAddRelocation As System.Windows.Forms.MenuItem
    Private WithEvents ctxmnuRelocation As System.Windows.Forms.ContextMenu


    ' WithEvents to data grid text box columns to display currency

    Private WithEvents DataGridTextBoxCostAccom As System.Windows.Forms.DataGridTextBoxColumn
    Private WithEvents dridstyleRelocation As System.Windows.Forms.DataGridTableStyle

    ''' <summary>
    ''' A Splitter resizes the control docked just before it in the docking order. Moving either the
    ''' splitter or panelClients in that order changes which control it resizes.
    ''' </summary>
    Private WithEvents splitterClientSearch As System.Windows.Forms.Splitter
    Private WithEvents mnuHelp As System.Windows.Forms.MenuItem
    Private WithEvents mnuAbout As System.Windows.Forms.MenuItem
    Private WithEvents panelButtons As System.Windows.Forms.Panel

    Private WithEvents dgridRelocation As System.Windows.Forms.DataGrid
    ''' <summary>
    ''' This is the project's own ClientTreeView control. Its events reach this class through
    ''' WithEvents in the same way the standard controls' events do.
    ''' </summary>
    Private WithEvents clienttreeviewClient As Brarozo.Cyvovan.ClientTreeView.ClientTreeView
    Private WithEvents DataGridTextBoxAnnualValue As System.Windows.Forms.DataGridTextBoxColumn
    Private WithEvents splitterVertical As System.Windows.Forms.Splitter
    ''' <summary>
    ''' statusPanel1 and statusPanel2 belong by name to statusMain. statusPanelClient1 goes with
    ''' statusbarClient.
    ''' </summary>
    Private WithEvents statusPanel2 As System.Windows.Forms.StatusBarPanel
    Private WithEvents toolbarMain As System.Windows.Forms.ToolBar
    Private WithEvents DataGridTextBoxToDate As System.Windows.Forms.DataGridTextBoxColumn
    Private WithEvents mnuAdd As System.Windows.Forms.MenuItem
    Private WithEvents statusPanel1 As System.Windows.Forms.StatusBarPanel
    Private WithEvents statusMain As System.Windows.Forms.StatusBar
    Private WithEvents DataGridTextBoxFromDate As System.Windows.Forms.DataGridTextBoxColumn
    Private WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Private WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Private WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Private WithEvents OleDbSelectCommand1 As System.Data.OleDb.OleDbCommand
    Private WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    Private WithEvents ctxtmnuBenefits As System.Windows.Forms.ContextMenu
    ''' <summary>
    ''' The toolbar picks each button's picture by its ImageIndex in this list, so inserting an
    ''' image shifts the picture of every later index.
    ''' </summary>
    Private WithEvents imagelistToolbar As System.Windows.Forms.ImageList
    Private WithEvents DataGridTextBoxDescription As System.Windows.Forms.DataGridTextBoxColumn
    ''' <summary>
    ''' This update, insert and delete set for client benefits works with OleDbSelectCommandBenefit.
    ''' Each command needs a Connection before it can run.
    ''' </summary>
    Private WithEvents OleDbUpdateCommandClientBenefit As System.Data.OleDb.OleDbCommand
    Private WithEvents OleDbInsertCommandClientBenefit As System.Data.OleDb.OleDbCommand
    Private WithEvents OleDbDeleteCommandClientBenefit As System.Data.OleDb.OleDbCommand
    Private WithEvents OleDbSelectCommandBenefit As System.Data.OleDb.OleDbCommand
    Private WithEvents OleDbCommandAllClientsBenefits As System.Data.OleDb.OleDbCommand


    Private WithEvents mnuitemNew As System.Windows.Forms.MenuItem
    Private WithEvents mnuitemEdit As System.Windows.Forms.MenuItem


    Private WithEvents DataGridTextBoxAddress As System.Windows.Forms.DataGridTextBoxColumn
    Private WithEvents imagelistButtons As System.Windows.Forms.ImageList
    Private WithEvents toolbarbtnReports As System.Windows.Forms.ToolBarButton
    Private WithEvents mnuP11dreport As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' Grid table styles are spelled inconsistently (dgridstyle, dgridstyles, dridstyle,
    ''' dridstyles), so search by each spelling when looking for one.
    ''' </summary>
    Private WithEvents dgridstyleAccom As System.Windows.Forms.DataGridTableStyle
    Private WithEvents mnuitemP46CarReport As System.Windows.Forms.MenuItem
    Private WithEvents mnuitemP11dbReport As System.Windows.Forms.MenuItem
    Private WithEvents panelClients As System.Windows.Forms.Panel

    Private WithEvents ctxmnuReports As System.Windows.Forms.ContextMenu
    Private WithEvents daAccommodation As System.Data.OleDb.OleDbDataAdapter


    Private WithEvents menuitemP9dReport As System.Windows.Forms.MenuItem

    ' WithEvents to data grids
    Private WithEvents dgridGeneralBenefits As System.Windows.Forms.DataGrid
    ''' <summary>
    ''' daLoanBenefits is the adapter named for the loans grid. Its columns below (borrowers,
    ''' amounts outstanding, interest paid, cash equivalent) appear in dgridstyleLoans by name.
    ''' </summary>
    Private WithEvents daLoanBenefits As System.Data.OleDb.OleDbDataAdapter

    Private WithEvents OleDbSelectEmployeesCars As System.Data.OleDb.OleDbCommand

    ' WithEvents to data grid text box columns
    Private WithEvents DataGridTextBoxColumn7 As System.Windows.Forms.DataGridTextBoxColumn
    Private WithEvents DataGridTextBoxColumn8 As System.Windows.Forms.DataGridTextBoxColumn
    Private WithEvents dgridLoanBenefits As System.Windows.Forms.DataGrid

    Private WithEvents OleDbSelectCompanyEmployees As System.Data.OleDb.OleDbCommand
    Private WithEvents dgridstyleLoans As System.Windows.Forms.DataGridTableStyle

    Private WithEvents DataGridTextBoxColumn11 As System.Windows.Forms.DataGridTextBoxColumn
    ''' <summary>
    ''' A column's Format string, such as a currency format, applies only to how values are shown.
    ''' The value stored in the bound row stays numeric.
    ''' </summary>
    Private WithEvents columnBorrowers As System.Windows.Forms.DataGridTextBoxColumn
    Private WithEvents OleDbSelectCars As System.Data.OleDb.OleDbCommand

    Private WithEvents columnOutstandingMade As System.Windows.Forms.DataGridTextBoxColumn
    Private WithEvents OleDbUpdateClientStatus As System.Data.OleDb.OleDbCommand
    Private WithEvents columnOutstandingDischarged As System.Windows.Forms.DataGridTextBoxColumn
    Private WithEvents columnInterestPaid As System.Windows.Forms.DataGridTextBoxColumn
    Private WithEvents columnCashEquivalent As System.Windows.Forms.DataGridTextBoxColumn
    Private WithEvents ctxtmnuLoanBenefits As System.Windows.Forms.ContextMenu


    Private WithEvents mnuitemAddLoan As System.Windows.Forms.MenuItem
    Private WithEvents mnuitemEditLoan As System.Windows.Forms.MenuItem


    Private WithEvents ctxtmnuAllBenefits As System.Windows.Forms.ContextMenu
    Private WithEvents mnuitemAddGeneral As System.Windows.Forms.MenuItem
    Private WithEvents mnuitemAddLoanBenefit As System.Windows.Forms.MenuItem

    Private WithEvents OleDbInsertClientStatus As System.Data.OleDb.OleDbCommand

    ''' <summary>
    ''' A MainMenu appears on the form only once it is assigned to the form's Menu property. Until
    ''' then its items exist but are never shown.
    ''' </summary>
    Private WithEvents mnuMain As System.Windows.Forms.MainMenu
    Private WithEvents toolbarbtnBenefits As System.Windows.Forms.ToolBarButton
    Private WithEvents mnuFile As System.Windows.Forms.MenuItem
    Private WithEvents tabGeneralBenefit As System.Windows.Forms.TabPage
    Private WithEvents mnuExit As System.Windows.Forms.MenuItem
    Private WithEvents tabLoanBenefits As System.Windows.Forms.TabPage
    Private WithEvents toolbarbtnSeparator As System.Windows.Forms.ToolBarButton
    Private WithEvents toolbarbtnWorkSheets As System.Windows.Forms.ToolBarButton
    Private WithEvents mnuP11d As System.Windows.Forms.MenuItem
    Private WithEvents mnuP9d As System.Windows.Forms.MenuItem
    Private WithEvents mnuP11db As System.Windows.Forms.MenuItem
    Private WithEvents mnuP46 As System.Windows.Forms.MenuItem
    Private WithEvents OleDbDeleteClientStatus As System.Data.OleDb.OleDbCommand
    Private WithEvents mnuWorksheets As System.Windows.Forms.MenuItem
    Private WithEvents MenuItem6 As System.Windows.Forms.MenuItem
    Private WithEvents menuEdit As System.Windows.Forms.MenuItem
    Private WithEvents mnuP9dStatus As System.Windows.Forms.MenuItem
    Private WithEvents mnuEditAllocation As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' There are two OLE DB connections, pairing by name with sP11dConnection and
    ''' sCentralConnection below. An OleDbConnection's ConnectionString can only be changed while it
    ''' is closed.
    ''' </summary>
    Private WithEvents OleDbConnectionP11d As System.Data.OleDb.OleDbConnection
    Private WithEvents OleDbConnectionCentralDB As System.Data.OleDb.OleDbConnection
    Private WithEvents daClientStatus As System.Data.OleDb.OleDbDataAdapter
    Private WithEvents tabCars As System.Windows.Forms.TabPage

    ' WithEvents to Adapters
    Private WithEvents daClientCars As System.Data.OleDb.OleDbDataAdapter
    ''' <summary>
    ''' daClientCars, daCompanyEmployees and daEmployeesCars each run their own select command. They
    ''' fill separate tables, so a row changed through one adapter is not seen by the others until
    ''' they are filled again.
    ''' </summary>
    Private WithEvents daCompanyEmployees As System.Data.OleDb.OleDbDataAdapter
    Private WithEvents daEmployeesCars As System.Data.OleDb.OleDbDataAdapter

    Private WithEvents OleDbSelectGeneralBenefits As System.Data.OleDb.OleDbCommand

    Private WithEvents dgridstylesCars As System.Windows.Forms.DataGridTableStyle

    Private WithEvents DataGridTextBoxColumn10 As System.Windows.Forms.DataGridTextBoxColumn
    Private WithEvents DataGridTextBoxColumn12 As System.Windows.Forms.DataGridTextBoxColumn
    Private WithEvents DataGridTextBoxColumn13 As System.Windows.Forms.DataGridTextBoxColumn

    ''' <summary>
    ''' There are separate context menus for cars and vans, each with its own add and edit items, so
    ''' their handlers can tell which kind was chosen without checking the grid.
    ''' </summary>
    Private WithEvents ctxmnuCars As System.Windows.Forms.ContextMenu
    Private WithEvents mnuAddAllocation As System.Windows.Forms.MenuItem
    Private WithEvents mnuAddCar As System.Windows.Forms.MenuItem

    Private WithEvents ctxmnuVans As System.Windows.Forms.ContextMenu
    Private WithEvents mnuAddVan As System.Windows.Forms.MenuItem
    Private WithEvents mnuEditVan As System.Windows.Forms.MenuItem

    Private WithEvents tabMileage As System.Windows.Forms.TabPage

    Private WithEvents ctxmnuMileage As System.Windows.Forms.ContextMenu

    Private WithEvents OleDbSelectBenefits As System.Data.OleDb.OleDbCommand


    Private WithEvents mnuAddMileage As System.Windows.Forms.MenuItem
    Private WithEvents mnuEditMileage As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' This second typed DataSet, of type dsAdjustments, is kept apart from DsBenefits1.
    ''' mnuAdjustments is the menu item named for it.
    ''' </summary>
    Private WithEvents DsAdjustments1 As dsAdjustments

    Private WithEvents tabAccommodation As System.Windows.Forms.TabPage

    Private WithEvents ctxmnuAccom As System.Windows.Forms.ContextMenu
    Private WithEvents mnuAddAccom As System.Windows.Forms.MenuItem
    Private WithEvents mnuEditAccom As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' The status items sit under mnuP11dStatus and name the stages no details, in progress,
    ''' finished and sent to employee. They pair by name with the client-status commands.
    ''' </summary>
    Private WithEvents mnuP11dStatus As System.Windows.Forms.MenuItem
    Private WithEvents mnuNoDetailsStatus As System.Windows.Forms.MenuItem
    Private WithEvents mnuInProgreeStatus As System.Windows.Forms.MenuItem
    Private WithEvents mnuFinishedStatus As System.Windows.Forms.MenuItem
    Private WithEvents mnuSentToEmployeeStatus As System.Windows.Forms.MenuItem

    ' WithEvents to data grid table styles
    Private WithEvents dridstylesMileage As System.Windows.Forms.DataGridTableStyle

    Private WithEvents MenuItem7 As System.Windows.Forms.MenuItem
    Private WithEvents mnuP11dStatusReport As System.Windows.Forms.MenuItem
    Private WithEvents mnuClientSelect As System.Windows.Forms.MenuItem
#End Region

#Region "*************** private data defenitions ***************"
    ''' <summary>
    ''' This starts False.
    ''' </summary>
    Private m_bIsEmployeeSelected As Boolean
    ''' <summary>
    ''' This starts as Nothing, so calling an instance method such as Trim on it before assignment
    ''' throws NullReferenceException.
    ''' </summary>
    Private m_ClientName As String
    ''' <summary>
    ''' This starts at 0, which is also the Integer default, so a stored 0 cannot be told apart from
    ''' a value that was never set.
    ''' </summary>
    Private m_EmployerId As Integer

    ''' <summary>
    ''' This is an untyped DataSet, separate from DsBenefits1 and DsAdjustments1. Its table names
    ''' are strings, checked only when the code runs.
    ''' </summary>
    Private dsDataSet As DataSet

    ' variable to indicate whether this module has been 
    ' licensed for use
    ''' <summary>
    ''' This starts as Nothing, the same as the data set fields above.
    ''' </summary>
    Private dtColumnWidths As DataTable

    'create two strings to hold the connection strings to the
    'data files

    Private sP11dConnection As String

    ''' <summary>
    ''' These strings hold connection strings. They cannot take effect on an OleDbConnection while
    ''' it is open.
    ''' </summary>
    Private sCentralConnection As String

    ''' <summary>
    ''' This is Public, so any code holding a frmMain reference can read or change it. It starts
    ''' False.
    ''' </summary>
    Public bCanLoad As Boolean

    ''' <summary>
    ''' This holds the TabPage itself rather than an index, so reordering the pages does not change
    ''' which page it refers to.
    ''' </summary>
    Private m_SelectedTab As TabPage
    ''' <summary>
    ''' As a Const, it cannot change at run time.
    ''' </summary>
    Const m_ProductCode As Integer = 3
    ''' <summary>
    ''' This is a Const fixed at 2013. The tax-year menu items are ordinary fields, so a choice made
    ''' at run time cannot change this value.
    ''' </summary>
    Const TAX_YEAR As Integer = 2013

    ' these string variables hold the report file names which the 
    ' report has to open when it generates a crystal report.
    Private sWS1Report As String
    ''' <summary>
    ''' sWS1Report to sWS6Report are set apart from the form reports below. Like every other
    ''' report-name field, each one starts as Nothing.
    ''' </summary>
    Private sWS2Report As String
    Private sWS3Report As String
    Private sWS4Report As String
    Private sWS5Report As String
    Private sWS6Report As String


    ' these string variables hold the report file names which the 
    ' report has to open when it generates a crystal report.
    Private sP11dReport As String
    ''' <summary>
    ''' Each report file-name field starts as Nothing, so a report opened before it is assigned has
    ''' no file name to load.
    ''' </summary>
    Private sP46Report As String
    Private sP9dReport As String
    Private sP11dbReport As String
    Private sP11dStatusReport As String
    Private sP11dCarAllocationReport As String
    Private sClass1aReport As String

    ' the cars use different crystal reports: sCarsReport for the P11db
    ' and sClass1aReport for the P11d
    Private sCarsReport As String

    ' S198, S336 and S232 claim reports
    Private sS198Report As String
    ''' <summary>
    ''' The claim report names pair by name with the mnuS198Claim, mnuS336Claim and mnuS232Claim
    ''' menu items.
    ''' </summary>
    Private sS336Report As String
    Private sS232Report As String
    ' assets schedule report
    Private sAssetsScheduleReport As String

#End Region

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

End Class
