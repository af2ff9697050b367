''' <summary>
''' Counts the days from start to end, with both ends included.
''' </summary>
Friend Module Helper
    Public Function CalculateNumberOfDays(ByVal startdate As Date, ByVal enddate As Date) As Short
        ' Whole days of the span plus one; equal dates give 1, and time of day left over past the
        ' last whole day is dropped.
        Return CShort(enddate.Subtract(startdate).Days + 1)
    End Function
End Module
