' Counts days between two dates, counting both ends.
Imports Brarozo.Cyvovan.Common

Module Helper
    Public Function CalculateNumberOfDays(ByVal startdate As Date, ByVal enddate As Date)
        ' Adding one makes equal dates count as 1 day; two days apart gives 3.
        Dim noOfDays As Int16 = enddate.Subtract(startdate).Days + 1
        Return noOfDays
    End Function
End Module
