''' <summary>
''' Lists licences by product: loading the form fills a tree under a "Products" root node through a
''' CCommonOld helper. Selecting a product node refills the licence list view for that node's Tag.
''' The add button opens a CLicence form given the selected node's Tag as its product id.
''' </summary>
Public Class CLicenceBrowser
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

#End Region


    Dim m_Common As New CCommonOld

    Private Sub tvProducts_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tvProducts.AfterSelect

        ' The loop bound is read once and item 0 is removed on each pass, so the list ends up
        ' empty.
        For intI As Integer = 0 To lvLicences.Items.Count - 1
            lvLicences.Items(0).Remove()
        Next intI

        ' The root node is not a product, so it disables the licence toolbar and lists nothing.
        If (tvProducts.SelectedNode.Text = "Products") Then
            tbLicences.Enabled = False
        Else
            tbLicences.Enabled = True

            m_Common.DisplayLicencesInLV(lvLicences, tvProducts.SelectedNode.Tag)
        End If

    End Sub

    Private Function tvNewProduct()

    End Function

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Dim frm As New CLicence

        frm.ProductId = tvProducts.SelectedNode.Tag

        frm.Show()
    End Sub

    Private Sub CLicenceBrowser_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        m_Common.DisplayProductsInTV(tvProducts.Nodes.Add("Products"))
    End Sub
End Class
