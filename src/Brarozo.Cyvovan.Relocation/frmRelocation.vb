' Edits one relocation-expense record for a client and tax year in a modal form, reading and
' writing it through an OLE DB data adapter and a bound dataset. ShowForm is the entry point: it
' sets the connection, loads and positions on an existing record or adds a blank row, and may mark
' the record for deletion before calling ShowDialog. Leaving a text box copies its value into the
' current row and checks the employee and employer costs, while key presses limit the length of
' what is typed. The database is changed only by btnSave_Click; closing without it discards the
' changes.
Imports System.Data.SqlClient
Imports Brarozo.Cyvovan.Controls.Extended
Imports Brarozo.Cyvovan.Common


Public Class frmRelocation

#Region "Declarations"

    ''' <summary>
    ''' Set by DeleteRecord or Delete; btnSave_Click reads it to decide whether to remove the
    ''' current row before saving.
    ''' </summary>
    Private m_bDelete As Boolean = False
    ''' <summary>
    ''' Reference of the record being edited; -1 means ShowForm adds a new record instead of loading
    ''' one.
    ''' </summary>
    Private iEdit As Short = -1
    Private m_TaxYear As Integer
    Private intClientId As Integer
    Private bAddNew As Boolean
    ''' <summary>
    ''' Optional panel of the parent window; every status routine checks it for Nothing first.
    ''' </summary>
    Private omdiStatusbar As System.Windows.Forms.StatusBarPanel = Nothing

#End Region

    Public Sub New(Optional ByVal c_StatusBar As StatusBarPanel = Nothing)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        ' Mono's DataGrid refuses a position change before it has a handle, and this hidden grid
        ' shares the Relocation position, so its handle is made here.
        Dim hGrid As IntPtr = dgridReceipts.Handle

        omdiStatusbar = c_StatusBar
    End Sub

#Region "Public Routines"
    Public Sub SetEmployee(ByVal strEmployee As String)
        txtEmployee.Text = strEmployee
    End Sub
    ''' <summary>
    ''' The connection string must be set before LoadDataSet fills from the adapter. ShowDialog
    ''' blocks until the form closes, so any save happens inside this call.
    ''' </summary>
    Public Sub ShowForm(ByVal iRelocationId As Integer, ByVal strEmployee As String, ByVal iClientId As Integer, ByVal iTaxYear As Integer, ByVal bDelete As Boolean)

        m_TaxYear = iTaxYear

        txtEmployee.Text = strEmployee
        iEdit = CType(iRelocationId, Short)
        m_bDelete = bDelete
        intClientId = iClientId
        Const pathtopersondatabase As String = "Provider=Microsoft.Jet.OleDb.4.0;Data Source="
        Dim strConnectPath As String = Globals.DataPath
        OleDbConnection1.ConnectionString = pathtopersondatabase & strConnectPath & "p11D.mdb"

        'set autoincrement for datasets
        DsRelocation1.Relocation.ReferenceColumn.AutoIncrement = True
        ' Auto-increment gives rows added by NewRecord a local Reference value before they are
        ' saved.
        DsRelocation1.Relocation.ReferenceColumn.Unique = True

        ' The period shown is two and one below the tax year given, so a tax year of 100 displays
        ' "98-99".
        Label5.Text = "Qualifying expenses or benefits incurred in " & CStr(m_TaxYear - 2) & "-" & CStr(m_TaxYear - 1)

        ' In delete mode the record is loaded and positioned first, so the row removed on Save is
        ' the one on screen.
        If iEdit <> -1 Then
            LoadDataSet()
            bAddNew = False
            EditRecord(iEdit)
            If bDelete = True Then
                btnSave.Text = "&Delete"
                DeleteRecord()
            End If
        Else
            NewRecord()
            bAddNew = True
        End If
        Me.ShowDialog()

    End Sub

    Private Sub LoadDataSet()

        ' Clearing first means that only the rows for the requested reference are in the table
        ' after the fill.
        DsRelocation1.Relocation.Clear()

        'load relocation data from db by reference.
        daRelocation.SelectCommand.Parameters("Reference").Value = iEdit
        daRelocation.Fill(DsRelocation1.Relocation)

    End Sub
    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        NewRecord()
    End Sub
    Private Sub ClearFields()
        txtCostAccom.Text = ""
        txtCostEmployee.Text = ""
        txtCostEmployer.Text = ""
        txtGrossExpense.Text = ""
        txtQualBenefits.Text = ""
    End Sub
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        DeleteRecord()
    End Sub
    Private Sub DeleteRecord()
        ' Marks the shown record for deletion and locks its boxes; OK removes it (btnSave_Click).
        m_bDelete = True
        SetReadOnly(True)
    End Sub
    ''' <summary>
    ''' Update sends the inserted, edited and deleted rows of the dataset to the database. If it
    ''' throws, the message is shown and the form stays open so the user can retry or close.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click

        Try
            If m_bDelete = True Then
                If BindingContext(DsRelocation1, "Relocation").Count > 0 Then
                    BindingContext(DsRelocation1, "Relocation").RemoveAt(BindingContext(DsRelocation1, "Relocation").Position)
                End If
            End If

            daRelocation.Update(DsRelocation1)
            Me.Close()
        Catch oEx As Exception
            MsgBox(oEx.Message)
        End Try

    End Sub
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' These only store values. ShowForm overwrites iEdit and m_bDelete with its own arguments.
    ''' </summary>
    Public Sub Edit(ByVal edit As Short)
        iEdit = edit
    End Sub
    Public Sub Delete(ByVal edit As Short)
        iEdit = edit
        m_bDelete = True
    End Sub
#End Region

#Region "Handle Datasets"

    Private Sub NewRecord()
        ' Commits any pending edit on the previous row before a new row is added.
        BindingContext(DsRelocation1, "Relocation").EndCurrentEdit()
        BindingContext(DsRelocation1, "Relocation").AddNew()
        ClearFields()
        Dim drv As DataRowView = CType(BindingContext(DsRelocation1, "Relocation").Current, DataRowView)
        ' The new row is stamped with the client and tax year passed to ShowForm, since the form
        ' has no boxes for them.
        drv.Row("ClientID") = intClientId
        drv.Row("TaxYear") = m_TaxYear
        Dim iNewID As Short
        iNewID = CType(BindingContext(DsRelocation1, "Relocation").Count - 1, Short)
        ' Ends the add, so the row is in the table and later Leave events write to it.
        BindingContext(DsRelocation1, "Relocation").EndCurrentEdit()

        SetReadOnly(False)
        txtGrossExpense.Focus()

    End Sub
    Private Sub EditRecord(ByVal iReference As Short)
        Dim iCounter As Short

        iCounter = CType(BindingContext(DsRelocation1, "Relocation").Count, Short)
        ' Scans the loaded rows and compares each Reference with the requested one as text. For
        ' example, 12 matches the row whose Reference is 12, and that row's index becomes the
        ' binding position.
        For intIndex As Short = 0 To iCounter - 1
            If CStr(iReference) = DsRelocation1.Tables("Relocation").Rows(intIndex).Item("Reference") Then
                BindingContext(DsRelocation1, "Relocation").Position = intIndex
                Exit Sub
            End If
        Next

        'if not found go to 1st record in dataset
        BindingContext(DsRelocation1.Relocation).Position = 0

    End Sub
#End Region

#Region "Data Input"
    Private Sub SetReadOnly(ByVal bool As Boolean)
        txtCostAccom.ReadOnly = bool
        txtCostEmployee.ReadOnly = bool
        txtCostEmployer.ReadOnly = bool
        txtGrossExpense.ReadOnly = bool
        txtQualBenefits.ReadOnly = bool

    End Sub

#End Region

#Region " Entering a Record"

    Private Sub Multiple_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCostAccom.Leave, txtCostEmployer.Leave, txtCostEmployee.Leave, txtGrossExpense.Leave, _
        txtQualBenefits.Leave
        ' Because the boxes are written to the row here on Leave, the row is updated by this code
        ' and not by data binding.
        Dim txtBox As System.Windows.Forms.TextBox
        Dim drv As DataRowView
        txtBox = CType(sender, System.Windows.Forms.TextBox)
        drv = CType(BindingContext(DsRelocation1, "Relocation").Current, DataRowView)

        'set zero value if none entered for a text box
        If Trim(txtBox.Text) = "" Then txtBox.Text = CStr(0)

        'set value in row depending on text box
        Select Case txtBox.Name

            Case "txtGrossExpense"
                drv.Row("GrossExpense") = txtBox.Text
            Case "txtCostEmployer"
                drv.Row("CostEmployer") = txtBox.Text
            Case "txtCostEmployee"
                drv.Row("CostEmployee") = txtBox.Text
            Case "txtCostAccom"
                drv.Row("CostAccommodation") = txtBox.Text
            Case "txtQualBenefits"
                drv.Row("QualifyingExpenses") = txtBox.Text
        End Select

        'Check employee does no pay more than employer
        If txtCostEmployee.Text <> "" And txtCostEmployer.Text <> "" Then
            If CType(txtCostEmployee.Text, Decimal) > CType(txtCostEmployer.Text, Decimal) Then
                epPaymentByEmployee.SetError(txtBox, "Cost from employee cannot exceed the Cost to employer of qualifying benefits")
                If txtBox.Name = "txtCostEmployer" Then
                    txtCostEmployer.Focus()
                Else
                    txtCostEmployee.Focus()
                End If
            Else
                epPaymentByEmployee.Clear()
            End If
        End If

        'update this row in the dataset
        BindingContext(DsRelocation1, "Relocation").EndCurrentEdit()
    End Sub
    ''' <summary>
    ''' Digits, backspace and tab always pass. A dot fails only when integers alone are allowed, a
    ''' minus fails unless negatives are allowed, and any other key fails.
    ''' </summary>
    Private Function IsNumericInput(ByVal v_chrKey As Char, _
            ByVal v_blnIntegerOnly As Boolean, _
            ByVal v_blnAllowNegative As Boolean) As Boolean

        IsNumericInput = True

        Select Case v_chrKey
            Case "0"c To "9"c
            Case ChrW(Keys.Back), ChrW(Keys.Tab)
            Case "."c
                If v_blnIntegerOnly Then
                    IsNumericInput = False
                End If
            Case "-"c
                If Not v_blnAllowNegative Then
                    IsNumericInput = False
                End If
            Case Else
                IsNumericInput = False
        End Select
    End Function
    ''' <summary>
    ''' Input is limited to 10 characters, with at most 7 digits before a decimal point is typed.
    ''' </summary>
    Private Sub Multiple_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCostAccom.KeyPress, _
        txtCostEmployer.KeyPress, txtCostEmployee.KeyPress, txtGrossExpense.KeyPress, txtQualBenefits.KeyPress
        Dim txtBox As System.Windows.Forms.TextBox


        txtBox = CType(sender, System.Windows.Forms.TextBox)

        ' With all 10 characters selected, the box is emptied and the key is not handled, so the
        ' key is then inserted into the empty box.
        If txtBox.Text.Length = 10 And txtBox.SelectionLength = 10 Then
            txtBox.Text = ""


        ElseIf txtBox.Text.Length = 10 And txtBox.SelectionLength > 0 And e.KeyChar <> vbBack Then

            Dim intSelStart As Integer = txtBox.SelectionStart
            Dim intSelLength As Integer = txtBox.SelectionLength
            txtBox.Text = txtBox.Text.Substring(0, intSelStart) & _
                    e.KeyChar.ToString & _
                    txtBox.Text.Substring(intSelStart + intSelLength)
            txtBox.Select(intSelStart + 1, 0)
            e.Handled = True

        ElseIf ((txtBox.Text.Length = 7 And InStr(txtBox.Text, ".") = 0 And e.KeyChar <> ".") Or (txtBox.Text.Length = 10 And InStr(txtBox.Text, ".") > 0)) _
                And e.KeyChar <> vbBack Then
            Beep()
            e.Handled = True
        End If
    End Sub

