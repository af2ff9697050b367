Imports System.Data.OleDb

Public Class frmAdjustmentsP11db

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

#Region "Class Variables"

    ''' <summary>
    ''' Feeds the adapter's ClientId query parameter, the ClientID of a default row and the
    ''' FindByClientID lookup on delete; it stays 0 if SetClientId was never called.
    ''' </summary>
    Private m_ClientId As Integer

#End Region

#Region "Data Methods"

    Public Sub LoadDataSet()
        ' Clearing first keeps a second call from merging rows left over from an earlier fill.
        Me.DsAdjustments1.NICAdjustments.Clear()
        Me.daAdjustments.SelectCommand.Parameters("ClientId").Value = m_ClientId
        Me.daAdjustments.Fill(Me.DsAdjustments1.NICAdjustments)

        ' A client with nothing stored gets a row that exists only in memory; its RowState is
        ' Added, so the adapter's Update on OK treats it as new rather than as an edit.
        If Me.DsAdjustments1.NICAdjustments.Count < 1 Then
            'no adjustments stored yet, so add a default row
            Dim newAdjustmentRow As dsAdjustments.NICAdjustmentsRow = Me.DsAdjustments1.NICAdjustments.NewNICAdjustmentsRow()
            newAdjustmentRow.ClientID = m_ClientId
            newAdjustmentRow.NoPayments = True
            ' The radio is set directly because LoadData is skipped for the default row and would
            ' otherwise never reflect NoPayments.
            Me.radioNoPayments.Checked = True
            Me.DsAdjustments1.NICAdjustments.AddNICAdjustmentsRow(newAdjustmentRow)
        Else
            Me.LoadData()
        End If

        Me.BindingContext(Me.DsAdjustments1.NICAdjustments).Position = 0
    End Sub

    ''' <summary>
    ''' Works only on Rows(0), so LoadDataSet must already have ensured a row exists; a null column
    ''' leaves the control's current text unchanged instead of clearing it.
    ''' </summary>
    Private Sub LoadData()
        Dim adjustmentRow As DataRow = Me.DsAdjustments1.NICAdjustments.Rows(0)

        If adjustmentRow("IRAddress") IsNot DBNull.Value Then
            Me.txtIRAddress.Text = adjustmentRow("IRAddress").ToString()
        End If
        If adjustmentRow("NICAdjustmentAddedAmount") IsNot DBNull.Value Then
            Me.txtAdjustmentAddedAmount.Text = adjustmentRow("NICAdjustmentAddedAmount").ToString()
        End If
        If adjustmentRow("NICAdjustmentAddedDesc") IsNot DBNull.Value Then
            Me.txtAdjustmentAddedDesc.Text = adjustmentRow("NICAdjustmentAddedDesc").ToString()
        End If
        If adjustmentRow("NICAdjustmentRemovedAmount") IsNot DBNull.Value Then
            Me.txtAdjustmentRemovedAmount.Text = adjustmentRow("NICAdjustmentRemovedAmount").ToString()
        End If
        If adjustmentRow("NICAdjustmentRemovedDesc") IsNot DBNull.Value Then
            Me.txtAdjustmentRemovedDesc.Text = adjustmentRow("NICAdjustmentRemovedDesc").ToString()
        End If
        If adjustmentRow("SentToIROffice") IsNot DBNull.Value Then
            Me.txtIROffice.Text = adjustmentRow("SentToIROffice").ToString()
        End If
        If adjustmentRow("SentOn") IsNot DBNull.Value Then
            Me.dateSent.Text = adjustmentRow("SentOn").ToString()
        End If
        If adjustmentRow("AllPayments") IsNot DBNull.Value Then
            Me.radioAllPayments.Checked = CBool(adjustmentRow("AllPayments"))
        End If
        If adjustmentRow("AlreadySent") IsNot DBNull.Value Then
            ' Changing this radio raises radioAlreadySent_CheckedChanged, and going from checked
            ' to unchecked clears the office and date text loaded just above.
            Me.radioAlreadySent.Checked = CBool(adjustmentRow("AlreadySent"))
        End If
        If adjustmentRow("NoPayments") IsNot DBNull.Value Then
            Me.radioNoPayments.Checked = CBool(adjustmentRow("NoPayments"))
        End If

        adjustmentRow = Nothing
    End Sub

    ''' <summary>
    ''' Amount and date text is assigned as strings, and the DataRow converts it to each column's
    ''' type; a conversion failure is thrown here and reaches the catch in btnOk_Click.
    ''' </summary>
    Private Sub SaveData()
        Dim adjustmentRow As DataRow = Me.DsAdjustments1.NICAdjustments.Rows(0)

        If Me.txtIRAddress.Text <> "" Then
            adjustmentRow("IRAddress") = Me.txtIRAddress.Text
        Else
            adjustmentRow("IRAddress") = DBNull.Value
        End If
        If Me.txtAdjustmentAddedAmount.Text <> "" Then
            adjustmentRow("NICAdjustmentAddedAmount") = Me.txtAdjustmentAddedAmount.Text
        Else
            adjustmentRow("NICAdjustmentAddedAmount") = DBNull.Value
        End If
        If Me.txtAdjustmentAddedDesc.Text <> "" Then
            adjustmentRow("NICAdjustmentAddedDesc") = Me.txtAdjustmentAddedDesc.Text
        Else
            adjustmentRow("NICAdjustmentAddedDesc") = DBNull.Value
        End If
        If Me.txtAdjustmentRemovedAmount.Text <> "" Then
            adjustmentRow("NICAdjustmentRemovedAmount") = Me.txtAdjustmentRemovedAmount.Text
        Else
            adjustmentRow("NICAdjustmentRemovedAmount") = DBNull.Value
        End If
        If Me.txtAdjustmentRemovedDesc.Text <> "" Then
            adjustmentRow("NICAdjustmentRemovedDesc") = Me.txtAdjustmentRemovedDesc.Text
        Else
            adjustmentRow("NICAdjustmentRemovedDesc") = DBNull.Value
        End If
        If Me.txtIROffice.Text <> "" Then
            adjustmentRow("SentToIROffice") = Me.txtIROffice.Text
        Else
            adjustmentRow("SentToIROffice") = DBNull.Value
        End If
        If Me.dateSent.Text <> "" Then
            adjustmentRow("SentOn") = Me.dateSent.Text
        Else
            adjustmentRow("SentOn") = DBNull.Value
        End If

        ' The three flags are always written from the radios, so unlike the text columns they
        ' never go back as DBNull.
        adjustmentRow("AllPayments") = Me.radioAllPayments.Checked
        adjustmentRow("AlreadySent") = Me.radioAlreadySent.Checked
        adjustmentRow("NoPayments") = Me.radioNoPayments.Checked

        adjustmentRow = Nothing
    End Sub

    ''' <summary>
    ''' Must run before the form loads, because Load immediately queries and builds the default row
    ''' with this id.
    ''' </summary>
    Public Sub SetClientId(ByVal ClientId As Integer)
        m_ClientId = ClientId
    End Sub

