' Department wraps one Departments row. The constructor that takes an employer id inserts a
' placeholder row immediately to get its database identity and marks the department unsaved.
' Cleanup deletes that row while Saved is still False, so a caller keeping the department must set
' Saved to True first. The constructor that takes only a connection is for rows that already exist
' and marks them saved, so Cleanup leaves them alone.
Option Strict Off
Option Explicit On

Imports System.Data.OleDb

Public Class Department
    ''' <summary>
    ''' This default name is the value written into the placeholder row by GetNewId.
    ''' </summary>
    Dim sDepartmentName As String = "New Department"
    Dim iDepartmentId As Integer
    Dim iEmployerId As Integer
    Dim iPMWId As Integer
    Dim bDelete As Boolean = False
    Dim bSaved As Boolean
    Dim cnConn As OleDbConnection

    Public Property DepartmentName() As Object
        Get
            DepartmentName = sDepartmentName
        End Get
        Set(ByVal Value As Object)
            sDepartmentName = Value
        End Set
    End Property

    Public Property DepartmentId() As Object
        Get
            DepartmentId = iDepartmentId
        End Get
        Set(ByVal Value As Object)
            iDepartmentId = Value
        End Set
    End Property

    Public Property EmployerId() As Object
        Get
            EmployerId = iEmployerId
        End Get
        Set(ByVal Value As Object)
            iEmployerId = Value
        End Set
    End Property

    Public Property PMWId() As Object
        Get
            PMWId = iPMWId
        End Get
        Set(ByVal Value As Object)
            iPMWId = Value
        End Set
    End Property

    Public Property Delete() As Boolean
        Get
            Delete = bDelete
        End Get
        Set(ByVal Value As Boolean)
            bDelete = Value
        End Set
    End Property

    Public Property Saved() As Boolean
        Get
            Saved = bSaved
        End Get
        Set(ByVal Value As Boolean)
            bSaved = Value
        End Set
    End Property

    Public Sub New(ByVal Connection As System.Data.OleDb.OleDbConnection)
        cnConn = Connection
        bSaved = True
    End Sub

    Public Sub New(ByVal EmployerId As Integer, ByVal Connection As OleDbConnection)
        cnConn = Connection
        bSaved = False
        iEmployerId = EmployerId
        iDepartmentId = GetNewId()
    End Sub

    Private Function GetNewId() As Integer
        Dim sSQL As String = "SELECT DepartmentId, DepartmentName, EmployerId FROM Departments"
        Dim oDAdapter As New OleDbDataAdapter(sSQL, cnConn)
        Dim oCBuilder As New OleDbCommandBuilder(oDAdapter)
        Dim oDTable As New DataTable
        Dim oDRow As DataRow
        Dim Id As Integer = 0
        Dim oComm As New OleDbCommand("SELECT @@IDENTITY", cnConn)

        Try
            If cnConn.State <> ConnectionState.Open Then cnConn.Open()

            oDAdapter.Fill(oDTable)
            oDRow = oDTable.NewRow
            oDRow.Item("DepartmentName") = sDepartmentName
            oDRow.Item("EmployerId") = iEmployerId
            oDTable.Rows.Add(oDRow)
            oDAdapter.Update(oDTable)

            ' Get the new Id and return it
            Id = oComm.ExecuteScalar
        Catch exp As Exception
            MsgBox("Unable to add new departments: " & exp.Message)
        Finally
            cnConn.Close()
        End Try
        GetNewId = Id
    End Function

    ''' <summary>
    ''' Only unsaved departments are removed. Filling, deleting the row and then calling Update
    ''' makes the command builder issue the DELETE. If no row matches, for example when the id is 0
    ''' after a failed insert, nothing is changed.
    ''' </summary>
    Public Sub Cleanup()
        Dim oAdapter As OleDbDataAdapter
        Dim oBuilder As OleDbCommandBuilder
        Dim oTable As DataTable
        Dim sSQL As String

        If bSaved = False Then
            ' Need to delete the Department
            ' Get the record and delete it
            sSQL = "SELECT * FROM Departments WHERE DepartmentID = ?"
            oAdapter = New OleDbDataAdapter(sSQL, cnConn)
            ' OLE DB binds parameters by position to the ?, so the name given here is only a
            ' label.
            oAdapter.SelectCommand.Parameters.AddWithValue("DepartmentID", iDepartmentId)
            oBuilder = New OleDbCommandBuilder(oAdapter)
            oTable = New DataTable

            If cnConn.State <> ConnectionState.Open Then cnConn.Open()
            oAdapter.Fill(oTable)
            If oTable.Rows.Count > 0 Then
                oTable.Rows(0).Delete()
                oAdapter.Update(oTable)
            End If
            cnConn.Close()
        End If
    End Sub
End Class
