Imports s = System
Imports System
Imports System.Collections.Generic
Imports Brarozo.Cyvovan.ClientTreeView
Imports System.Data.SqlClient
Imports System.Data
Imports Brarozo.Cyvovan.Common
Imports Brarozo.Cyvovan.CCentralLicences
Public Class objClientMaintenance

    Const m_ProductCodePayRoll As Integer = 1
    Const m_ProductCodeFinancials As Integer = 2
    Const m_ProductCodeP11d As Integer = 3


    ''' <summary>
    ''' Displays the client detail form
    ''' </summary>
    ''' <param name="ClientID"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function EditClient(ByVal ClientID As Integer)

        Dim objForm As New frmClientData

        ' ClientID 0 opens the form with no client preselected. The client is selected once the
        ' form's own Load has built the tree.
        If ClientID <> 0 Then
            AddHandler objForm.Load, Sub() objForm.SelectClient(ClientID)
        End If
        objForm.ShowDialog()

    End Function

    ''' <summary>
    ''' Pops up a form that allows the user to select a client (from tree view) 
    ''' </summary>
    ''' <param name="taxYear"></param>
    ''' <param name="c_StatusBar"></param>
    ''' <returns></returns>
    ''' <remarks>Returns the NamesPayee Id</remarks>
    Public Overloads Function ClientSelect(Optional ByRef taxYear As Integer = 0,
                                           Optional ByVal c_StatusBar As  _
                                           System.Windows.Forms.StatusBarPanel = Nothing) As Integer

        Dim frmTree As frmClient
        Dim lngSelectedID As Integer
        Dim result As DialogResult
        Dim ctNodeTag As ClientTreeView.ClientTreeView.tagClient
        Dim ex As Exception

        lngSelectedID = 0
        frmTree = New frmClient(taxYear, c_StatusBar)
        ' Mono forgets a tree's selection once the dialog's window is gone, so it is read as the
        ' dialog closes.
        Dim tnSelected As TreeNode = Nothing
        AddHandler frmTree.FormClosed, Sub() tnSelected = frmTree.tvClient.SelectedNode

        Try
            result = frmTree.ShowDialog()
            If result = DialogResult.OK Then
                ' A non-empty tree with no selected node makes SelectedNode Nothing, so the
                ' next line throws; the Catch below turns that into a message and a return of
                ' 0.
                If frmTree.tvClient.Nodes.Count <> 0 Then
                    ctNodeTag = CType(tnSelected.Tag, Brarozo.Cyvovan.ClientTreeView.ClientTreeView.tagClient)
                    lngSelectedID = ctNodeTag.ClientId
                Else
                    'no nodes in tree
                    lngSelectedID = 0
                End If
            End If
        Catch ex
            ' Errors are shown here and never rethrown, so 0 means a cancelled dialog, an
            ' empty tree or a failure alike.
            MsgBox("Client Select failure: " & ex.Message)
        End Try
        Return lngSelectedID
    End Function

    ''' <summary>
    ''' Pops up a form that allows the user to select a client (from tree view) 
    ''' </summary>
    ''' <param name="strName"></param>
    ''' <returns></returns>
    ''' <remarks>Returns the NamesPayee Id</remarks>
    Public Overloads Function ClientSelect(ByRef strName As String) As Integer

        Dim frmTree As frmClient
        Dim lngSelectedID As Integer
        Dim result As DialogResult
        Dim ctNodeTag As ClientTreeView.ClientTreeView.tagClient
        Dim ex As Exception

        lngSelectedID = 0
        frmTree = New frmClient(0, Nothing)
        ' Mono forgets a tree's selection once the dialog's window is gone, so it is read as the
        ' dialog closes.
        Dim tnSelected As TreeNode = Nothing
        AddHandler frmTree.FormClosed, Sub() tnSelected = frmTree.tvClient.SelectedNode

        Try
            result = frmTree.ShowDialog()
            If result = DialogResult.OK Then
                ' There is no node-count check in this overload, so an empty tree or no
                ' selection reaches the Catch and returns 0.
                ctNodeTag = CType(tnSelected.Tag, Brarozo.Cyvovan.ClientTreeView.ClientTreeView.tagClient)
                lngSelectedID = ctNodeTag.ClientId
                ' strName is written only after OK with a selected node; otherwise the
                ' caller's value stays unchanged.
                strName = tnSelected.Text
            End If
        Catch ex
            MsgBox("Client Select failure: " & ex.Message)
        End Try
        Return lngSelectedID
    End Function

    ''' <summary>
    ''' Launches the form used to capture the details of a new client
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function NewClient() As Boolean
        ' The result is always True, whatever the user does in the form, so callers cannot
        ' tell a saved client from a cancelled one.
        NewClient = True
        Dim objForm As New frmClientData
        ' The client is added once the form's own Load has filled the data.
        AddHandler objForm.Load, Sub() objForm.AddClient(0)
        objForm.ShowDialog()
    End Function

    ''' <summary>
    ''' Launches the form used to capture the details of a new client
    ''' </summary>
    ''' <param name="iEmployerId">Passing Employer Id will go straight to employee</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function NewClient(ByVal iEmployerId As Integer) As Boolean
        NewClient = True
        Dim objForm As New frmClientData
        AddHandler objForm.Load, Sub() objForm.AddClient(iEmployerId)
        objForm.ShowDialog()
    End Function

    ''' <summary>
    ''' Launches the form used to capture the details of a new client
    ''' </summary>
    ''' <param name="iEmployerId">Passing Employer Id will go straight to employee</param>
    ''' <param name="iClientType">Type of Client 0 - Company ,1-Partnership ,2-TradeName-4-Individual</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function NewClient(ByVal iEmployerId As Integer, ByVal iClientType As Integer) As Boolean
        NewClient = True
        Dim objForm As New frmClientData
        AddHandler objForm.Load, Sub() objForm.AddClient(iEmployerId, iClientType)
        ' This overload opens the form through ShowNew with the client type instead of
        ' ShowDialog.
        objForm.ShowNew(iClientType)
    End Function

    ''' <summary>
    ''' Launches the form used to capture the details of an 
    ''' existing client and allows them to be deleted. 
    ''' </summary>
    ''' <param name="ClientID"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function DeleteClient(ByVal ClientID As Integer)
        Dim objForm As New frmClientData

        ' Show is modeless, so the form is already open when DeleteClient runs on it, and this
        ' method returns without waiting for the form to close.
        objForm.Show()
        objForm.DeleteClient(ClientID)
    End Function

    ''' <summary>
    ''' Returns a dataTable (containing NamesPayeeId and Name) representing a list of clients.
    ''' </summary>
    ''' <param name="EmployerID">The id of the employer whose payees are required. If not supplied, all clients are returned</param>
    ''' <param name="bIncludeEmployer">Indicates that the employer must be included in the data returned</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function GetClientTable(iProductId As Integer, Optional ByVal EmployerID As Integer = 0, Optional ByVal bIncludeEmployer As Boolean = True) As System.Data.DataTable
        Dim dt As dsClientData.ClientDataDataTable
        Dim frmClientForStructure As frmClient
        ' The form is only created to reach LoadClientTable; it is built with tax year 0 and
        ' no status bar and is never shown.
        frmClientForStructure = New frmClient(0, Nothing)
        dt = New dsClientData.ClientDataDataTable
        ' The table returned is whatever LoadClientTable builds from EmployerID alone;
        ' iProductId and bIncludeEmployer do not change it.
        dt = frmClientForStructure.LoadClientTable(EmployerID)

        Return dt
    End Function

    ''' <summary>
    ''' Returns a dataTable (containing EmployeeID and Name) representing the record of a single employee
    ''' </summary>
    ''' <param name="EmployeeID">The id of the employee whose name is required.</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function GetEmployeeTable(iProductId As Integer, ByVal EmployeeID As Integer) As System.Data.DataTable
        Dim dt As dsClientData.ClientDataDataTable
        Dim frmClientForStructure As frmClient
        frmClientForStructure = New frmClient(0, Nothing)
        dt = New dsClientData.ClientDataDataTable
        ' As in GetClientTable, only EmployeeID decides the rows; iProductId does not change
        ' them.
        dt = frmClientForStructure.LoadEmployeeTable(EmployeeID)

        Return dt
    End Function


    Public Sub GetClientDetails(ByVal ClientId As Integer, _
                       ByRef EmployerName As String, _
                       ByRef PAYERef As String, _
                       ByRef AccountsOfficeRef As String, _
                       ByRef EmployeeName As String, _
                       ByRef WorksNumber As String, _
                       ByRef NINo As String)

        ' The four string literals go to ByRef parameters, so VB passes temporaries and
        ' DateOfBirth, Gender, Surname and Forename are dropped.
        Me.GetClientDetails(ClientId, EmployerName, PAYERef, AccountsOfficeRef, EmployeeName, WorksNumber, NINo, "", "", "", "")

    End Sub

    ''' <summary>
    ''' Returns client details using refferences so the function can be used as input fields. Client Details are 
    ''' { EmployerName, Ref, AOR, NINo, WorksNo, EmployeeName}
    ''' </summary>
    ''' <param name="ClientId"></param>
    ''' <param name="EmployerName"></param>
    ''' <param name="PAYERef"></param>
    ''' <param name="AccountsOfficeRef"></param>
    ''' <param name="EmployeeName"></param>
    ''' <param name="WorksNumber"></param>
    ''' <param name="NINo"></param>
    ''' <param name="DateOfBirth"></param>
    ''' <param name="Gender"></param>
    ''' <remarks></remarks>
    Public Sub GetClientDetails(ByVal ClientId As Integer, _
                       ByRef EmployerName As String, _
                       ByRef PAYERef As String, _
                       ByRef AccountsOfficeRef As String, _
                       ByRef EmployeeName As String, _
                       ByRef WorksNumber As String, _
                       ByRef NINo As String, _
                       ByRef DateOfBirth As String, _
                       ByRef Gender As String)

        Dim objForm As New frmClientData
        ' Surname and Forename are passed as literals to ByRef parameters, so their values are
        ' thrown away; only the first eight outputs reach the caller.
        objForm.GetClientDetails(ClientId, _
                                 EmployerName, _
                                 PAYERef, _
                                 AccountsOfficeRef, _
                                 EmployeeName, _
                                 WorksNumber, _
                                 NINo, _
                                 DateOfBirth, _
                                 Gender, _
                                 "", _
                                 "")

    End Sub

    ''' <summary>
    ''' name of parameter is misleading. We probably need to treat clients and employees differently however it was
    ''' suggested it was OK to treat the Employee/Director/Trustee as the client
    ''' Returns client details using refferences so the function can be used as input fields. Client Details are 
    ''' { EmployerName, Ref, AOR, NINo, WorksNo, EmployeeName}
    ''' </summary>
    ''' <param name="ClientId"></param>
    ''' <param name="EmployerName"></param>
    ''' <param name="PAYERef"></param>
    ''' <param name="AccountsOfficeRef"></param>
    ''' <param name="EmployeeName"></param>
    ''' <param name="WorksNumber"></param>
    ''' <param name="NINo"></param>
    ''' <param name="DateOfBirth"></param>
    ''' <param name="Gender"></param>
    ''' <param name="Surname"></param>
    ''' <param name="Forename"></param>
    ''' <remarks></remarks>
    Public Sub GetClientDetails(ByVal ClientId As Integer, _
                               ByRef EmployerName As String, _
                               ByRef PAYERef As String, _
                               ByRef AccountsOfficeRef As String, _
                               ByRef EmployeeName As String, _
                               ByRef WorksNumber As String, _
                               ByRef NINo As String, _
                               ByRef DateOfBirth As String, _
                               ByRef Gender As String, _
                               ByRef Surname As String, _
                               ByRef Forename As String)

        Dim objForm As New frmClientData
        ' Each call builds a new, unshown frmClientData just to do the lookup.
        objForm.GetClientDetails(ClientId, _
                                 EmployerName, _
                                 PAYERef, _
                                 AccountsOfficeRef, _
                                 EmployeeName, _
                                 WorksNumber, _
                                 NINo, _
                                 DateOfBirth, _
                                 Gender, _
                                 Surname, _
                                 Forename)

    End Sub

    ''' <summary>
    ''' name of parameter is misleading. We probably need to treat clients and employees differently however it was
    ''' suggested it was OK to treat the Employee/Director/Trustee as the client
    ''' 
    ''' returns any client field from the ClientView, where strField is theColumnName in the view
    ''' </summary>
    ''' <param name="ClientId"></param>
    ''' <param name="strField"></param>
    ''' <param name="strData"></param>
    ''' <remarks></remarks>
    Public Sub GetClientField(ByVal ClientId As Integer, _
                              ByVal strField As String, _
                              ByRef strData As String)

        Dim objForm As New frmClientData
        ' strField is passed on as given and strData receives the result through ByRef.
        objForm.GetClientField(ClientId, _
                               strField, _
                               strData)

    End Sub

    Public Function IsClientRegisteredforProduct(ByVal ClientId As Integer, _
            ByVal iProductId As Integer) As Boolean
        ' A new CLicencing is built for each call, scoped to the product, so the check is
        ' always for that one product.
        Dim objCCommon As New CCentralLicences.CLicencing(iProductId)
        Dim bIsRegistered As Boolean
        bIsRegistered = objCCommon.IsRegistered(ClientId)
        Return bIsRegistered
    End Function

    Private Function isLicencedForProduct(ByRef objCCommon As CCentralLicences.CLicencing, _
    ByVal iClientId As Integer, _
    ByVal iProductId As Integer) As Boolean
        Dim bIsRegistered As Boolean = False
        Dim regRow As DataRow
        Dim regTable As New DataTable
        regTable = objCCommon.GetClientRegistrations(iClientId)
        ' Every row is checked with no early exit. An empty table gives False, and duplicate
        ' rows for the same product give the same True.
        For Each regRow In regTable.Rows
            ' The column value is an Object, so this comparison is late-bound against the
            ' integer product id.
            If regRow("reg_product_id") = iProductId Then
                bIsRegistered = True
            End If
        Next
        Return bIsRegistered
    End Function

End Class