#End Region

#Region "Change Panels"

    ''' <summary>
    ''' The sender's Name is read through late binding, and a name that is not listed leaves the
    ''' status text unchanged.
    ''' </summary>
    Private Sub UpdateStatus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCostAccom.Enter, txtCostEmployer.Enter, txtCostEmployee.Enter, txtGrossExpense.Enter, _
        txtQualBenefits.Enter
        If IsNothing(omdiStatusbar) = False Then
            Select Case sender.name.ToString
                Case "txtGrossExpense"
                    omdiStatusbar.Text = "Enter gross qualifying expenses"
                Case "txtCostEmployer"
                    omdiStatusbar.Text = "Enter the cost to employer"
                Case "txtCostEmployee"
                    omdiStatusbar.Text = "Enter the cost to employee"
                Case "txtCostAccom"
                    omdiStatusbar.Text = "Enter the cost of qualifying accommodation"
                Case "txtQualBenefits"
                    omdiStatusbar.Text = "Enter qualifying expenses or benefits"
            End Select
        End If
    End Sub
    ''' <summary>
    ''' This also runs on Leave, along with Multiple_Leave, so the hint is cleared whenever focus
    ''' leaves one of the boxes.
    ''' </summary>
    Private Sub ClearStatus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCostAccom.Leave, txtCostEmployer.Leave, txtCostEmployee.Leave, txtGrossExpense.Leave, _
        txtQualBenefits.Leave
        If IsNothing(omdiStatusbar) = False Then omdiStatusbar.Text = ""
    End Sub

#End Region


End Class
