' Loads a Crystal Reports file from ReportsPath, points each of its database tables at a file
' under DataPath, and shows the report in the CRViewer control. The constructors load the report
' and relocate its tables before the form's Load event gives oRpt to the viewer. LoadReport swaps
' in a file the user picks, and SetSubReport relocates the tables of a named subreport. The copies
' button prints the current report to the default printer, and oRpt is closed and disposed with
' the form.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Windows.Forms
Imports System.Drawing.Printing
Imports Brarozo.Cyvovan.Common

Partial Public Class Reports
    Inherits System.Windows.Forms.Form

    Public Sub New(ByVal strReport As String)
        MyBase.New()

        Try
            Dim myFont As New System.Drawing.Font(MyBase.Font, FontStyle.Regular)
        Catch
        End Try
        'This call is required by the Windows Form Designer.
        InitializeComponent()

        oRpt = New ReportDocument
        Dim sReportFilePath As String
        ' No separator is added, so strReport must be a file name relative to the ReportsPath
        ' folder.
        sReportFilePath = ReportsPath & strReport
        oRpt.Load(sReportFilePath)

        SetLogon(oRpt)

    End Sub

    Public Sub New(ByVal strReport As String, ByVal StrClientName As String, ByVal strClientID As String)
        MyBase.New()

        Try
            Dim myFont As New System.Drawing.Font(MyBase.Font, FontStyle.Regular)
        Catch
        End Try
        'This call is required by the Windows Form Designer.
        InitializeComponent()

        oRpt = New ReportDocument
        Dim sReportFilePath As String
        sReportFilePath = ReportsPath & strReport
        oRpt.Load(sReportFilePath)
        'Check to see if car report
        If strReport = "CompanyCarReport.rpt" Then
            ' Formula text must be a quoted string literal, so embedded single quotes are doubled;
            ' for example A'B becomes 'A''B'.
            oRpt.DataDefinition.FormulaFields.Item("fCompanyName").Text = "'" & Replace(StrClientName, "'", "''") & "'"
            oRpt.DataDefinition.FormulaFields.Item("fClientID").Text = "'" & Replace(strClientID, "'", "''") & "'"
        End If

        ' The table locations are relocated after the formulas are set and before Load hands the
        ' report to the viewer.
        SetLogon(oRpt)

    End Sub

    Private oRpt As ReportDocument

    Private Sub Reports_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Disposed
        ' The check handles the case where no report was ever assigned before the form is
        ' disposed.
        If oRpt IsNot Nothing Then
            oRpt.Close()
            oRpt.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' The viewer is only bound here, so oRpt must already be loaded by a constructor when the form
    ''' first loads.
    ''' </summary>
    Private Sub Reports_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Wrap within a Try...Catch block to trap any errors found while loading the report
        Try
            ' Set the source of the report into the Crystal ReportViewer.
            CRViewer.ReportSource = oRpt

        Catch excep As System.Exception
            ' Display the error message.
            MsgBox("Unable to load Reports Form: " + excep.Message)

        End Try
    End Sub

    Private Sub LoadReport()
        Dim ofdLoadReport As New OpenFileDialog
        ofdLoadReport.InitialDirectory = ReportsPath
        ofdLoadReport.Filter = "report files (*.rpt)|*.rpt|All files (*.*)|*.*"
        ofdLoadReport.FilterIndex = 1
        ofdLoadReport.RestoreDirectory = True

        If ofdLoadReport.ShowDialog() = DialogResult.OK Then
            ' Wrap within a Try...Catch block to trap any errors found while loading the report
            Try
                ' The new document replaces oRpt, so later printing, subreport calls and disposal
                ' all act on this file.
                oRpt = New ReportDocument
                oRpt.Load(ofdLoadReport.FileName, OpenReportMethod.OpenReportByDefault)
                SetLogon(oRpt)
                ' Set the source of the report into the Crystal ReportViewer.
                CRViewer.ReportSource = oRpt

            Catch excep As System.Exception
                ' Display the error message.
                MsgBox("Unable to load Report File: " + excep.Message)

            End Try

        End If

    End Sub

    ''' <summary>
    ''' The parameter shadows the field, so a subreport document can be passed in as well as the
    ''' main report.
    ''' </summary>
    Private Sub SetLogon(ByVal oRpt As ReportDocument)

        ' Wrap within a Try...Catch block to trap any errors found while setting the logon info.
        Try
            Dim tTable As Table
            For Each tTable In oRpt.Database.Tables

                '// Set the new logon info
                Dim sServerName As String = tTable.LogOnInfo.ConnectionInfo.ServerName
                ' InStrRev gives the 1-based position of the last backslash, and Substring treats
                ' that as a 0-based start, so only the file name remains; "C:\Data\clients.mdb"
                ' gives 8 and "clients.mdb". With no backslash the result is 0 and the whole name
                ' is kept.
                Dim nStartPos As Integer = InStrRev(sServerName, "\")
                Dim sNewServerName As String = sServerName.Substring(nStartPos)
                Try
                    tTable.Location = DataPath & sNewServerName
                Catch excep As Exception
                    MessageBox.Show(excep.Message)
                End Try

            Next
        Catch excep As System.Exception
            ' Display the error message.
            MsgBox("Unable to load Report Document: " + excep.Message)

        End Try

    End Sub

    Public Sub SetSubReport(ByVal SubReportName As String)
        Dim oRpt As New ReportDocument
        ' The subreport is opened from the current main report and then goes through the same
        ' table relocation.
        oRpt = Me.oRpt.OpenSubreport(SubReportName)
        SetLogon(oRpt)
    End Sub

    Private ReadOnly Property DefaultPrinterName() As String
        Get
            ' A new PrinterSettings starts out naming the system default printer.
            Dim oPS As New System.Drawing.Printing.PrinterSettings

            DefaultPrinterName = oPS.PrinterName
        End Get
    End Property

    Private Sub btnMultiplePrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMultiplePrint.Click
        Dim ofrmInput As New Input
        ofrmInput.Text = "Printing..."
        ofrmInput.lblText.Text = "How many copies?"
        ofrmInput.txtText.Text = "1"
        If ofrmInput.ShowDialog() = DialogResult.OK Then
            Dim sTemp As String = ofrmInput.txtText.Text
            If sTemp = "" Then
                MsgBox("Please enter the required number of copies to print", , Application.ProductName)
            Else
                Dim iCopies As Integer
                Try
                    ' CInt throws on non-numeric text, which the outer handler reports as a
                    ' missing count. It rounds fractions, so "3.7" gives 4.
                    iCopies = CInt(sTemp)
                    Try
                        If iCopies > 0 Then

                            oRpt.PrintOptions.PrinterName = DefaultPrinterName
                            ' The copies are collated, and a start and end page of 0 print the
                            ' whole report.
                            oRpt.PrintToPrinter(iCopies, True, 0, 0)
                            MsgBox("Printed", , Application.ProductName)
                        Else
                            MsgBox("Please enter the required number of copies to print", , Application.ProductName)
                        End If
                    Catch excep As System.Exception
                        MsgBox("Error printing to printer: " + excep.ToString, , Application.ProductName)
                    End Try
                Catch excep As System.Exception
                    MsgBox("Please enter the required number of copies to print", , Application.ProductName)
                    Exit Sub
                End Try
            End If
        End If

    End Sub

End Class