#End Region

#Region "Event Handlers"

    Private Sub AdjustmentsP11db_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim strDataPath As String = Brarozo.Cyvovan.Common.Globals.DataPath

        'Set the database connection string using the properly formatted path name.
        Me.OleDbConnectionAdjustments.ConnectionString = "Provider=Microsoft.Jet.OleDb.4.0;Data Source=" & strDataPath & "P11d.mdb"

        Me.LoadDataSet()

    End Sub


    Private Sub btnOk_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOk.Click
        Try
            Me.SaveData()
            ' Order matters: SaveData copies the controls into the row, EndCurrentEdit commits any
            ' pending binding edit, and only then does Update send the row's changes.
            Me.BindingContext(Me.DsAdjustments1, "NICAdjustments").EndCurrentEdit()
            Me.daAdjustments.Update(Me.DsAdjustments1.NICAdjustments)
            Me.Close()

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        ' The form stays open when saving fails, so the entered values are kept after the
        ' message.

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()

    End Sub


    Private Sub radioAlreadySent_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles radioAlreadySent.CheckedChanged
        ' The sent-to office and date only apply when the adjustment was already sent; unchecking
        ' wipes them, so SaveData stores them as DBNull.
        If radioAlreadySent.Checked Then
            Me.txtIROffice.Enabled = True
            Me.dateSent.Enabled = True
            Me.lableSentToIR.Enabled = True
            Me.labelSentOnDate.Enabled = True
        Else
            Me.txtIROffice.Text = ""
            Me.dateSent.Text = ""
            Me.txtIROffice.Enabled = False
            Me.dateSent.Enabled = False
            Me.lableSentToIR.Enabled = False
            Me.labelSentOnDate.Enabled = False

        End If
    End Sub


    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Dim returnval As DialogResult
        Dim mesg As String
        Dim delAdjustmentRow As dsAdjustments.NICAdjustmentsRow

        'prompt to see if really want to delete
        mesg = "Are you sure you would like to delete this? "
        returnval = MessageBox.Show(mesg, "Delete Adjustment", MessageBoxButtons.OKCancel, MessageBoxIcon.Question)
        ' Only Cancel stops the delete; closing the box without choosing also returns Cancel.
        If returnval = DialogResult.Cancel Then
            Exit Sub
        End If

        'end the current edit
        Me.BindingContext(Me.DsAdjustments1, "NICAdjustments").EndCurrentEdit()

        'delete the row
        delAdjustmentRow = Me.DsAdjustments1.NICAdjustments.FindByClientID(m_ClientId)
        ' Delete marks a stored row as Deleted so Update removes it from the database; an unsaved
        ' default row in the Added state is dropped from the table outright, and Update sends
        ' nothing for it.
        delAdjustmentRow.Delete()

        'update the dataset
        Me.daAdjustments.Update(Me.DsAdjustments1.NICAdjustments)

        Me.Close()

    End Sub


    Private Sub ValidateEntry(ByVal txtBox As System.Windows.Forms.TextBox, ByVal e As System.ComponentModel.CancelEventArgs)
        ' IsNumeric treats empty text as not numeric, so once validation runs an amount box cannot
        ' be left blank, and focus stays there until a number is entered.
        If Not IsNumeric(txtBox.Text) Then
            e.Cancel = True
            MsgBox("Value must be numeric.", MsgBoxStyle.Exclamation, "Class 1A NIC Adjustments")
        End If
    End Sub

    Private Sub txtAdjustmentAddedAmount_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtAdjustmentAddedAmount.Validating
        Me.ValidateEntry(Me.txtAdjustmentAddedAmount, e)
    End Sub

    Private Sub txtAdjustmentRemovedAmount_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtAdjustmentRemovedAmount.Validating
        Me.ValidateEntry(Me.txtAdjustmentRemovedAmount, e)
    End Sub

    ''' <summary>
    ''' Caps the amount boxes at 10 characters with a decimal point or 7 without. Letters are not
    ''' blocked here; they are left for ValidateEntry.
    ''' </summary>
    Private Sub Multiple_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAdjustmentAddedAmount.KeyPress, _
                                                                                                                    txtAdjustmentRemovedAmount.KeyPress
        Dim txtBox As TextBox

        txtBox = CType(sender, TextBox)  'convert sender to textbox object

        ' For example, with "1234567.89" fully selected the text is cleared but the key is not
        ' handled, so the control then inserts the typed character as the new text.
        If txtBox.Text.Length = 10 And txtBox.SelectionLength = 10 Then
            'highlight all
            txtBox.Text = ""
            Exit Sub

        ElseIf txtBox.Text.Length = 10 And txtBox.SelectionLength > 0 And e.KeyChar <> vbBack Then

            'replace selected with char
            Dim pos As Integer = txtBox.SelectionStart
            Dim length As Integer = txtBox.SelectionLength
            ' For example, with "1234567.89" and "56" selected (pos 4, length 2), typing 0 gives
            ' "1234" & "0" & "7.89" = "123407.89", with the caret at 5.
            txtBox.Text = txtBox.Text.Substring(0, pos) & e.KeyChar.ToString & txtBox.Text.Substring(pos + length)
            txtBox.Select(pos + 1, 0)
            'handle the keypress so base control doesn't process it
            e.Handled = True
            Exit Sub

        ElseIf (txtBox.Text.Length = 7 And _
            (InStr(txtBox.Text, ".") = 0 And e.KeyChar <> ".") _
            Or txtBox.Text.Length = 10 And _
            InStr(txtBox.Text, ".") > 0) And e.KeyChar <> vbBack Then
            Beep()
            e.Handled = True
            Exit Sub
        End If
    End Sub

    Private Sub txtAdjustmentAddedAmount_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAdjustmentAddedAmount.TextChanged

    End Sub

    Private Sub txtAdjustmentRemovedAmount_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAdjustmentRemovedAmount.TextChanged

    End Sub

#End Region

End Class
