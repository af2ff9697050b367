Imports System.Data.OleDb
Public Class frmType
    ''' <summary>
    ''' Read by the caller after the form closes; False after Cancel or an empty list.
    ''' </summary>
    Public bTypeSelected As Boolean

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Fills a fresh dataset, then clears and merges into DsTypes1 so the grid keeps its binding to
    ''' the same table.
    ''' </summary>
    Public Sub LoadDataSet()
        Dim dataSet As New dsTypes()

        FillDataSet(dataSet)

        ' merge it with the main data set, the grid unbound meanwhile: Mono's DataGrid throws when
        ' a read-only grid's table is emptied or refilled while bound, and then when it is entered.
        grdTypes.DataSource = Nothing
        DsTypes1.Clear()
        DsTypes1.Merge(dataSet)
        grdTypes.DataSource = DsTypes1.LoanTypes

    End Sub

    Public Sub FillDataSet(ByVal dataSet As dsTypes)
        ' disable dataset changed broadcasting while loading
        dataSet.EnforceConstraints = False

        Try
            ' update connection every time
            Dim c As String = Brarozo.Cyvovan.Common.Globals.DataPath
            ' Rebuilt on every load so a changed DataPath takes effect; DataPath must end with a
            ' path separator.
            cnTypes.ConnectionString = "Provider=Microsoft.Jet.OleDb.4.0;Data Source=" + c + "P11d.mdb"

            If cnTypes.State <> ConnectionState.Open Then
                cnTypes.Open()
            End If

            daTypes.Fill(dataSet)
        Catch ex As System.Exception
            Throw ex
        Finally
            ' Runs even when the fill fails; re-enabling constraints throws if loaded rows break
            ' them.
            dataSet.EnforceConstraints = True
            cnTypes.Close()
        End Try
    End Sub

    Private Sub Type_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadDataSet()
    End Sub
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        bTypeSelected = False
        Me.Close()
    End Sub
    Private Sub btnSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelect.Click
        If Me.BindingContext(DsTypes1, "LoanTypes").Count < 1 Then
            bTypeSelected = False
        Else
            bTypeSelected = True
        End If
        Me.Close()
    End Sub

    Public Sub GetBenefitType(ByRef ID As String, ByRef Description As String)
        If DsTypes1.Tables.Count = 0 Then
        End If

        Dim icurrent As Short
        icurrent = grdTypes.CurrentRowIndex

        ' Column indexes are positional; reordering the grid's columns changes what ID and
        ' Description receive.
        ID = grdTypes.Item(icurrent, 1)
        Description = grdTypes.Item(icurrent, 0)
    End Sub

    Private Sub grdTypes_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdTypes.DoubleClick
        bTypeSelected = Me.BindingContext(DsTypes1, "LoanTypes").Count > 0
        Me.Close()
    End Sub

End Class
