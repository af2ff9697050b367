' A TreeView subclass that shows clients from a DataTable as a two-level tree. Business rows
' (ClientType "0") become top-level nodes, and person rows (ClientType "1") hang under the
' top-level node whose ClientId equals their EmployerID. Each node carries a tagClient in its Tag,
' and the search methods find nodes by casting Tag to tagClient and comparing ClientId. The public
' LoadTreeView stores the table and then runs the private overload that rebuilds the nodes;
' AddClient and the remove methods keep the tree in step with later edits. BuildEmployeeName
' builds the display text for people, using the layout chosen by NameFormat.
Imports System.Windows.Forms
Imports System.Data


Public Class ClientTreeView
    Inherits TreeView

#Region " Variables "

    ''' <summary>
    ''' Set by the public LoadTreeView; the private overload reads its rows, so it must be assigned
    ''' before that overload runs.
    ''' </summary>
    Private dtClients As DataTable
    Private mEmployeeFound As Boolean
    ''' <summary>
    ''' Set by SelectClientNode when a match has been selected, and checked before it descends into
    ''' more children.
    ''' </summary>
    Private mClientFound As Boolean
    ''' <summary>
    ''' Chooses the layout in both BuildEmployeeName overloads; any value other than the three
    ''' constants falls to the Case Else layout, which also adds an initial.
    ''' </summary>
    Public NameFormat As Integer

#End Region

#Region " Constants "

    Public Const NAMEFORMAT_SURNAME_FORNAME As Integer = 0
    Public Const NAMEFORMAT_TITLE_FORNAME_SURNAME As Integer = 1
    Public Const NAMEFORMAT_SURNAME_FORNAME_TITLE As Integer = 2

#End Region


    Public Sub New()
        ' HideSelection False keeps the selected node highlighted when the control loses focus,
        ' and Sorted orders sibling nodes by their Text.
        HideSelection = False
        Sorted = True
        NameFormat = NAMEFORMAT_SURNAME_FORNAME
    End Sub

