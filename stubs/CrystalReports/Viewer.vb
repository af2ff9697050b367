' Stands for Crystal Reports' viewer control (CrystalDecisions.Windows.Forms.CrystalReportViewer):
' shows the report's formula values and, on one tab each, the rows of the tables it names.
Imports System.Windows.Forms
Imports CrystalDecisions.CrystalReports.Engine

Namespace CrystalDecisions.Windows.Forms

    Public Class CrystalReportViewer
        Inherits UserControl

        Private m_ReportSource As Object

        Public Property ActiveViewIndex As Integer

        Public Property ReportSource() As Object
            Get
                Return m_ReportSource
            End Get
            Set(ByVal value As Object)
                m_ReportSource = value
                ' A file path given as the source shows nothing in this stub, unlike Crystal's
                ' viewer, which loads the report from that path.
                ShowReport(TryCast(value, ReportDocument))
            End Set
        End Property

        Private Sub ShowReport(ByVal oRpt As ReportDocument)
            Controls.Clear()
            If oRpt Is Nothing Then Return
            Dim tabTables As New TabControl With {.Dock = DockStyle.Fill}
            For Each dt As DataTable In oRpt.ReadTables().Tables
                Dim tpTable As New TabPage(dt.TableName)
                tpTable.Controls.Add(New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False, .DataSource = dt})
                tabTables.TabPages.Add(tpTable)
            Next
            Controls.Add(tabTables)
            Dim sFormulas As String = ""
            For Each fField As FormulaFieldDefinition In oRpt.DataDefinition.FormulaFields
                sFormulas &= fField.Name & " = " & fField.Text & "   "
            Next
            Controls.Add(New Label With {.Dock = DockStyle.Top, .Height = 28, .Text = IO.Path.GetFileNameWithoutExtension(oRpt.FileName) & "   " & sFormulas})
        End Sub
    End Class

End Namespace
