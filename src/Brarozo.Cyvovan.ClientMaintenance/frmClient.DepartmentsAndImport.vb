' Maintains the client tree's businesses, employees and departments, and checks them before the
' user moves on. New records are added to the tree and selected, and new businesses also take a
' licence from m_objCCommon. CanMove validates the fields for the current m_ClientType: "1" is an
' employee and "0" is an employer. Department edits change m_Business, while ticks in
' lvDepartments change m_Employee's memberships, and UpdateDepartments rebuilds the list after
' each change. Every edit calls Changed() first, and the close and PAYE import handlers check
' bChanged, so imports only run once other changes have been applied.
Imports System.ComponentModel
Imports Microsoft.VisualBasic.FileIO
Imports Brarozo.Cyvovan.Common.Common
Imports Brarozo.Cyvovan.CCentralLicences
Imports Brarozo.Cyvovan.Common

Partial Public Class frmClient
    Inherits System.Windows.Forms.Form

#Region "Module Level Variables"

#End Region

#Region "Private Methods"

    Private Sub NewBusiness()
        ' Limit minus used is the number of licences left, for example limit 5 and used 5 gives 0,
        ' so nothing is created and the user only sees the sales contacts.
        If (m_objCCommon.PackageLimit1 - m_objCCommon.Used) <= 0 Then
            MessageBox.Show("Unable to register business for P11D, you have reached your package limit." + Environment.NewLine + Environment.NewLine + _
            "To add further businesses please contact BRAROZO Sales:" + Environment.NewLine + Environment.NewLine + _
            "Businesses" + Environment.NewLine + BRAROZO_SALES_BUSINESS + Environment.NewLine + Environment.NewLine + _
            "Accountants" + Environment.NewLine + BRAROZO_SALES_ACCOUNTANT, _
                "Package Limit Reached", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.mnuImport.Enabled = True
        Else
            Me.Changed()
            ' The business is created in cBusinesses, added to the tree under its own ClientId and
            ' selected before the licence is taken; a failed TakeLicence only shows a message and
            ' leaves the business in place.
            Dim myBusiness As Business = cBusinesses.NewBusiness
            Dim i As TreeNode = tvClient.AddClient(myBusiness.BusName, myBusiness.ClientId, myBusiness.ClientType, myBusiness.ClientId)
            Me.tvClient.SelectedNode = i
            txtBusinessName.Focus()
            If Not m_objCCommon.TakeLicence(m_Business.ClientId) Then
                MessageBox.Show("There was a problem registering your new business for P11D", _
                                         Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End If
    End Sub

    Private Sub NewEmployee()
        Me.Changed()
        ' The employee is created under the current m_Business, and its EmployerId is passed so
        ' the tree node goes under that employer.
        Dim myEmployee As Employee = m_Business.NewEmployee
        Dim i As TreeNode = tvClient.AddClient(myEmployee.FirstName, myEmployee.ClientId, myEmployee.ClientType, myEmployee.EmployerId)
        Me.tvClient.SelectedNode = i
        Me.txtTitle.Focus()
    End Sub

    ''' <summary>
    ''' Returns False when the current client's required fields are incomplete, after showing a
    ''' message and focusing the offending box. Most checks are skipped once canGo is already False,
    ''' so usually only the first problem is reported.
    ''' </summary>
    Private Function CanMove() As Boolean

        Dim canGo As Boolean = True
        If m_ClientType = "1" Then
            If Trim(Me.txtForename.Text).Length <= 0 Then
                MessageBox.Show("You must enter a forename for this employee", _
                    "Client Details", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                With Me.txtForename
                    .Focus()
                End With
                canGo = False
            End If

            ' The title check does not look at canGo and returns straight away. A blank forename
            ' together with a mismatched title therefore shows both messages.
            If Trim(Me.txtTitle.Text).Length > 0 Then
                Dim sTitle As Object
                Dim sGender As Object
                sTitle = UCase(txtTitle.Text.Trim)
                sGender = "M"
                If radioFemale.Checked Then
                    sGender = "F"
                End If

                ' In VB, And binds tighter than Or, so this reads as (male And female title) Or
                ' (female And male title). For example, Male selected with title "mrs" upper-cases
                ' to "MRS" and fails.
                If sGender = "M" And (sTitle = "MISS" Or sTitle = "MRS" Or sTitle = "MS" Or sTitle = "LADY") _
                 Or (sGender = "F" And (sTitle = "MR" Or sTitle = "LORD")) Then
                    If sGender = "M" Then
                        sTitle = "male"
                    Else
                        sTitle = "female"
                    End If
                    MessageBox.Show("The title """ + txtTitle.Text.Trim + """" + " doesn't match the gender selected.", _
                        "P11D - Incorrect Title", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    With Me.txtTitle
                        .Focus()
                        .SelectAll()
                    End With
                    Return False
                End If
            End If

            If Trim(Me.txtSurname.Text).Length <= 0 And canGo Then
                MessageBox.Show("You must enter a surname for this employee", _
                    "Client Details", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                With Me.txtSurname
                    .Focus()
                End With
                canGo = False
            End If

            ' Before the 2006 tax year a blank NI number blocks the move. From 2006 on it is
            ' allowed, and the user only gets advice on tracing it.
            If m_taxYear < 2006 Then
                If Trim(Me.txtNINO.Text).Length <= 0 And canGo Then
                    MessageBox.Show("You must enter a National Insurance Number for this employee", _
                        "Client Details", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    With Me.txtNINO
                        .Focus()
                    End With
                    canGo = False
                End If
            Else
                ' m_NINumberMissing makes the advice appear once; nothing here resets it, so later
                ' blank numbers pass silently.
                If Trim(Me.txtNINO.Text).Length <= 0 And canGo = True And (Not m_NINumberMissing) Then

                    MessageBox.Show( _
                        "If the NI Number is unknown, you should complete form CA6855 NI Number Trace to obtain it." + ControlChars.CrLf + ControlChars.CrLf + _
                        "Please contact your tax office for further details.", _
                        "Client Details", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    m_NINumberMissing = True

                End If
            End If
        ElseIf m_ClientType = "0" Then
            If Trim(Me.txtPAYEReference.Text).Length <= 0 And canGo Then
                MessageBox.Show("You must enter a PAYE reference for this employer", _
                    "Client Details", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                With Me.txtPAYEReference
                    .Focus()
                End With
                canGo = False
            End If

            If Trim(Me.txtBusinessName.Text).Length <= 0 And canGo Then
                MessageBox.Show("You must enter a business name for this employer", _
                    "Client Details", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                With Me.txtBusinessName
                    .Focus()
                End With
                canGo = False
            End If
        End If
        Return canGo

    End Function

    Private Sub frmClient_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ' If there are unsaved changes and the answer is anything but Yes, the close is cancelled.
        ' Cleanup runs only when the user confirms discarding changes, not when the form closes
        ' with no changes.
        If bChanged Then
            If MessageBox.Show("Are you sure you want to close without saving?", _
                        "Client Details", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.Yes Then
                e.Cancel = True
            Else
                cBusinesses.Cleanup(m_objCCommon)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Shared by the customer, supplier, director and gender controls, so any toggle marks the form
    ''' as changed.
    ''' </summary>
    Private Sub radioSex_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles checkboxCustomer.CheckedChanged, checkboxSupplier.CheckedChanged, radioFemale.CheckedChanged, radioMale.CheckedChanged, checkboxDirector.CheckedChanged
        Me.Changed()
    End Sub

    Private Sub btnDepartmentAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDepartmentAdd.Click
        Dim frmTemp As New frmDepartmentName
        If frmTemp.ShowDialog = Windows.Forms.DialogResult.OK Then
            Me.Changed()
            ' The department is added to the business, not to the employee, and then the list is
            ' rebuilt so it shows up.
            Dim myDepartment As Department = m_Business.NewDepartment
            myDepartment.DepartmentName = frmTemp.txtDepartment.Text
            UpdateDepartments()
        End If
    End Sub

    Private Sub btnRename_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRename.Click
        If Me.lvDepartments.SelectedItems.Count > 0 Then
            Dim frmTemp As New frmDepartmentName
            frmTemp.txtDepartment.Text = Me.lvDepartments.SelectedItems(0).Text
            If frmTemp.ShowDialog = Windows.Forms.DialogResult.OK Then
                Me.Changed()
                ' Each list item's Tag holds the DepartmentId, which is how the selected row is
                ' matched back to the business's department. Only the first selected item is
                ' renamed.
                m_Business.Departments.GetDepartment(Me.lvDepartments.SelectedItems(0).Tag).DepartmentName = frmTemp.txtDepartment.Text
                UpdateDepartments()
            End If
        End If
    End Sub

    Private Sub btnDepartmentRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDepartmentRemove.Click
        If Me.lvDepartments.SelectedItems.Count > 0 Then
            If MessageBox.Show("Are you sure you want to remove this department? This will also remove the department for all employees.", _
                               "Remove Department", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.Cancel Then
                Me.Changed()
                m_Business.DeleteDepartment(Me.lvDepartments.SelectedItems(0).Tag)
                UpdateDepartments()
            End If
        End If
    End Sub

    ''' <summary>
    ''' ItemCheck fires before the item's Checked state changes, so e.NewValue is the state being
    ''' set. Memberships are never removed here: they are flagged with Delete or have the flag
    ''' cleared.
    ''' </summary>
    Private Sub lvDepartments_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles lvDepartments.ItemCheck
        Dim lvCheckBoxes As ListView = CType(sender, ListView)
        Dim lvwClicked As ListViewItem = lvCheckBoxes.Items(e.Index)
        Me.Changed()
        If e.NewValue = CheckState.Checked Then
            ' Re-ticking a department the employee already has reuses that record by clearing its
            ' Delete flag, instead of adding a duplicate.
            Dim myDepartment As Department = m_Employee.Departments.GetDepartment(lvwClicked.Tag)
            If Not myDepartment Is Nothing Then
                If myDepartment.Delete Then
                    myDepartment.Delete = False
                End If
            Else
                ' With no existing membership, a new one is created under m_Employee and copies
                ' the business department's id and name from the item.
                myDepartment = m_Employee.NewDepartment
                myDepartment.DepartmentId = lvwClicked.Tag
                myDepartment.DepartmentName = lvwClicked.Text
            End If
        Else
            ' Unticking only flags an existing membership for deletion; an untick with no
            ' membership does nothing beyond Changed().
            Dim myDepartment As Department = m_Employee.Departments.GetDepartment(lvwClicked.Tag)
            If Not myDepartment Is Nothing Then
                If Not myDepartment.Delete Then
                    myDepartment.Delete = True
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds lvDepartments from m_Business.Departments, leaving out those flagged Delete. Check
    ''' boxes are shown only for employees, where a box is ticked when the employee holds a
    ''' membership with the same id that is not flagged Delete.
    ''' </summary>
    Private Sub UpdateDepartments()
        Me.lvDepartments.Items.Clear()
        If m_ClientType = "1" Then
            Me.lvDepartments.CheckBoxes = True
        Else
            Me.lvDepartments.CheckBoxes = False
        End If
        Dim dep As Department
        Dim lvwTemp As ListViewItem
        For Each dep In m_Business.Departments
            If Not dep.Delete Then
                lvwTemp = New ListViewItem
                lvwTemp.Text = dep.DepartmentName
                lvwTemp.Tag = dep.DepartmentId
                If m_ClientType = "1" Then
                    If Not m_Employee.Departments.GetDepartment(dep.DepartmentId) Is Nothing AndAlso Not m_Employee.Departments.GetDepartment(dep.DepartmentId).Delete Then
                        ' Checked is set before the item is added to the list.
                        lvwTemp.Checked = True
                    End If
                    Me.lvDepartments.Items.Add(lvwTemp)
                Else
                    Me.lvDepartments.Items.Add(lvwTemp)
                End If
            End If
        Next
        ' Uses whichever order lvDepartments_ColumnClick last set.
        Me.lvDepartments.Sort()
    End Sub

    Private Sub btnGetPAYEdata_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGetPAYEdata.Click

        ' The import reloads the client table and tree, so it is refused while there are unapplied
        ' edits.
        If bChanged Then
            MessageBox.Show("Please use 'Apply' to save other changes first.", _
                Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If


        Dim objImporter As New PMWImport(Me, cBusinesses)

        Dim ScreenMode As Products
        Dim ScreenOptions As LeaverSelection
        Dim vScreen As New ProductSelection

        ScreenOptions = New LeaverSelection

        vScreen.ShowDialog()

        ' A zero product means the selection dialog was closed without a choice, and so does a
        ' zero EmployeeStatus from the leaver dialog; in either case no import happens.
        If vScreen.ProductSelected <> CType(0, Products) Then

            ScreenMode = vScreen.ProductSelected
            ScreenOptions.ScreenMode = ScreenMode
            ScreenOptions.ShowDialog()

            If ScreenOptions.SelectionMade <> CType(0, EmployeeStatus) Then

                Dim SelectedStatus As EmployeeStatus = CType(ScreenOptions.SelectionMade, EmployeeStatus)

                ' False is the flag that separates this first import from the refresh button,
                ' which passes True. The client table and tree are then reloaded to show the
                ' imported records.
                objImporter.ImportPAYEMASTERInfo(m_objCCommon, False, ScreenMode, SelectedStatus)


                ' to refresh the treeview
                LoadClientTable(0)
                Me.tvClient.LoadTreeView(Me, dtClients)
            End If

        End If
        ' Both dialogs are created up front, so they are disposed here on every path, including
        ' when no product was chosen.
        vScreen.Dispose()
        ScreenOptions.Dispose()
        vScreen = Nothing
        ScreenOptions = Nothing


    End Sub

    Private Sub btnRefreshPAYEdata_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefreshPAYEdata.Click
        If bChanged Then
            MessageBox.Show("Please use 'Apply' to save other changes first.", _
                Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If


        Dim objImporter As New PMWImport(Me, cBusinesses)

        Dim ScreenMode As Products
        Dim ScreenOptions As LeaverSelection
        Dim vScreen As New ProductSelection

        ScreenOptions = New LeaverSelection

        vScreen.ShowDialog()

        ' Follows the same flow as btnGetPAYEdata_Click, but passes True to the importer and shows
        ' a wait cursor while the tree reloads.
        If vScreen.ProductSelected <> 0 Then

            ScreenMode = vScreen.ProductSelected

            ScreenOptions.ScreenMode = ScreenMode
            ScreenOptions.ShowDialog()


            ' The enum is converted to Boolean here, so any non-zero selection counts as a choice,
            ' which matches the explicit zero test in the other handler.
            If ScreenOptions.SelectionMade Then

                objImporter.ImportPAYEMASTERInfo(m_objCCommon, True, ScreenMode, ScreenOptions.SelectionMade)


                ' to refresh the treeview
                System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
                LoadClientTable(0)

                ' Repaints the form after the table reload and before the tree is rebuilt.
                Me.Refresh()

                Me.tvClient.LoadTreeView(Me, dtClients)
                System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

            End If
        End If

        vScreen.Dispose()
        ScreenOptions.Dispose()
        vScreen = Nothing
        ScreenOptions = Nothing

    End Sub

    Private Sub txtTitle_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTitle.Leave
        ' Fills in the gender from the title without regard to case. Titles other than MR, MRS, MS
        ' and MISS, such as LADY or LORD, leave the gender buttons as they are.
        Dim sTitle As String = txtTitle.Text.ToUpper()

        If sTitle = "MR" Then
            radioFemale.Checked = False
            radioMale.Checked = True

        ElseIf sTitle = "MRS" Or sTitle = "MS" Or sTitle = "MISS" Then
            radioFemale.Checked = True
            radioMale.Checked = False

        End If
    End Sub
    ''' <summary>
    ''' Blanks every detail box and both gender buttons, so afterwards no gender is selected.
    ''' </summary>
    Private Sub ClearFields()
        With Me

            txtAccountOffice.Text = ""
            txtAddress.Text = ""
            txtBusinessID.Text = ""
            txtBusinessName.Text = ""
            txtPMWDatafile.Text = ""
            txtClientID.Text = ""
            txtContact.Text = ""
            txtDOB.Text = ""
            txtEmail.Text = ""
            txtEmployerID.Text = ""
            txtFax.Text = ""
            txtForename.Text = ""
            txtInitial.Text = ""
            txtMemo.Text = ""
            txtNINO.Text = ""
            txtPAYEDistrict.Text = ""
            txtPAYEReference.Text = ""
            txtPostcode.Text = ""
            txtSurname.Text = ""
            txtTaxCode.Text = ""
            txtTelephone.Text = ""
            txtTitle.Text = ""
            txtWorkId.Text = ""

            txtTitle.Text = ""
            ' ListView.Clear removes the columns as well as the items, unlike Items.Clear in
            ' UpdateDepartments.
            Me.lvDepartments.Clear()

            checkboxCustomer.Checked = False
            checkboxDirector.Checked = False
            checkboxSupplier.Checked = False
            radioFemale.Checked = False
            radioMale.Checked = False

        End With
    End Sub
    ''' <summary>
    ''' Any column click flips between Ascending and Descending; from an unsorted list the first
    ''' click gives Ascending.
    ''' </summary>
    Private Sub lvDepartments_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lvDepartments.ColumnClick
        If Me.lvDepartments.Sorting = SortOrder.Ascending Then
            Me.lvDepartments.Sorting = SortOrder.Descending
            Me.lvDepartments.Sort()
        Else
            Me.lvDepartments.Sorting = SortOrder.Ascending
            Me.lvDepartments.Sort()
        End If
    End Sub

    ''' <summary>
    ''' A blank number passes (it may be unknown, see CanMove); otherwise it must be a valid NI
    ''' number, so temporary TN numbers fail whatever the gender.
    ''' </summary>
    Private Function ValidateNINumber(ByVal sNINO As String, ByVal sGender As String) As Boolean
        ' OrElse short-circuits, so for a blank number the validator is never built.
        Return sNINO.Trim.Length = 0 OrElse New Controls.Extended.StringValidation(txtNINO).IsNINumber(sNINO)
    End Function

    Private Sub txtNINo_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNINO.Leave
        Dim sValue As String
        Dim sNINO As String

        ' The gender is "F" whenever Male is not checked, including when neither button is
        ' selected.
        If radioMale.Checked = True Then
            sValue = "M"
        Else
            sValue = "F"
        End If

        If ValidateNINumber(txtNINO.Text, sValue) = False Then
            ' Takes the first two characters; for example "TN123456A" gives "TN".
            sNINO = Mid(txtNINO.Text, 1, 2)
            ' The temporary-number message applies only to a TN prefix in tax years from 2006 on,
            ' and only then is the field cleared; other invalid numbers keep their text so
            ' the user can correct it.
            If sNINO = "TN" And m_taxYear >= 2006 Then
                MessageBox.Show("Temporary NI Numbers are no longer valid." + ControlChars.CrLf + _
                                "If the NI Number is unknown please leave as blank and complete form CA6855 NI Number Trace to obtain it." + ControlChars.CrLf + _
                                "Please contact your tax office for further details.", "Invalid NI Number...", MessageBoxButtons.OK, _
                                MessageBoxIcon.Error)
                Me.txtNINO.Text = ""
                Me.txtNINO.Focus()
            Else
                MessageBox.Show("Please correct the NI number.", "Invalid NI Number...", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Me.txtNINO.Focus()
            End If
        End If

        ' ClearStatus does not handle txtNINO.Leave, so this handler clears the hint that
        ' UpdateStatus set when the box was entered.
        If Not IsNothing(omdiStatusbar) Then
            omdiStatusbar.Text = ""
        End If

    End Sub

#End Region

#Region " Status bar "
    ''' <summary>
    ''' Shows a hint for whichever control gained focus, matched by its Name through late binding on
    ''' sender. Names not listed leave the text unchanged, and nothing happens when there is no
    ''' status bar.
    ''' </summary>
    Private Sub UpdateStatus(ByVal sender As Object, ByVal e As System.EventArgs) Handles checkboxDirector.Enter, lvDepartments.Enter, txtAddress.Enter, txtBusinessName.Enter, txtContact.Enter, txtDOB.Enter, txtMemo.Enter, txtNINO.Enter, txtPAYEDistrict.Enter, txtPAYEReference.Enter, txtWorkId.Enter
        If Not IsNothing(omdiStatusbar) Then
            Select Case sender.name.ToString
                Case "checkboxDirector"
                    omdiStatusbar.Text = "Is this employee a director?"
                Case "lvDepartments"
                    omdiStatusbar.Text = "Tick the departments this client belongs to"
                Case "txtAddress"
                    omdiStatusbar.Text = "Enter the address"
                Case "txtBusinessName"
                    omdiStatusbar.Text = "Enter the business name"
                Case "txtContact"
                    omdiStatusbar.Text = "Enter the contact name"
                Case "txtDOB"
                    omdiStatusbar.Text = "Enter the date of birth"
                Case "txtMemo"
                    omdiStatusbar.Text = "Enter any notes here"
                Case "txtNINO"
                    omdiStatusbar.Text = "Enter the National Insurance number, e.g. AB123456C"
                Case "txtPAYEDistrict"
                    omdiStatusbar.Text = "Enter the PAYE tax district"
                Case "txtPAYEReference"
                    omdiStatusbar.Text = "Enter the PAYE reference"
                Case "txtWorkId"
                    omdiStatusbar.Text = "Enter the works number"
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Handles the Leave events that pair with UpdateStatus's Enter list, except txtNINO, which
    ''' txtNINo_Leave clears itself.
    ''' </summary>
    Private Sub ClearStatus(ByVal sender As Object, ByVal e As System.EventArgs) Handles checkboxDirector.Leave, lvDepartments.Leave, txtAddress.Leave, txtBusinessName.Leave, txtContact.Leave, txtDOB.Leave, txtMemo.Leave, txtPAYEDistrict.Leave, txtPAYEReference.Leave, txtWorkId.Leave
        If Not IsNothing(omdiStatusbar) Then omdiStatusbar.Text = ""
    End Sub
#End Region

End Class
