''' <summary>
''' Typed list of Allocation objects for one car, with lookups by position, by ClientCarsId and by
''' client, and a test for the allocation still in force. Each lookup walks the list from the start
''' and returns the first match.
''' </summary>
Public Class Allocations
    Inherits System.Collections.CollectionBase

    Public Function Add(ByVal Value As Allocation) As Allocation
        InnerList.Add(Value)
        Return Value
    End Function

    Public Function Item(ByVal Index As Integer) As Allocation
        If InnerList.Count > 0 Then
            Return InnerList(Index)
        Else
            Return Nothing
        End If

    End Function

    Public Function Current() As Allocation
        Dim cAllocation As Allocation
        Dim bFound As Boolean = False
        Dim iIndex As Integer = -1
        For Each cAllocation In InnerList
            ' An unset withdrawn date reads back as the first of January of year 1, which is
            ' earlier than fifty years ago, so a never-withdrawn allocation counts as current.
            If cAllocation.DateWithdrawn = Nothing Or cAllocation.DateWithdrawn <= Now.AddYears(-50) Then
                bFound = True
                Exit For
            End If
        Next
        ' When a For Each runs to the end, its loop variable still holds the last element, so it
        ' is reset to Nothing when no match was found.
        If bFound = False Then
            cAllocation = Nothing
        End If
        Return cAllocation
    End Function

    Public Function GetAllocation(ByVal AllocationId As Integer) As Allocation
        Dim cAllocation As Allocation
        Dim bFound As Boolean = False
        For Each cAllocation In InnerList
            If cAllocation.ClientCarsId = AllocationId Then
                bFound = True
                Exit For
            End If

        Next
        If bFound = False Then
            cAllocation = Nothing
        End If
        Return cAllocation
    End Function

    Public Function GetClientAllocation(ByVal ClientId As Integer) As Allocations
        Dim cAllocation As Allocation
        Dim cAllocatons As New Allocations
        Dim bFound As Boolean
        bFound = False
        For Each cAllocation In InnerList
            If cAllocation.ClientId = ClientId Then
                cAllocatons.Add(cAllocation)
            End If
        Next
        Return cAllocatons
    End Function
End Class
