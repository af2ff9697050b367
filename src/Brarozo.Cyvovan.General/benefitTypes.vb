Public Class BenefitTypes
    Inherits System.Windows.Forms.Form

    Private gridMouseDownTime As DateTime
    Private m_TaxYear As Integer
    ''' <summary>
    ''' The caller reads this after the dialog closes. Closing from the title bar leaves it at its
    ''' previous value, which starts as False.
    ''' </summary>
    Public bTypeSelected As Boolean

    Public Sub New(ByVal TaxYear As String)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        gridMouseDownTime = DateTime.Now
        ' A tax year that is not numeric throws an InvalidCastException here.
        m_TaxYear = TaxYear

        AddHandler grdTypes.MouseDown, AddressOf grdTypes_MouseDown

        AddHandler DataGridTextBoxColumn1.TextBox.MouseDown, AddressOf TextBoxMouseDownHandler
        AddHandler DataGridTextBoxColumn1.TextBox.DoubleClick, AddressOf TextBoxDoubleClickHandler

        AddHandler DataGridTextBoxColumn2.TextBox.MouseDown, AddressOf TextBoxMouseDownHandler
        AddHandler DataGridTextBoxColumn2.TextBox.DoubleClick, AddressOf TextBoxDoubleClickHandler

    End Sub

    Public Sub LoadDataSet()
        Dim myDataSet As New dsBenefitRecords

        FillDataSet(myDataSet)
        ' Clearing before the merge makes a reload replace the rows instead of adding duplicates.
        ' The grid is unbound meanwhile: Mono's DataGrid throws when a read-only grid's table is
        ' emptied or refilled while bound, and then when the grid is entered.
        grdTypes.DataSource = Nothing
        DsBenefitTypes1.Clear()
        DsBenefitTypes1.Merge(myDataSet)
        grdTypes.DataSource = DsBenefitTypes1.BenefitDescription

    End Sub

    Public Sub FillDataSet(ByVal dataSet As dsBenefitRecords)
        ' Constraints are off while rows load, and re-enabling them in Finally checks the loaded
        ' rows, which can throw a ConstraintException.
        dataSet.EnforceConstraints = False

        Try
            ' Clear the data set and reset the connection string
            Dim strDataPath As String = Brarozo.Cyvovan.Common.Globals.DataPath
            ' The designer's connection string is replaced on every fill, so DataPath must end
            ' with a path separator because the file name is appended directly.
            Me.OleDbConnection1.ConnectionString = "Provider=Microsoft.Jet.OleDb.4.0;" + _
                                                   "Data Source=" + strDataPath + "p11d.mdb"
            ' Open the Connection
            Me.OleDbConnection1.Open()

            ' This filter stays on the adapter for later fills, which is consistent because the
            ' tax year is fixed when the form is built.
            If m_TaxYear >= 2005 Then
                OleDbDataAdapter1.SelectCommand.CommandText = "SELECT Description, ID FROM BenefitDescription WHERE Description <> 'Share options'"
            End If

            ' fill the data set
            Me.OleDbDataAdapter1.Fill(dataSet)
        Catch ex As Exception
            Throw ex
        Finally
            dataSet.EnforceConstraints = True
            ' Close the Connection
            Me.OleDbConnection1.Close()
        End Try
    End Sub

    Private Sub BenefitTypes_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.LoadDataSet()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        bTypeSelected = False
        Me.Close()
    End Sub

    Private Sub btnSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelect.Click
        bTypeSelected = True
        Me.Close()
    End Sub

    Public Sub GetBenefitType(ByRef ID As String, ByRef Description As String)
        ' More than 32767 rows would overflow Int16.
        Dim intRow As Int16 = grdTypes.CurrentRowIndex

        ID = grdTypes(intRow, 1)
        Description = grdTypes(intRow, 0)
    End Sub

    Private Sub grdTypes_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grdTypes.KeyDown
    End Sub

    ''' <summary>
    ''' Double-clicking the grid confirms the selection, the same as OK.
    ''' </summary>
    Private Sub grdTypes_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles grdTypes.DoubleClick
        bTypeSelected = True
        Me.Close()
    End Sub

    ' Whenever the user releases a mouse button in the grid, test to see whether 
    ' the user just single-clicked in a cell.  If so, make that cell current and 
    ' select its row.
    Private Sub grdTypes_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grdTypes.MouseUp
        Dim myPoint As New Point(e.X, e.Y)

        Dim myHitTestInfo As DataGrid.HitTestInfo = _
            Me.grdTypes.HitTest(myPoint)
        If myHitTestInfo.Type = _
            DataGrid.HitTestType.Cell Then
            Me.grdTypes.CurrentCell = _
                New DataGridCell(myHitTestInfo.Row, myHitTestInfo.Column)
            Me.grdTypes.Select(myHitTestInfo.Row)
        End If

    End Sub

    Private Sub TextBoxDoubleClickHandler( _
        ByVal sender As Object, ByVal e As EventArgs)

        ' Ignore double-click in text box
    End Sub 'TextBoxDoubleClickHandler

    Private Sub TextBoxMouseDownHandler(ByVal sender As Object, _
        ByVal e As System.Windows.Forms.MouseEventArgs)

        If (DateTime.Now < gridMouseDownTime.AddMilliseconds( _
            SystemInformation.DoubleClickTime)) Then
        End If

    End Sub 'TextBoxMouseDownHandler

    Private Sub grdTypes_MouseDown(ByVal sender As Object, _
                                   ByVal e As System.Windows.Forms.MouseEventArgs)

    End Sub 'grdTypes_MouseDown

End Class
