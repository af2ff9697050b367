' Typed collection of Department objects with linear lookups. GetDepartment matches on
' DepartmentId by default, or on PMWId when its flag is True. GetDepartmentPMWId always matches on
' PMWId. Every lookup returns the first match or Nothing.
Option Strict Off
Option Explicit On

Imports System.Data.OleDb

Public Class Departments
    Inherits CollectionBase

    Public Function Add(ByVal Value As Department) As Department
        InnerList.Add(value)

        Return value
    End Function

    Public Function Item(ByVal Index As Integer) As Department
        If InnerList.Count > 0 Then
            Item = CType(InnerList.Item(Index), Department)
        End If
    End Function

    Public Function Current() As Department

    End Function

    Public Function GetDepartment(ByVal DepartmentID As Integer) As Department
        Return GetDepartment(DepartmentID, False)
    End Function

    ''' <summary>
    ''' DepartmentId and PMWId are Object properties, so with Option Strict Off these comparisons
    ''' against the Integer argument are resolved late-bound at run time.
    ''' </summary>
    Public Function GetDepartment(ByVal DepartmentID As Integer, ByVal IPPEarnieDept As Boolean) As Department
        Dim blnFound As Boolean
        Dim fName As Department

        blnFound = False
        For Each fName In InnerList
            If IPPEarnieDept Then
                If fName.PMWId = DepartmentID Then
                    blnFound = True
                    Exit For
                Else
                    'do nothing
                End If
            Else
                If fName.DepartmentId = DepartmentID Then
                    blnFound = True
                    Exit For
                End If
            End If
        Next fName
        ' When the loop finishes without Exit For, fName is left holding the last item, so without
        ' this reset a miss would return the wrong department.
        If blnFound = False Then fName = Nothing
        GetDepartment = fName
    End Function

    Public Function GetDepartmentPMWId(ByVal PMWId As Integer) As Department
        Dim blnFound As Boolean
        Dim fName As Department

        blnFound = False
        For Each fName In InnerList
            If fName.PMWId = PMWId Then
                blnFound = True
                Exit For
            End If
        Next fName
        ' Same reset as in GetDepartment, so a failed search returns Nothing instead of the last
        ' department in the list.
        If blnFound = False Then fName = Nothing
        GetDepartmentPMWId = fName
    End Function
End Class
