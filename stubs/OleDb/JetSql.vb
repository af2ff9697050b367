' Stands for the Jet SQL dialect of the Jet OLE DB provider: turns the Jet SQL the program writes
' into SQL that SQLite runs, and parameter values into what Jet stored. `?` and @name parameters
' are positional, as in Jet; #month/day/year# literals, dates and Yes/No values are stored as
' Jet showed them (dates as 'yyyy-MM-dd HH:mm:ss', Yes = -1, No = 0); "double-quoted" strings,
' DELETE * FROM, DISTINCTROW, @@IDENTITY, & concatenation, LIKE's * and ? wildcards, names that
' start with a digit, and the Jet column types of CREATE/ALTER TABLE are translated.
Imports System.Collections.Generic
Imports System.Globalization
Imports System.Text
Imports System.Text.RegularExpressions

Namespace Global.System.Data.OleDb

    Friend NotInheritable Class JetSql
        Public Const DateFormat As String = "yyyy-MM-dd HH:mm:ss"

        ''' <summary>ALTER TABLE t ALTER [COLUMN] c type: SQLite cannot change a column in place.</summary>
        Public Shared ReadOnly AlterColumn As New Regex("^\s*ALTER\s+TABLE\s+(\[[^\]]+\]|[^\s\[]+)\s+ALTER\s+(?:COLUMN\s+)?(\[[^\]]+\]|[^\s\[]+)\s+(.+?)\s*;?\s*$", RegexOptions.IgnoreCase Or RegexOptions.Singleline)
        Private Shared ReadOnly DeleteStar As New Regex("^\s*DELETE\s+(?:\[?\w+\]?\.)?\*\s+FROM\b", RegexOptions.IgnoreCase)
        Private Shared ReadOnly DigitName As New Regex("^[0-9]+[A-Za-z_][A-Za-z0-9_]*$")

        ''' <summary>The SQLite form of a Jet statement; its parameters become @p1, @p2 ... in
        ''' order, and Count says how many there are.</summary>
        Public Shared Function Translate(ByVal Sql As String, ByRef Count As Integer) As String
            Sql = DeleteStar.Replace(Sql, "DELETE FROM")
            Dim ddl As Boolean = Regex.IsMatch(Sql, "^\s*(CREATE|ALTER)\s+TABLE\b", RegexOptions.IgnoreCase)
            Dim sb As New StringBuilder
            Dim lastWord As String = ""
            Count = 0
            Dim i As Integer = 0
            While i < Sql.Length
                Dim ch As Char = Sql(i)
                If ch = "'"c OrElse ch = """"c Then
                    Dim text As New StringBuilder
                    Dim j As Integer = i + 1
                    While j < Sql.Length
                        If Sql(j) = ch Then
                            If j + 1 < Sql.Length AndAlso Sql(j + 1) = ch Then
                                text.Append(ch)
                                j += 2
                                Continue While
                            End If
                            Exit While
                        End If
                        text.Append(Sql(j))
                        j += 1
                    End While
                    Dim value As String = text.ToString()
                    If lastWord = "LIKE" Then value = value.Replace("*"c, "%"c).Replace("?"c, "_"c)
                    sb.Append("'").Append(value.Replace("'", "''")).Append("'")
                    i = j + 1
                    lastWord = ""
                ElseIf ch = "["c Then
                    Dim j As Integer = Sql.IndexOf("]"c, i)
                    If j < 0 Then j = Sql.Length - 1
                    sb.Append(Sql, i, j - i + 1)
                    i = j + 1
                    lastWord = ""
                ElseIf ch = "#"c AndAlso Sql.IndexOf("#"c, i + 1) > i Then
                    Dim j As Integer = Sql.IndexOf("#"c, i + 1)
                    Dim d As DateTime
                    If DateTime.TryParse(Sql.Substring(i + 1, j - i - 1), CultureInfo.InvariantCulture, DateTimeStyles.None, d) Then
                        sb.Append("'").Append(d.ToString(DateFormat, CultureInfo.InvariantCulture)).Append("'")
                    Else
                        sb.Append(Sql, i, j - i + 1)
                    End If
                    i = j + 1
                ElseIf ch = "?"c Then
                    Count += 1
                    sb.Append("@p").Append(Count)
                    i += 1
                ElseIf ch = "@"c Then
                    Dim m As Match = Regex.Match(Sql.Substring(i), "^@(@IDENTITY\b|\w+)", RegexOptions.IgnoreCase)
                    If m.Success AndAlso m.Value.StartsWith("@@") Then
                        sb.Append("last_insert_rowid()")
                    ElseIf m.Success Then
                        Count += 1
                        sb.Append("@p").Append(Count)
                    Else
                        sb.Append(ch)
                    End If
                    i += Math.Max(m.Length, 1)
                ElseIf ch = "&"c Then
                    sb.Append("||")
                    i += 1
                ElseIf Char.IsLetterOrDigit(ch) OrElse ch = "_"c Then
                    Dim j As Integer = i
                    While j < Sql.Length AndAlso (Char.IsLetterOrDigit(Sql(j)) OrElse Sql(j) = "_"c)
                        j += 1
                    End While
                    Dim word As String = Sql.Substring(i, j - i)
                    Dim afterDot As Boolean = i > 0 AndAlso Sql(i - 1) = "."c
                    lastWord = word.ToUpperInvariant()
                    Select Case If(afterDot, "", lastWord)
                        Case "TRUE", "YES" : sb.Append("-1")
                        Case "FALSE", "NO" : sb.Append("0")
                        Case "DISTINCTROW"
                        Case "INTEGER", "LONG" : sb.Append(If(ddl, "INT", word))
                        Case "SINGLE" : sb.Append(If(ddl, "REAL", word))
                        Case "BYTE" : sb.Append(If(ddl, "TINYINT", word))
                        Case Else
                            If DigitName.IsMatch(word) AndAlso Not afterDot Then sb.Append("[").Append(word).Append("]") Else sb.Append(word)
                    End Select
                    i = j
                Else
                    sb.Append(ch)
                    i += 1
                End If
            End While
            Return sb.ToString()
        End Function

        ''' <summary>A parameter's value as Jet would have stored it for its type.</summary>
        Public Shared Function ToStored(ByVal Type As OleDbType, ByVal Value As Object) As Object
            If Value Is Nothing OrElse TypeOf Value Is DBNull Then Return DBNull.Value
            Select Case Type
                Case OleDbType.Boolean : Value = Convert.ToBoolean(Value)
                Case OleDbType.Date, OleDbType.DBDate, OleDbType.DBTimeStamp
                    If TypeOf Value Is String Then Value = DateTime.Parse(CStr(Value), CultureInfo.CurrentCulture)
                Case OleDbType.Integer : If Not TypeOf Value Is Integer Then Value = Convert.ToInt32(Value)
                Case OleDbType.Currency : If Not TypeOf Value Is Decimal Then Value = Convert.ToDecimal(Value)
            End Select
            If TypeOf Value Is Boolean Then Return If(CBool(Value), -1, 0)
            If TypeOf Value Is DateTime Then Return CDate(Value).ToString(DateFormat, CultureInfo.InvariantCulture)
            If TypeOf Value Is Decimal Then Return Convert.ToDouble(Value)
            If TypeOf Value Is [Enum] Then Return Convert.ToInt64(Value)
            Return Value
        End Function
    End Class
End Namespace