#Region " Form Methods "

    ''' <summary>
    ''' Row overload, used by the loader. Each column goes through ToString, so a DBNull part
    ''' becomes an empty string and is skipped. Example: SurName "Smith" and FirstName "Ann" give
    ''' "Smith, Ann" in the default layout; with an empty SurName the result is ", Ann", because the
    ''' separator is added whenever FirstName is present.
    ''' </summary>
    Private Function BuildEmployeeName(ByVal rowClientData As DataRow) As String
        'builds the employee name based on the setting
        'of the name format variable- for easy customisation
        Dim strTmp As String
        Select Case NameFormat

            Case NAMEFORMAT_SURNAME_FORNAME
                strTmp = rowClientData.Item("SurName").ToString
                ' VB treats Nothing as an empty string in this comparison, so the test skips only
                ' empty parts.
                If strTmp <> Nothing Then
                    BuildEmployeeName = strTmp
                End If
                strTmp = rowClientData.Item("FirstName").ToString
                If strTmp <> Nothing Then
                    BuildEmployeeName = BuildEmployeeName & ", " & strTmp
                End If

            Case NAMEFORMAT_SURNAME_FORNAME_TITLE
                strTmp = rowClientData.Item("SurName").ToString
                If strTmp <> Nothing Then
                    BuildEmployeeName = strTmp
                End If
                strTmp = rowClientData.Item("FirstName").ToString
                If strTmp <> Nothing Then
                    BuildEmployeeName = BuildEmployeeName & ", " & strTmp
                End If
                strTmp = rowClientData.Item("Title").ToString
                If strTmp <> Nothing Then
                    BuildEmployeeName = BuildEmployeeName & ", " & strTmp
                End If

            ' Every part except the last is followed by a space, so Title "Dr", FirstName "Ann"
            ' and SurName "Smith" give "Dr Ann Smith".
            Case NAMEFORMAT_TITLE_FORNAME_SURNAME
                strTmp = rowClientData.Item("Title").ToString
                If strTmp <> Nothing Then
                    BuildEmployeeName = strTmp & " "
                End If
                strTmp = rowClientData.Item("FirstName").ToString
                If strTmp <> Nothing Then
                    BuildEmployeeName = BuildEmployeeName & strTmp & " "
                End If
                strTmp = rowClientData.Item("SurName").ToString
                If strTmp <> Nothing Then
                    BuildEmployeeName = BuildEmployeeName & strTmp
                End If

            ' Same as the title layout but with the Inital column plus ". " inserted, e.g. "Dr Ann
            ' B. Smith".
            Case Else
                strTmp = rowClientData.Item("Title").ToString
                If strTmp <> Nothing Then
                    BuildEmployeeName = strTmp & " "
                End If
                strTmp = rowClientData.Item("FirstName").ToString
                If strTmp <> Nothing Then
                    BuildEmployeeName = BuildEmployeeName & strTmp & " "
                End If
                strTmp = rowClientData.Item("Inital").ToString
                If strTmp <> Nothing Then
                    BuildEmployeeName = BuildEmployeeName & strTmp & ". "
                End If
                strTmp = rowClientData.Item("SurName").ToString
                If strTmp <> Nothing Then
                    BuildEmployeeName = BuildEmployeeName & strTmp
                End If

        End Select

    End Function

    ''' <summary>
    ''' String overload with the same layouts as the row overload, for callers that hold the parts
    ''' without a DataRow. Trim makes whitespace-only parts count as empty. Every argument used by
    ''' the chosen layout must not be Nothing, because Trim is called on it.
    ''' </summary>
    Public Function BuildEmployeeName(ByVal Surname As String, ByVal Firstname As String, ByVal Initial As String, ByVal Title As String) As String
        'builds the employee name based on the setting
        'of the name format variable- for easy customisation
        Dim strTmp As String

        Select Case NameFormat

            Case NAMEFORMAT_SURNAME_FORNAME
                strTmp = Surname.Trim
                If strTmp <> Nothing Then
                    BuildEmployeeName = strTmp
                End If
                strTmp = Firstname.Trim
                If strTmp <> Nothing Then
                    BuildEmployeeName = BuildEmployeeName & ", " & strTmp
                End If

            Case NAMEFORMAT_SURNAME_FORNAME_TITLE
                strTmp = Surname.Trim
                If strTmp <> Nothing Then
                    BuildEmployeeName = strTmp
                End If
                strTmp = Firstname.Trim
                If strTmp <> Nothing Then
                    BuildEmployeeName = BuildEmployeeName & ", " & strTmp
                End If
                strTmp = Title.Trim
                If strTmp <> Nothing Then
                    BuildEmployeeName = BuildEmployeeName & ", " & strTmp
                End If

            Case NAMEFORMAT_TITLE_FORNAME_SURNAME
                strTmp = Title.Trim
                If strTmp <> Nothing Then
                    BuildEmployeeName = strTmp & " "
                End If
                strTmp = Firstname.Trim
                If strTmp <> Nothing Then
                    BuildEmployeeName = BuildEmployeeName & strTmp & " "
                End If
                strTmp = Surname.Trim
                If strTmp <> Nothing Then
                    BuildEmployeeName = BuildEmployeeName & strTmp
                End If

            Case Else
                strTmp = Title.Trim
                If strTmp <> Nothing Then
                    BuildEmployeeName = strTmp & " "
                End If
                strTmp = Firstname.Trim
                If strTmp <> Nothing Then
                    BuildEmployeeName = BuildEmployeeName & strTmp & " "
                End If
                strTmp = Initial.Trim
                If strTmp <> Nothing Then
                    BuildEmployeeName = BuildEmployeeName & strTmp & ". "
                End If
                strTmp = Surname
                If strTmp <> Nothing Then
                    BuildEmployeeName = BuildEmployeeName & strTmp
                End If

        End Select

    End Function

    ''' <summary>
    ''' Rebuilds every node from dtClients in one pass over the rows, in table order, between
    ''' BeginUpdate and EndUpdate so the many adds repaint once.
    ''' </summary>
    Private Overloads Sub LoadTreeView(ByVal pgbInfo As ProgressBar, ByVal lblProgress As Label)
        Dim rowClient As DataRow
        Dim strTreeViewObject As String
        Dim newTreeNode As TreeNode
        Dim tagData As tagClient
        Dim parentNode As TreeNode
        Dim tagParent As tagClient
        Dim newBusiness As TreeNode
        Dim tagBusiness As tagClient

        Me.BeginUpdate()

        ' Clear the existing items in the TreeView control.
        Me.Nodes.Clear()

        ' Do not select any node just now
        Me.SelectedNode = Nothing

        ' Populate the TreeView control with the rows of the
        ' clients table.
        For Each rowClient In dtClients.Rows

            newTreeNode = New TreeNode
            tagData = New tagClient
            strTreeViewObject = Nothing

            ' Person row. GetParentNode returns a placeholder with ClientId 0 when no top-level
            ' node has this EmployerId, so the test below means the employer has not been added
            ' yet.
            If rowClient.Item("ClientType") = "1" Then
                strTreeViewObject = BuildEmployeeName(rowClient)
                newTreeNode.Text = strTreeViewObject
                tagData.ClientId = rowClient.Item("ClientID")
                tagData.ClientType = rowClient.Item("ClientType").ToString
                ' A DBNull EmployerID becomes "", which CType cannot turn into an Integer; the
                ' exception reaches the Catch in the public LoadTreeView.
                tagData.BusinessId = CType(rowClient.Item("EmployerID").ToString, Integer)
                newTreeNode.Tag = tagData
                parentNode = GetParentNode(rowClient.Item("EmployerId").ToString)
                ' The employer row may come later in the table than its employees, so the business
                ' node is created here from the table's BusName. Example: an employee of employer
                ' 7 read first creates node "Acme" with ClientId 7; when row 7 arrives, the check
                ' at the business branch finds that node and adds nothing. If no row has that id,
                ' the name is "" and the person goes to the top level.
                If CType(parentNode.Tag, tagClient).ClientId = 0 Then
                    parentNode = New TreeNode
                    parentNode.Text = GetParentName(rowClient.Item("EmployerId"), dtClients)
                    If parentNode.Text <> "" Then
                        tagParent = New tagClient
                        tagParent.ClientId = rowClient.Item("EmployerId")
                        tagParent.ClientType = "0"
                        parentNode.Tag = tagParent
                        Nodes.Add(parentNode)
                        parentNode.Nodes.Add(newTreeNode)
                    Else
                        Nodes.Add(newTreeNode)
                    End If
                Else
                    parentNode.Nodes.Add(newTreeNode)
                End If
            ElseIf rowClient.Item("clientType") = "0" Then
                ' Business row. It is added only when no top-level node with this ClientID exists,
                ' which avoids a duplicate when an employee row created it earlier.
                newBusiness = GetParentNode(rowClient.Item("ClientID").ToString)
                If CType(newBusiness.Tag, tagClient).ClientId = 0 Then
                    tagBusiness = New tagClient
                    strTreeViewObject = rowClient.Item("BusName").ToString
                    newTreeNode.Text = strTreeViewObject
                    tagBusiness.ClientId = rowClient.Item("ClientID")
                    tagBusiness.ClientType = "0"
                    newTreeNode.Tag = tagBusiness
                    Nodes.Add(newTreeNode)
                End If
            End If
        Next

        Me.EndUpdate()

    End Sub

    ''' <summary>
    ''' Public entry point. It stores the table, runs the private loader with a new ProgressBar and
    ''' Label, and reports any failure in a message box instead of throwing to the caller.
    ''' </summary>
    Public Overloads Sub LoadTreeView(ByVal Parent As Form, ByVal ClientsTable As DataTable)

        dtClients = ClientsTable

        Try
            LoadTreeView(New ProgressBar, New Label)
        Catch exLoad As Exception
            MsgBox("Loading the tree view failed: " & exLoad.Message)
            ' The load stopped before its own EndUpdate, so painting is resumed here.
            Me.EndUpdate()
        End Try
    End Sub

    ''' <summary>
    ''' Does nothing on an empty tree.
    ''' </summary>
    Public Sub SelectFirstNode()

        If Me.Nodes.Count > 0 Then
            Try
                'Try to select the first node in the treeview- but guard against an error
                Me.SelectedNode = Me.Nodes(0)
            Catch exInit As Exception
                MsgBox("Selecting First Node failed: " & exInit.Message)
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Builds a node with its tagClient and returns it. EmployerID must convert to an Integer even
    ''' for a business (e.g. "0"), or CType throws. Type "1" is added under the node GetParentNode
    ''' returns, type "0" at the top level, and any other type is returned without being added.
    ''' </summary>
    Public Function AddClient(ByVal strName As String, ByVal ClientID As Integer, ByVal ClientType As String, ByVal EmployerID As String) As TreeNode
        Dim pnTmp As TreeNode = New TreeNode
        Dim tagTmp As tagClient = New tagClient

        pnTmp.Text = strName

        tagTmp.ClientId = ClientID
        tagTmp.ClientType = ClientType
        tagTmp.BusinessId = CType(EmployerID, Integer)
        pnTmp.Tag = tagTmp

        If ClientType = "1" Then
            Dim pnParent As TreeNode = GetParentNode(EmployerID)
            pnParent.Nodes.Add(pnTmp)
        ElseIf ClientType = "0" Then
            Me.Nodes.Add(pnTmp)
        End If

        Return pnTmp

    End Function

    ''' <summary>
    ''' ClientID 0 selects the first top-level node. Any other id searches each top-level subtree
    ''' with SelectClientNode, and the selection stays unchanged if nothing matches.
    ''' </summary>
    Public Sub SelectClient(ByVal ClientID As Integer)
        Dim pnTop As TreeNode

        If ClientID = 0 Then
            If Me.Nodes.Count > 0 Then
                Me.SelectedNode = Me.Nodes(0)
            End If
            Exit Sub
        End If
        For Each pnTop In Me.Nodes
            SelectClientNode(pnTop, ClientID)
        Next
    End Sub

    ''' <summary>
    ''' Depth-first search that selects the node whose tag ClientId matches. It clears mClientFound
    ''' on entry and sets it on a match, so the loop stops descending into the remaining children of
    ''' a node once a child call has matched.
    ''' </summary>
    Public Sub SelectClientNode(ByVal tnNode As TreeNode, ByVal ClientID As Integer)
        Dim pnChild As TreeNode

        mClientFound = False
        If CType(tnNode.Tag, tagClient).ClientId = ClientID Then
            ' select node
            Me.SelectedNode = tnNode
            mClientFound = True
            Exit Sub
        ElseIf tnNode.Nodes.Count > 0 Then
            For Each pnChild In tnNode.Nodes
                If mClientFound = False Then
                    SelectClientNode(pnChild, ClientID)
                End If
            Next
        End If

    End Sub

    ''' <summary>
    ''' Scans only the control's top-level Nodes and returns the first whose ClientId matches, or
    ''' Nothing when none do. It has no As clause, so the result is typed Object.
    ''' </summary>
    Public Function FindBusinessNode(ByVal Node As TreeNodeCollection, ByVal ClientID As Integer)

        For Each tnNode As TreeNode In Me.Nodes
            If CType(tnNode.Tag, tagClient).ClientId = ClientID Then
                Return tnNode
            End If
        Next
    End Function

    ''' <summary>
    ''' Depth-first search returning tnNode if it matches, otherwise the first match among its
    ''' descendants. When nothing matches, the function ends without Return and yields Nothing.
    ''' tnNode must not be Nothing.
    ''' </summary>
    Public Function GetClientNode(ByVal tnNode As TreeNode, ByVal ClientID As Integer) As TreeNode
        Dim pnChild As TreeNode
        Dim pnTmp As TreeNode
        mEmployeeFound = False
        If CType(tnNode.Tag, tagClient).ClientId = ClientID Then
            Return tnNode
        ElseIf tnNode.Nodes.Count > 0 Then
            For Each pnChild In tnNode.Nodes
                pnTmp = GetClientNode(pnChild, ClientID)
                If pnTmp Is Nothing = False Then
                    Return pnTmp
                End If
            Next pnChild
        End If
    End Function

    ''' <summary>
    ''' Requires a selected node. Skips the assignment when the text is already equal.
    ''' </summary>
    Public Sub UpdateSelectedTreeNode(ByVal strName As String)

        If Me.SelectedNode.Text = strName Then Exit Sub
        Me.SelectedNode.Text = strName

    End Sub
    ''' <summary>
    ''' Remembers the id of the current selection, selects and removes the target, then reselects
    ''' the remembered id. A node must be selected on entry.
    ''' </summary>
    Public Overloads Sub RemoveClientNode(ByVal ClientID As Integer)

        Dim intClientID As Integer = CType(Me.SelectedNode.Tag, tagClient).ClientId
        SelectClient(ClientID)
        Me.SelectedNode.Remove()
        SelectClient(intClientID)
    End Sub

    ''' <summary>
    ''' Finds the business node by EmployerId among the top-level nodes, then, when ClientID is not
    ''' 0, the client beneath it. ClientID 0 removes the business node together with all its
    ''' children.
    ''' </summary>
    Public Overloads Sub RemoveClientNode(ByVal EmployerId As Integer, ByVal ClientID As Integer)

        Dim newnode As TreeNode
        For Each tnNode As TreeNode In Me.Nodes
            newnode = FindBusinessNode(Me.Nodes, EmployerId)
            If ClientID <> 0 Then
                newnode = GetClientNode(newnode, ClientID)
            End If
            If Not newnode Is Nothing Then Exit For
        Next
        newnode.Remove()
    End Sub

    Public Sub SetCurrentNode(ByVal tnNew As TreeNode)

        Me.SelectedNode = tnNew

    End Sub

    ''' <summary>
    ''' Moves to the previous sibling, or to the parent when already at the first child. At the
    ''' first top-level node the parent is Nothing, so the selection clears. With no selection it
    ''' picks Nodes(0), which needs a non-empty tree.
    ''' </summary>
    Public Sub SelectPreviousNode()

        If Not Me.SelectedNode Is Nothing Then
            If Me.SelectedNode.PrevNode Is Nothing Then
                Me.SelectedNode = Me.SelectedNode.Parent
            Else
                Me.SelectedNode = Me.SelectedNode.PrevNode
            End If
        Else
            Me.SelectedNode = Me.Nodes(0)
        End If

    End Sub

    ''' <summary>
    ''' Requires a selected node.
    ''' </summary>
    Public Sub RemoveCurrentNode()
        Me.SelectedNode.Remove()
    End Sub

    ''' <summary>
    ''' Searches only the top-level nodes, comparing ClientId with EmployerId converted to Double.
    ''' When none match, it returns a new node that is not in the tree, with empty text and ClientId
    ''' 0. Callers test ClientId = 0 to mean "not found", so a real node with ClientId 0 reads the
    ''' same way.
    ''' </summary>
    Public Function GetParentNode(ByVal EmployerId As String) As TreeNode
        Dim bolFlag As Boolean = False
        Dim pnTmp As TreeNode
        For Each pnTmp In Me.Nodes
            If CType(pnTmp.Tag, tagClient).ClientId = CType(EmployerId, Double) Then
                bolFlag = True
                Exit For
            End If
        Next
        If bolFlag = False Then
            pnTmp = New TreeNode
            Dim tagTmp As tagClient = New tagClient
            pnTmp.Text = ""
            tagTmp.ClientId = 0
            pnTmp.Tag = tagTmp
        End If
        Return pnTmp
    End Function

    ''' <summary>
    ''' Linear scan of the passed table, which shadows the dtClients field, for a ClientID equal to
    ''' EmployerId. It returns that row's BusName, or "" when no row matches.
    ''' </summary>
    Public Function GetParentName(ByVal EmployerId As String, ByVal dtClients As DataTable) As String
        Dim bolFlag As Boolean = False
        Dim pnTmp As String
        For Each rowItem As DataRow In dtClients.Rows
            If rowItem("ClientID") = EmployerId Then
                pnTmp = rowItem.Item("BusName")
                bolFlag = True
                Exit For
            End If
        Next
        If bolFlag = False Then
            pnTmp = ""
        End If
        Return pnTmp
    End Function

#End Region

#Region " Trick Classes "

    ''' <summary>
    ''' Pairs an id with a name; ToString returns ClientName, so controls that display items through
    ''' ToString show the name.
    ''' </summary>
    Public Class clsClient

        Public ClientId As Integer
        Public ClientName As String

        Overrides Function ToString() As String
            Return Me.ClientName
        End Function


    End Class

    ''' <summary>
    ''' Per-node payload stored in Tag. ClientType is "0" for a business and "1" for a person, and
    ''' BusinessId holds a person's employer id. ToString returns the type string.
    ''' </summary>
    Public Class tagClient

        Public ClientId As Integer
        Public ClientType As String
        Public BusinessId As Integer

        Overrides Function ToString() As String
            Return Me.ClientType
        End Function

    End Class

#End Region

End Class
