''' <summary>
''' Keeps an ordered list of Employee objects in the CollectionBase inner list, with lookup by
''' position or by one of two integer IDs. Add and Remove change the list. Item, GetEmployee and
''' GetPMWIdEmployee read it, and the two ID lookups give Nothing when no entry matches.
''' </summary>
Public Class Employees
    Inherits System.Collections.CollectionBase

    Public Function Add(ByVal Value As Employee) As Employee

        Me.InnerList.Add(Value)
        Add = Value

        Return Add

    End Function 'Add

    ''' <summary>
    ''' Gives Nothing only for an empty list; on a non-empty list, an index outside 0 to Count-1
    ''' makes the inner ArrayList throw.
    ''' </summary>
    Public Function Item(ByVal Index As Integer) As Employee
        If Me.InnerList.Count > 0 Then
            Item = Me.InnerList.Item(Index)
        Else
            Item = Nothing
        End If

        Return Item
    End Function 'Item

    Public Function Remove(ByVal Item As Employee)

        If Me.InnerList.Count > 0 Then
            Me.InnerList.Remove(Item)
        End If

    End Function


    Public Function Current() As Employee


        Return Current

    End Function

    Public Function GetEmployee(ByVal EmployeeID As Integer) As Employee
        Dim Emp As Employee
        Dim httpres As Boolean = False

        For Each Emp In Me.InnerList
            ' The first match wins if several entries share the ID.
            If Emp.ClientId = EmployeeID Then
                httpres = True
                Exit For
            End If
        Next

        ' Without a match the loop ends with Emp left on the last item, so it is reset here.
        If httpres = False Then
            Emp = Nothing
        End If

        Return Emp

    End Function

    Public Function GetPMWIdEmployee(ByVal PMWIdEmployee As Integer) As Employee
        Dim Emp As Employee
        Dim httpres As Boolean = False

        For Each Emp In Me.InnerList
            If Emp.PMWClientId = PMWIdEmployee Then
                httpres = True
                Exit For
            End If
        Next

        If httpres = False Then
            Emp = Nothing
        End If

        Return Emp

    End Function

End Class
