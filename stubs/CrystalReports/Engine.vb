' Stands for Crystal Reports' engine (CrystalDecisions.CrystalReports.Engine). A report
' definition here is a plain text file: one line "table NAME DATAFILE" for each table the report
' shows (DATAFILE the data file it was designed against), "formula NAME" for its formula fields,
' "select NAME CONDITION" for a table's record selection (an SQL condition in which {@FORMULA}
' stands for that formula field's value), and lines starting with ' as comments. The report's
' "rendering" is the rows of those tables, read from the data file each table's Location points at.
Imports System.Data.OleDb
Imports System.IO
Imports System.Text.RegularExpressions
Imports CrystalDecisions.Shared

Namespace CrystalDecisions.CrystalReports.Engine

    Public Class ReportDocument
        Implements IDisposable
        Private m_FileName As String
        Private ReadOnly m_Database As New Database
        Private ReadOnly m_DataDefinition As New DataDefinition
        Private ReadOnly m_PrintOptions As New PrintOptions
        Private ReadOnly m_Subreports As New List(Of ReportDocument)

        Public Sub Load(ByVal filename As String)
            Load(filename, OpenReportMethod.OpenReportByDefault)
        End Sub

        Public Sub Load(ByVal filename As String, ByVal openMethod As OpenReportMethod)
            m_FileName = filename
            m_Database.Tables.Clear()
            For Each sLine As String In File.ReadAllLines(filename)
                Dim sParts() As String = sLine.Trim().Split(New Char() {" "c, ControlChars.Tab}, 3, StringSplitOptions.RemoveEmptyEntries)
                If sParts.Length < 2 OrElse sParts(0).StartsWith("'") Then Continue For
                Select Case sParts(0).ToLowerInvariant()
                    Case "table"
                        m_Database.Tables.Add(New Table(sParts(1), If(sParts.Length > 2, sParts(2), "")))
                    Case "formula"
                        Dim fDeclared As FormulaFieldDefinition = m_DataDefinition.FormulaFields.Item(sParts(1))
                    Case "select"
                        m_Database.Tables.Find(Function(t) t.Name = sParts(1)).Selection = sParts(2)
                End Select
            Next
        End Sub

        Public ReadOnly Property FileName() As String
            Get
                Return m_FileName
            End Get
        End Property

        Public ReadOnly Property Database() As Database
            Get
                Return m_Database
            End Get
        End Property

        Public ReadOnly Property DataDefinition() As DataDefinition
            Get
                Return m_DataDefinition
            End Get
        End Property

        Public ReadOnly Property PrintOptions() As PrintOptions
            Get
                Return m_PrintOptions
            End Get
        End Property

        ' A subreport is the definition of that name beside this one; it is shown with this report.
        Public Function OpenSubreport(ByVal subreportName As String) As ReportDocument
            Dim oSub As New ReportDocument
            oSub.Load(Path.Combine(Path.GetDirectoryName(m_FileName), subreportName))
            m_Subreports.Add(oSub)
            Return oSub
        End Function

        ' The rows of every table of this report and its subreports, one DataTable each.
        Public Function ReadTables() As DataSet
            Dim ds As New DataSet(Path.GetFileNameWithoutExtension(m_FileName))
            AddTables(ds)
            Return ds
        End Function

        Private Sub AddTables(ByVal ds As DataSet)
            For Each tTable As Table In m_Database.Tables
                Dim dt As New DataTable(Path.GetFileNameWithoutExtension(m_FileName) & ": " & tTable.Name)
                Try
                    Using cn As New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & tTable.Location)
                        Dim da As New OleDbDataAdapter("SELECT * FROM [" & tTable.Name & "]", cn)
                        ' A record selection gets the values of the formula fields it names as parameters, in order.
                        If tTable.Selection <> "" Then da.SelectCommand.CommandText &= " WHERE " & Regex.Replace(tTable.Selection, "\{@\w+\}", "?")
                        For Each mField As Match In Regex.Matches(tTable.Selection, "\{@(\w+)\}")
                            da.SelectCommand.Parameters.AddWithValue(mField.Groups(1).Value, m_DataDefinition.FormulaFields.Item(mField.Groups(1).Value).Text.Trim("'"c).Replace("''", "'"))
                        Next
                        da.Fill(dt)
                    End Using
                Catch ex As Exception
                    dt.Columns.Add("Error")
                    dt.Rows.Add(ex.Message)
                End Try
                If ds.Tables.Contains(dt.TableName) Then dt.TableName &= " (" & ds.Tables.Count & ")"
                ds.Tables.Add(dt)
            Next
            For Each oSub As ReportDocument In m_Subreports
                oSub.AddTables(ds)
            Next
        End Sub

        ' What a printout shows, as text: the formula values, then each table's rows.
        Public Function RenderText() As String
            Dim sb As New System.Text.StringBuilder
            sb.AppendLine(Path.GetFileNameWithoutExtension(m_FileName))
            For Each fField As FormulaFieldDefinition In m_DataDefinition.FormulaFields
                sb.AppendLine(fField.Name & " = " & fField.Text)
            Next
            For Each dt As DataTable In ReadTables().Tables
                sb.AppendLine().AppendLine(dt.TableName)
                Dim sNames As New List(Of String)
                For Each dc As DataColumn In dt.Columns
                    sNames.Add(dc.ColumnName)
                Next
                sb.AppendLine(String.Join(ControlChars.Tab, sNames.ToArray()))
                For Each dr As DataRow In dt.Rows
                    Dim sValues As New List(Of String)
                    For Each oValue As Object In dr.ItemArray
                        sValues.Add(Convert.ToString(oValue))
                    Next
                    sb.AppendLine(String.Join(ControlChars.Tab, sValues.ToArray()))
                Next
            Next
            Return sb.ToString()
        End Function

        ' The printer is a device that isn't here: each copy is written as text to the folder named
        ' by the CRYSTAL_PRINT_DIR variable (the temp folder's "printed" by default).
        Public Sub PrintToPrinter(ByVal nCopies As Integer, ByVal collated As Boolean, ByVal startPageN As Integer, ByVal endPageN As Integer)
            Dim sFolder As String = Environment.GetEnvironmentVariable("CRYSTAL_PRINT_DIR")
            If String.IsNullOrEmpty(sFolder) Then sFolder = Path.Combine(Path.GetTempPath(), "printed")
            Directory.CreateDirectory(sFolder)
            Dim sText As String = "Printer: " & m_PrintOptions.PrinterName & Environment.NewLine & RenderText()
            For iCopy As Integer = 1 To nCopies
                File.WriteAllText(Path.Combine(sFolder, Path.GetFileNameWithoutExtension(m_FileName) & "-" & DateTime.Now.ToString("yyyyMMddHHmmssfff") & "-" & iCopy & ".txt"), sText)
            Next
        End Sub

        ' Unloads the definition. Nothing else is held, as the tables are read afresh each time.
        Public Sub Close()
            m_Database.Tables.Clear()
            m_Subreports.Clear()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Close()
        End Sub
    End Class

    Public Class Database
        Private ReadOnly m_Tables As New Tables
        Public ReadOnly Property Tables() As Tables
            Get
                Return m_Tables
            End Get
        End Property
    End Class

    Public Class Tables
        Inherits List(Of Table)
    End Class

    Public Class Table
        Private ReadOnly m_Name As String
        Private ReadOnly m_LogOnInfo As New TableLogOnInfo

        Friend Sub New(ByVal name As String, ByVal dataFile As String)
            m_Name = name
            m_LogOnInfo.ConnectionInfo.ServerName = dataFile
            Location = dataFile
        End Sub

        Public ReadOnly Property Name() As String
            Get
                Return m_Name
            End Get
        End Property

        Public ReadOnly Property LogOnInfo() As TableLogOnInfo
            Get
                Return m_LogOnInfo
            End Get
        End Property

        ' The data file the table's rows are read from.
        Public Property Location As String

        ' The record selection: an SQL condition on the table's rows ("" for all of them).
        Public Property Selection As String = ""
    End Class

    Public Class DataDefinition
        Private ReadOnly m_FormulaFields As New FormulaFieldDefinitions
        Public ReadOnly Property FormulaFields() As FormulaFieldDefinitions
            Get
                Return m_FormulaFields
            End Get
        End Property
    End Class

    Public Class FormulaFieldDefinitions
        Inherits List(Of FormulaFieldDefinition)
        Public Overloads ReadOnly Property Item(ByVal fieldName As String) As FormulaFieldDefinition
            Get
                For Each fField As FormulaFieldDefinition In Me
                    If String.Equals(fField.Name, fieldName, StringComparison.OrdinalIgnoreCase) Then Return fField
                Next
                Dim fNew As New FormulaFieldDefinition(fieldName)
                Add(fNew)
                Return fNew
            End Get
        End Property
    End Class

    Public Class FormulaFieldDefinition
        Public ReadOnly Name As String
        Public Property Text As String = ""
        Friend Sub New(ByVal name As String)
            Me.Name = name
        End Sub
    End Class

    Public Class PrintOptions
        Public Property PrinterName As String = ""
    End Class

End Namespace
