' Reads every row of the ClientType table into a collection of ClientType objects as soon as the
' collection is built. The constructor stores the connection and calls LoadTypes straight away.
' LoadTypes opens the connection if needed, fills a DataTable, closes the connection, and then
' wraps each row. ClientType keeps two String fields behind Object properties, and Option Strict
' Off lets assigned values convert implicitly.
Option Strict Off
Option Explicit On

Imports System.Data.OleDb

Public Class ClientType
    Public Const BUSINESS_TYPE As String = "0"
    Public Const EMPLOYEE_TYPE As String = "1"

    Private sClientType As String
    Private sClientTypeId As String

    Public Property ClientType() As Object
        Get
            Return sClientType
        End Get
        Set(ByVal Value As Object)
            sClientType = Value
        End Set
    End Property


    Public Property ClientTypeId() As Object
        Get
            Return sClientTypeId
        End Get
        Set(ByVal Value As Object)
            sClientTypeId = Value
        End Set
    End Property
End Class

Public Class ClientTypes
    Inherits CollectionBase

    Dim cnConn As OleDbConnection

    Public Function Add(ByVal Value As ClientType) As ClientType
        InnerList.Add(value)

        Return value
    End Function

    ''' <summary>
    ''' The function result defaults to Nothing, so an empty collection returns Nothing for any
    ''' index, while an out-of-range index on a non-empty list throws.
    ''' </summary>
    Public Function Item(ByVal Index As Integer) As ClientType
        If InnerList.Count > 0 Then
            Item = CType(InnerList.Item(Index), ClientType)
        End If
    End Function

    Public Sub New(ByVal Connection As OleDbConnection)
        cnConn = Connection
        LoadTypes()
    End Sub

    Private Sub LoadTypes()
        Dim aClientType As ClientType
        Dim daClientType As New OleDbDataAdapter("SELECT * FROM ClientType", cnConn)
        Dim rwClientType As DataRow
        Dim dtClientType As New DataTable

        If cnConn.State <> ConnectionState.Open Then _
            cnConn.Open()
        daClientType.Fill(dtClientType)
        ' The connection is closed here even if the caller had it open before the call.
        cnConn.Close()

        For Each rwClientType In dtClientType.Rows
            aClientType = New ClientType
            aClientType.ClientType = rwClientType.Item("ClientType")
            aClientType.ClientTypeId = rwClientType.Item("ClientTypeId")

            InnerList.Add(aClientType)
        Next
    End Sub
End Class
