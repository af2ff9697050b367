' Small database and text helpers, where the database helpers close the given OLE DB connection
' themselves when they finish. Failures are caught inside: FillDataSet reports them through its
' result, and ExecuteSql through a message box and a zero result.
Imports System.Data.OleDb
Imports System.Windows.Forms

Public Class carsUtils

    ''' <summary>
    ''' Returns False on success and True on failure. The target table is cleared first, so a refill
    ''' replaces its rows instead of adding to them.
    ''' </summary>
    Function FillDataSet(ByRef _cnDatabase As OleDbConnection, ByRef _dsToFill As DataSet, ByRef _sTable As String, ByRef _sSql As String) As Boolean
        Dim daReturn As OleDbDataAdapter

        Try
            If _dsToFill.Tables(_sTable) IsNot Nothing Then
                _dsToFill.Tables(_sTable).Clear()
            End If
            If _cnDatabase.State <> ConnectionState.Open Then
                _cnDatabase.Open()
            End If
            daReturn = New OleDbDataAdapter(_sSql, _cnDatabase)
            daReturn.Fill(_dsToFill, _sTable)
            Return False
        Catch ex As Exception
            Return True
        Finally
            daReturn = Nothing
            _cnDatabase.Close()
        End Try
    End Function


    ''' <summary>
    ''' Returns the number of affected rows; on any error it shows the SQL and the message and
    ''' returns 0, so 0 can mean either failure or no rows changed.
    ''' </summary>
    Public Function ExecuteSql(ByRef _sSql As String, ByRef _cnDatabase As OleDbConnection) As Integer
        Dim cmdReturn As OleDbCommand
        Try
            cmdReturn = New OleDbCommand
            _cnDatabase.Open()
            cmdReturn.Connection = _cnDatabase
            cmdReturn.CommandType = CommandType.Text
            cmdReturn.CommandText = _sSql
            Return cmdReturn.ExecuteNonQuery()
        Catch ex As Exception
            ExecuteSql = 0
            MessageBox.Show("Unable to Execute SQL using: " & _sSql & vbCrLf & "Error: " & ex.Message)
        Finally
            _cnDatabase.Close()
            cmdReturn = Nothing
        End Try
    End Function

    ''' <summary>
    ''' For example, "£1,234.50" becomes "1234.50" and an empty string becomes "0.0"; the input must
    ''' not be Nothing, because Length is read first.
    ''' </summary>
    Function RemoveCurrencyFormat(ByRef _sFormatted As String) As String
        Dim sReturn As String
        If _sFormatted.Length > 0 Then
            sReturn = _sFormatted.Replace("£", "")
            sReturn = sReturn.Replace(",", "")
        Else
            sReturn = "0.0"
        End If
        Return sReturn
    End Function

End Class
