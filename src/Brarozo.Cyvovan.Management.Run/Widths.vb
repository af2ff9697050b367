''' <summary>
''' Builds a lookup table of column widths, as percentages, for seven named data grids.
''' fillColumnWidthsTable creates the three-column schema and then calls one filler per grid. Each
''' filler adds one row per entry of its width array and stores the entry's position as Index. Rows
''' appear grouped by grid in call order, and nothing checks for duplicate grid names.
''' </summary>
Module Widths

    ''' <summary>
    ''' Returns a new table on every call, so changes made to one returned table do not affect
    ''' another.
    ''' </summary>
    Public Function fillColumnWidthsTable() As DataTable
        'Create new DataTable instance
        Dim dt As DataTable = New DataTable()
        'Create three columns
        dt.Columns.Add("DataGridName", Type.GetType("System.String"))
        ' Index is a Double column although it holds whole-number positions; the Integer loop
        ' counter is widened when it is stored.
        dt.Columns.Add("Index", Type.GetType("System.Double"))
        dt.Columns.Add("ColumnWidthPercentage", Type.GetType("System.Double"))

        FillGeneralBenefitsWidths(dt)
        FillCarsWidths(dt)
        FillBusinessCarsWidths(dt)
        FillLoanBenefitsWidths(dt)
        FillMileageWidths(dt)
        FillRelocationWidths(dt)
        FillAccomWidths(dt)
        Return dt
    End Function

    Private Sub FillGeneralBenefitsWidths(ByVal dt As DataTable)
        Dim dr As DataRow
        Dim i As Integer
        ' Four entries produce rows with Index 0 to 3; the first column gets 40 and each of the
        ' rest gets 20.
        Dim intArray As Double() = New Double() {40, 20, 20, 20}
        'Create new DataRow objects and add to DataTable.
        For i = 0 To intArray.GetLength(0) - 1
            dr = dt.NewRow()
            dr.Item(0) = "dgridGeneralBenefits"
            dr.Item(1) = i
            dr.Item(2) = intArray(i)
            dt.Rows.Add(dr)
        Next i
    End Sub

    Private Sub FillCarsWidths(ByVal dt As DataTable)
        Dim dr As DataRow
        Dim i As Integer
        ' Adding or removing an entry changes how many rows this grid gets, because the loop runs
        ' to the array's length.
        Dim intArray As Double() = New Double() {25, 25, 25, 25, 25}
        'Create new DataRow objects and add to DataTable.
        For i = 0 To intArray.GetLength(0) - 1
            dr = dt.NewRow()
            dr.Item(0) = "dgridCars"
            dr.Item(1) = i
            dr.Item(2) = intArray(i)
            dt.Rows.Add(dr)
        Next i
    End Sub

    Private Sub FillBusinessCarsWidths(ByVal dt As DataTable)
        Dim dr As DataRow
        Dim i As Integer
        Dim intArray As Double() = New Double() {25, 25, 25, 25}
        'Create new DataRow objects and add to DataTable.
        For i = 0 To intArray.GetLength(0) - 1
            dr = dt.NewRow()
            dr.Item(0) = "dgridBusinessCars"
            dr.Item(1) = i
            dr.Item(2) = intArray(i)
            dt.Rows.Add(dr)
        Next i
    End Sub

    Private Sub FillLoanBenefitsWidths(ByVal dt As DataTable)
        Dim dr As DataRow
        Dim i As Integer
        Dim intArray As Double() = New Double() {20, 20, 20, 20, 20}
        'Create new DataRow objects and add to DataTable.
        For i = 0 To intArray.GetLength(0) - 1
            dr = dt.NewRow()
            dr.Item(0) = "dgridLoanBenefits"
            dr.Item(1) = i
            dr.Item(2) = intArray(i)
            dt.Rows.Add(dr)
        Next i
    End Sub

    Private Sub FillMileageWidths(ByVal dt As DataTable)
        Dim dr As DataRow
        Dim i As Integer
        ' Fractional widths fit because the column is Double: six rows, Index 0 to 5, with 12.5
        ' for the first two.
        Dim intArray As Double() = New Double() {12.5, 12.5, 15, 22.5, 22.5, 15}
        'Create new DataRow objects and add to DataTable.
        For i = 0 To intArray.GetLength(0) - 1
            dr = dt.NewRow()
            dr.Item(0) = "dgridMileage"
            dr.Item(1) = i
            dr.Item(2) = intArray(i)
            dt.Rows.Add(dr)
        Next i
    End Sub

    Private Sub FillRelocationWidths(ByVal dt As DataTable)
        Dim dr As DataRow
        Dim i As Integer
        Dim intArray As Double() = New Double() {20, 20, 20, 20, 20}
        'Create new DataRow objects and add to DataTable.
        For i = 0 To intArray.GetLength(0) - 1
            dr = dt.NewRow()
            dr.Item(0) = "dgridRelocation"
            dr.Item(1) = i
            dr.Item(2) = intArray(i)
            dt.Rows.Add(dr)
        Next i
    End Sub

    Private Sub FillAccomWidths(ByVal dt As DataTable)
        Dim dr As DataRow
        Dim i As Integer
        ' Index 0 and 1 get 30 each, Index 2 and 3 get 12.5 each, and Index 4 gets 15.
        Dim intArray As Double() = New Double() {30, 30, 12.5, 12.5, 15}
        'Create new DataRow objects and add to DataTable.
        For i = 0 To intArray.GetLength(0) - 1
            dr = dt.NewRow()
            dr.Item(0) = "dgridAccom"
            dr.Item(1) = i
            dr.Item(2) = intArray(i)
            dt.Rows.Add(dr)
        Next i
    End Sub
End Module
