''' <summary>
''' Lets the user view and edit six mileage rate values for one client and tax year, held in the
''' first row of the MileageRates table in P11d.mdb. Callers set the client and tax year before
''' showing the form, because Load uses both to fill the data set and seeds a row from the constants
''' when none comes back. LoadData copies that row into the text boxes, and SaveData checks the
''' boxes and copies them back. cmdOK, or the Closing prompt, then writes the row through
''' daMileageRates. bChanged is raised by any text edit and decides whether Closing asks to save,
''' while cmdHMRC is turned off whenever the boxes are put back to the constants.
''' </summary>
Public Class frmMileageRates
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' True after any edit to a rate box since the last load or successful save; read by the
    ''' Closing handler to decide whether to prompt.
    ''' </summary>
    Dim bChanged As Boolean
#Region " Windows Form Designer generated code "
    Dim m_ClientId, m_taxYear As Integer
    ''' <summary>
    ''' Default rates used both to seed a missing row and to restore values through cmdHMRC;
    ''' LoadData also compares the boxes against them to decide whether cmdHMRC stays enabled.
    ''' </summary>
    Private Const cvBelow As Integer = 45, cvAbove As Integer = 25, mcBelow As Integer = 24, mcAbove As Integer = 24, cyBelow As Integer = 20, cyAbove As Integer = 20

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Must be called before the form is shown, since Load passes m_ClientId to the select command
    ''' and into any seeded row.
    ''' </summary>
    Public Overloads Sub SetClientId(ByVal ClientId As Integer)
        m_ClientId = ClientId

    End Sub
    ''' <summary>
    ''' Must also be called before Load; the value filters the select and is stamped into the row by
    ''' SaveData.
    ''' </summary>
    Public Overloads Sub SetTaxYear(ByVal TaxYear As Integer)
        m_taxYear = TaxYear
    End Sub
    Private Sub frmMileageRates_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim DataDirectory As String = Brarozo.Cyvovan.Common.Globals.DataPath

        Me.OleDbConnectionMileageRates.ConnectionString = "Provider=Microsoft.Jet.OleDb.4.0;Data Source=" & DataDirectory & "P11d.mdb"
        LoadDataSet()

    End Sub
    ''' <summary>
    ''' Runs the query; if it returns no row, it adds one built from the constants so that LoadData
    ''' and SaveData always have Rows(0). The seeded row gets ClientID here and TaxYear only later,
    ''' in SaveData.
    ''' </summary>
    Private Sub LoadDataSet()
        ' Clear the data set first

        DsMileageRates1.MileageRates.Clear()

        Me.daMileageRates.SelectCommand.Parameters("ClientID").Value = m_ClientId
        Me.daMileageRates.SelectCommand.Parameters("TaxYear").Value = m_taxYear
        Me.daMileageRates.Fill(DsMileageRates1.MileageRates)
        If DsMileageRates1.MileageRates.Count < 1 Then
            Dim d As DSMileageRates.MileageRatesRow = DsMileageRates1.MileageRates.NewMileageRatesRow
            d.ClientID = m_ClientId
            d.CVBelow = cvBelow
            d.CVAbove = cvAbove
            d.MCBelow = mcBelow
            d.MCAbove = mcAbove
            d.CYBelow = cyBelow
            d.CYAbove = cyAbove
            DsMileageRates1.MileageRates.AddMileageRatesRow(d)
            cmdHMRC.Enabled = False
        End If
        ' Setting the boxes fires txtMileageChanged, which re-enables cmdHMRC and sets bChanged,
        ' so the flags are settled after this call.
        LoadData()
        bChanged = False
        Me.BindingContext(DsMileageRates1.MileageRates).Position = 0
    End Sub
    Private Sub LoadData()
        Dim dsRow As DataRow

        ' Assumes LoadDataSet has left at least one row, which its seeding step makes sure of.
        dsRow = DsMileageRates1.MileageRates.Rows(0)
        If dsRow("CVBelow") IsNot DBNull.Value Then
            Me.txtCVBelow.Text = dsRow("CVBelow").ToString
        End If

        If dsRow("CVAbove") IsNot DBNull.Value Then
            Me.txtCVAbove.Text = dsRow("CVAbove").ToString
        End If

        If dsRow("MCBelow") IsNot DBNull.Value Then
            Me.txtMBelow.Text = dsRow("MCBelow").ToString
        End If

        If dsRow("MCAbove") IsNot DBNull.Value Then
            Me.txtMAbove.Text = dsRow("MCAbove").ToString
        End If

        If dsRow("CYBelow") IsNot DBNull.Value Then
            Me.txtCycleBelow.Text = dsRow("CYBelow").ToString
        End If

        If dsRow("CYAbove") IsNot DBNull.Value Then
            Me.txtCycleAbove.Text = dsRow("CYAbove").ToString
        End If
        ' With a seeded row, every box equals its constant, so cmdHMRC ends up disabled even
        ' though the TextChanged events above had enabled it.
        If Val(txtCVBelow.Text) = cvBelow And Val(txtCVAbove.Text) = cvAbove And Val(txtMBelow.Text) = mcBelow And Val(txtMAbove.Text) = mcAbove And Val(txtCycleBelow.Text) = cyBelow And Val(txtCycleAbove.Text) = cyAbove Then cmdHMRC.Enabled = False
        ' Cleared after the boxes are filled, because filling them raised the flag through
        ' TextChanged.
        bChanged = False
        dsRow = Nothing


    End Sub

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        Try
            If SaveData() Then

                ' Commits any pending bound edit so that Update sees the final row state; a newly
                ' seeded row is inserted and an existing one is updated.
                Me.BindingContext(DsMileageRates1.MileageRates).EndCurrentEdit()

                Me.daMileageRates.Update(DsMileageRates1.MileageRates)
                bChanged = False
            Else
                Exit Sub
            End If
        Catch ex As Exception
            ' On a database error the message is shown and the form still closes; bChanged is
            ' still True, so Closing offers to save again.
            MsgBox(ex.Message)
        End Try
        Me.Close()
    End Sub
    Private Function SaveData() As Boolean
        Dim bErr As Boolean = False
        ' Checks stop at the first empty or blank box, which gets focus; a box holding only spaces
        ' counts as empty.
        If txtCVBelow.Text.Trim = "" Then
            bErr = True
            txtCVBelow.Focus()
        End If
        If bErr = False And txtCVAbove.Text.Trim = "" Then
            bErr = True
            txtCVAbove.Focus()
        End If
        If bErr = False And txtMBelow.Text.Trim = "" Then
            bErr = True
            txtMBelow.Focus()
        End If

        If bErr = False And txtMAbove.Text.Trim = "" Then
            bErr = True
            txtMAbove.Focus()
        End If
        If bErr = False And txtCycleBelow.Text.Trim = "" Then
            bErr = True
            txtCycleBelow.Focus()
        End If
        If bErr = False And txtCycleAbove.Text.Trim = "" Then
            bErr = True
            txtCycleAbove.Focus()
        End If

        If bErr = False Then
            Dim dsRow As DataRow
            dsRow = DsMileageRates1.MileageRates.Rows(0)
            If txtCVBelow.Text <> "" Then
                dsRow("CVBelow") = txtCVBelow.Text
            Else
                dsRow("CVBelow") = DBNull.Value
            End If
            If txtCVAbove.Text <> "" Then
                dsRow("CVAbove") = txtCVAbove.Text
            Else
                dsRow("CVAbove") = DBNull.Value
            End If
            If txtMBelow.Text <> "" Then
                dsRow("MCBelow") = txtMBelow.Text
            Else
                dsRow("MCBelow") = DBNull.Value
            End If
            If txtMAbove.Text <> "" Then
                dsRow("MCAbove") = txtMAbove.Text
            Else
                dsRow("MCAbove") = DBNull.Value
            End If
            If txtCycleBelow.Text <> "" Then
                dsRow("CYBelow") = txtCycleBelow.Text
            Else
                dsRow("CYBelow") = DBNull.Value
            End If
            If txtCycleAbove.Text <> "" Then
                dsRow("CYAbove") = txtCycleAbove.Text
            Else
                dsRow("CYAbove") = DBNull.Value
            End If
            ' The tax year is written on every save, which also gives a seeded row its TaxYear.
            dsRow("TaxYear") = m_taxYear
            dsRow = Nothing
        Else
            MessageBox.Show("You must enter a mileage rate.", "Mileage Rate missing", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
        Return Not bErr
    End Function

    Private Sub txtMileageChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCVBelow.TextChanged, txtCycleAbove.TextChanged, txtCycleBelow.TextChanged, txtCVAbove.TextChanged, txtMAbove.TextChanged, txtMBelow.TextChanged
        bChanged = True
        cmdHMRC.Enabled = True
    End Sub

    Private Sub frmMileageRates_Closing(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' After a successful OK, bChanged is False, so no prompt appears; answering No closes the
        ' form without saving.
        If bChanged Then
            If MessageBox.Show("Do you want to save the changes made to the mileage rates?", "Save Mileage Rate", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then

                If SaveData() Then

                    Me.BindingContext(DsMileageRates1.MileageRates).EndCurrentEdit()

                    Try
                        Me.daMileageRates.Update(DsMileageRates1.MileageRates)
                        bChanged = False
                    Catch ex As Exception
                        MsgBox(ex.Message)
                        e.Cancel = True
                    End Try
                Else
                    ' Keeps the form open when validation fails, so the focused box can be filled
                    ' in.
                    e.Cancel = True
                End If
            End If
        End If
    End Sub

    Private Sub cmdHMRC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdHMRC.Click
        If MessageBox.Show("This option will re-instate HMRC's Mileage Rates for the current tax year. Any user defined mileage rates will be lost." & System.Environment.NewLine & System.Environment.NewLine & "Do you want to continue re-instating HMRC's mileage rates?", "Re-instate HMRC's Mileage Rates", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
            txtCVBelow.Text = cvBelow.ToString
            txtCVAbove.Text = cvAbove.ToString
            txtMBelow.Text = mcBelow.ToString
            txtMAbove.Text = mcAbove.ToString
            txtCycleBelow.Text = cyBelow.ToString
            txtCycleAbove.Text = cyAbove.ToString
            ' Setting the six boxes fired TextChanged, which enabled the button, so it is turned
            ' off again afterwards; bChanged stays True, so the restored values are still saved on
            ' OK or Closing.
            cmdHMRC.Enabled = False
        End If

    End Sub

    Private Sub txtMileage_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCVBelow.KeyUp, txtCycleAbove.KeyUp, txtCycleBelow.KeyUp, txtCVAbove.KeyUp, txtMAbove.KeyUp, txtMBelow.KeyUp
        Dim txt As Brarozo.Cyvovan.Controls.Extended.NumberBox = sender
        ' Val reads the leading number, so "150" gives 150 and is replaced by "100"; this clamp
        ' only runs on key release, not when text is set from code.
        If Val(txt.Text) > 100 Then
            Beep()
            txt.Text = "100"
        End If
    End Sub
#End Region
End Class
