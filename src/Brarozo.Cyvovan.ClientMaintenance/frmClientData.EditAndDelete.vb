Imports System.Data.OleDb
Imports Brarozo.Cyvovan.Common
Imports Brarozo.Cyvovan.ClientTreeView
Imports Brarozo.Cyvovan.Controls.Extended

Imports Brarozo.Cyvovan.CCentralLicences

Partial Public Class frmClientData
    Inherits System.Windows.Forms.Form

#Region "Property Declarations"
#End Region 'Property Declarations



#Region "Client Add Delete"
    Private Sub NewClient(ByVal iClientType As Integer)
        'iClientType determines if the new client is added as an employer or employee

        Dim clsLicence As New CLicencing(3)

        'a default Client to their Employer will be added to the database as soon as the Employer is added.
        If (iClientType = ClientType.BUSINESS_TYPE) Or (iClientType = ClientType.EMPLOYEE_TYPE And m_EmployerID <> 0) Then

            ' Only employers use a licence, so only they are checked against the limit. For
            ' example, a limit of 5 with 5 used gives 0, and the business is refused.
            If iClientType = ClientType.BUSINESS_TYPE AndAlso clsLicence.PackageLimit1 - clsLicence.Used <= 0 Then
                MessageBox.Show("Unable to register business for P11D, you have reached your package limit." & Environment.NewLine & Environment.NewLine & _
                                "To add further businesses please contact BRAROZO Sales:" & Environment.NewLine & Environment.NewLine & _
                                "Businesses" & Environment.NewLine & BRAROZO_SALES_BUSINESS & Environment.NewLine & Environment.NewLine & _
                                "Accountants" & Environment.NewLine & BRAROZO_SALES_ACCOUNTANT _
                                , "Package Limit Reached", MessageBoxButtons.OK, MessageBoxIcon.Error)
                ' The import menu is left enabled after the refusal.
                mnuImport.Enabled = True
            Else

                SetClientType(iClientType)

                'make sure any changes to the current record are committed.
                Me.BindingContext(DsClientData1, "ClientData").EndCurrentEdit()

                'Now add a record to the dataset
                Me.BindingContext(DsClientData1, "ClientData").AddNew()

                'Set the new data to the current default value in the data base
                Dim defaultFN As Object = " new client "
                ' The id is read from the new row as the dataset gives it, before any save to the
                ' database.
                m_ClientID = Me.BindingContext(DsClientData1, "ClientData").Current.item("ClientId")

                If m_ClientType = "1" Then 'this is the staff member 
                    'Set new client's first name to new client
                    Me.BindingContext(DsClientData1, "ClientData").Current.item("FirstName") = defaultFN
                    'remember who the parent is (which employer). 
                    Me.BindingContext(DsClientData1, "ClientData").Current.item("EmployerID") = m_EmployerID

                Else 'this is the employer
                    'Set new client's BusName to the default

                    Me.BindingContext(DsClientData1, "ClientData").Current.item("BusName") = defaultFN

                    ' Only employers are added to the selector; employees never appear in it.
                    Dim CD As New ClientTreeView.ClientTreeView.clsClient
                    CD.ClientId = m_ClientID
                    CD.ClientName = defaultFN
                    comboClientSelect.Items.Add(CD)

                    'Commit Edit in the DataTable
                    Me.BindingContext(DsClientData1, "ClientData").EndCurrentEdit()

                    ' The licence is taken only for an employer, after its row has been committed
                    ' to the table.
                    clsLicence.TakeLicence(m_ClientID)

                End If
                ' ClientType is written for both kinds of client, after the branch that fills the
                ' name.
                Me.BindingContext(DsClientData1, "ClientData").Current.item("ClientType") = m_ClientType

                'Add the tree node to the treeview

                Dim nodeNewFolder As TreeNode = tvClient.AddClient(defaultFN, m_ClientID, m_ClientType, m_EmployerID)
                ' Selecting the new node makes it the current client in the tree.
                Me.tvClient.SelectedNode = nodeNewFolder

                If m_ClientType = "1" Then
                    Me.txtTitle.Focus()
                Else
                    Me.txtBusinessName.Focus()
                End If

            End If
        Else
            ' An employee can only be added while an employer is current, that is, while
            ' m_EmployerID is not 0.
            MessageBox.Show("Please add a business first")
        End If
    End Sub

    'make sure that the current Client & supporting information is removed from the database
    Private Sub mnuitemDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuitemDelete.Click
        RemoveCurrentClient()
    End Sub


    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click

        RemoveCurrentClient()
    End Sub


'Deletes Client EAF Registrations and the Client Record
Public Function DeleteClient(ByVal ClientID As Integer)

        ' The client is selected in the tree first, because the employer id below is read from
        ' SelectedNode. SetPosition must also come before RemoveCurrentClient, which deletes the
        ' current binding row.
        tvClient.SelectClient(ClientID)
        SetClientType(DsClientData1.ClientData.FindByClientId(ClientID).Item("ClientType").ToString)
        SetPosition(ClientID)

        If m_ClientType = "1" Then
            ' For an employee, the employer is the parent node. For an employer, it is the node
            ' itself.
            m_EmployerID = CType(Me.tvClient.SelectedNode.Parent.Tag, Brarozo.Cyvovan.ClientTreeView.ClientTreeView.tagClient).ClientId 'reset employerid
        Else
            m_EmployerID = CType(Me.tvClient.SelectedNode.Tag, Brarozo.Cyvovan.ClientTreeView.ClientTreeView.tagClient).ClientId 'reset employerid
        End If

        Me.SetupTabControl()
        RemoveCurrentClient()

    End Function


    'Deletes User Current Selected Client
Public Function RemoveCurrentClient()

        ' An id of 0 means no client is current, so nothing is asked or deleted.
        If m_ClientID <> 0 Then
            'original name for the folder selected
            Dim clientname As String
            clientname = tvClient.SelectedNode.Text

            '-- User Confirmation Check --
            Dim strMessage As String
            Dim LUserSelection As DialogResult
            strMessage = "Do you want to delete client: " & clientname
            LUserSelection = MessageBox.Show(strMessage, "Delete Confirmation", MessageBoxButtons.OKCancel, MessageBoxIcon.Error)


            If LUserSelection = DialogResult.OK Then
                ' carry out "action"
                Try

                    '-- if the client is an employer delete all the employees for that employer
                        If m_ClientType = "0" Then
                            DsClientData1.EnforceConstraints = False

                            Dim drTemp As DataRow
                            Dim drTempDepands As DataRow
                            ' Each employee of this employer and its department links are
                            ' deleted in this loop (UpdateDelete below saves the employees' rows).
                            ' Constraints stay off while ClientDepartments is cleared and refilled
                            ' for each employee.
                            For Each drTemp In DsClientData1.ClientData.Rows
                                If drTemp.Item("ClientType") = "1" Then    'this is an employee
                                    If drTemp.Item("EmployerId") = m_ClientID Then    'get all employees for that employer
                                        '-- Delete all the links to the department
                                        DsClientData1.ClientDepartments.Clear()

                                        Me.daClientDepartments.SelectCommand.Parameters.Item("ClientId").Value = drTemp.Item("ClientId")
                                        Me.daClientDepartments.Fill(DsClientData1.ClientDepartments)

                                        For Each drTempDepands In DsClientData1.ClientDepartments.Rows
                                            drTempDepands.Delete()
                                        Next

                                        Me.daClientDepartments.Update(DsClientData1.ClientDepartments)
                                        drTemp.Delete()
                                    End If
                                End If
                            Next
                            DsClientData1.EnforceConstraints = True
                        End If

                        ' This deletes whichever row the binding is on, so the caller must have
                        ' positioned it on this client.
                        Me.BindingContext(DsClientData1, "ClientData").Current.delete()

                        UpdateDelete()

                    'Go and give back licencing
                    Dim licencing As New Brarozo.Cyvovan.CCentralLicences.CLicencing(3)
                    Dim Client As DataRow
                    Dim ClientLicence As Brarozo.Cyvovan.CCentralLicences.CLicencing

                    ' Licences are returned for every product the client is registered with, not
                    ' only product 3. m_ClientID still holds the id of the row just deleted.
                    For Each Client In licencing.GetClientRegistrations(m_ClientID).Rows
                        'create a new CLicencing class instance that we will use to unregister the client using the client id
                        ClientLicence = New Brarozo.Cyvovan.CCentralLicences.CLicencing(CType(Client.Item("reg_product_id"), Int32))
                        ClientLicence.GiveLicence(m_ClientID)
                    Next

                    ' The tree node is removed only after the database and licence steps. If
                    ' either step throws, the node stays and the error message is shown instead.
                    Me.tvClient.RemoveCurrentNode()

                    tvClient.Select()

                Catch excp As Exception
                    MsgBox("Trying to remove client :" & clientname & " caused error: " & excp.Message)
                End Try
            End If
        End If

    End Function

#End Region

#Region "Data Section"

    '***** all data apply buttons need to be set once data has been changed *****
    ' Not apply changes to treeview
    Private Sub Multiple_TextChnages(ByVal sender As Object, ByVal e As EventArgs) Handles txtTelephone.TextChanged, txtSurname.TextChanged, txtTitle.TextChanged, txtInitial.TextChanged, txtForename.TextChanged, txtPAYEReference.TextChanged, txtMemo.TextChanged, txtAccountOffice.TextChanged, txtBusinessName.TextChanged, txtAddress.TextChanged, TextBox1.TextChanged, txtEmail.TextChanged, txtFax.TextChanged, txtContact.TextChanged, txtWorkId.TextChanged, txtNINO.TextChanged, txtPAYEDistrict.TextChanged, txtTaxCode.TextChanged, txtDOB.TextChanged
        ' Any edit enables Apply. Only the name handlers below touch the tree.
        Me.btnApply.Enabled = True
    End Sub
 
    'update treeview with any changes made in the name section apply is not clicked here.
    Private Sub txtForename_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtForename.TextChanged
        Dim tbOriginalText As TextBox = CType(sender, TextBox)

        ' Only typing by the user renames the node. Text set by binding while moving between
        ' records has no focus, so it leaves the tree alone.
        If tbOriginalText.ContainsFocus Then
            UpdateTreeView()
        End If
    End Sub


    
    'update treeview with any changes made in the name section apply is not clicked here.
    Private Sub txtSurname_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSurname.TextChanged
        ' Update the Treeview
        Dim tbOriginalText As TextBox = CType(sender, TextBox)
        If tbOriginalText.ContainsFocus Then
            UpdateTreeView()
        End If
    End Sub


    
    'update treeview with any changes made in the name section apply is not clicked here.
    Private Sub txtInitial_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtInitial.TextChanged
        Dim tbOriginalText As TextBox = CType(sender, TextBox)
        If tbOriginalText.ContainsFocus Then
            UpdateTreeView()
        End If
    End Sub

    
    'update treeview with any changes made in the name section apply is not clicked here.
    Private Sub txtTitle_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTitle.TextChanged
        Dim tbOriginalText As TextBox = CType(sender, TextBox)
        If tbOriginalText.ContainsFocus Then
            UpdateTreeView()
        End If
    End Sub


    
    'update treeview with any changes made in the name section apply is not clicked here.
    Private Sub txtBusinessName_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBusinessName.TextChanged
        ' Update the Treeview
        Dim tbOriginalText As TextBox = CType(sender, TextBox)
        If tbOriginalText.ContainsFocus Then
            UpdateTreeView()
            ' A change to the business name also refreshes its entry in the selector.
            UpdateComboBox()
        End If

    End Sub

    Private Function UpdateTreeView()
        Dim strTag As String
        ' The tree is updated only when the selected node is this client with a non-zero id.
        ' Comparing with Nothing also treats an empty client type as unset.
        If (Not CType(Me.tvClient.SelectedNode.Tag, ClientTreeView.ClientTreeView.tagClient).ClientId = 0) And m_ClientID = CType(Me.tvClient.SelectedNode.Tag, ClientTreeView.ClientTreeView.tagClient).ClientId And (Not m_ClientType = Nothing) Then
            ' Update the Treeview
            If m_ClientType = "1" Then

                ' Build the name from Data entered on the screen...
                Dim strTitle As String = Me.txtTitle.Text
                Dim strForeName As String = Me.txtForename.Text
                Dim strInitial As String = Me.txtInitial.Text
                Dim strSurname As String = Me.txtSurname.Text

                ' The name is built from whichever parts are filled in, and each empty part is
                ' skipped with its separator. For example, "Mr", "Jo", "K" and "Lee" give "Mr Jo
                ' K. Lee". With every part empty, strTag stays Nothing.
                If Not strTitle = Nothing Then
                    strTag = strTitle & " "
                End If

                If Not strForeName = Nothing Then
                    strTag = strTag & strForeName & " "
                End If

                If Not strInitial = Nothing Then
                    strTag = strTag & strInitial & ". "
                End If

                If Not strSurname = Nothing Then
                    strTag = strTag & strSurname
                End If

            ElseIf m_ClientType = "0" Then
                ' build the user name
                strTag = Me.txtBusinessName.Text
            End If


            Me.tvClient.UpdateSelectedTreeNode(strTag)
        End If

    End Function

#End Region


#Region "Editing/Saving Routines"

    Private Sub UpdateComboBox()

        ' The entry is removed and a new one added rather than edited in place, so a renamed
        ' business moves to the end of the selector list.
        For Each client As ClientTreeView.ClientTreeView.clsClient In Me.comboClientSelect.Items

            If client.ClientId = m_ClientID Then
                Me.comboClientSelect.Items.Remove(client)
                client = New ClientTreeView.ClientTreeView.clsClient
                client.ClientId = m_ClientID
                client.ClientName = Me.txtBusinessName.Text
                Me.comboClientSelect.Items.Add(client)
                ' Exit For has to follow the change because the list was altered while it was
                ' being enumerated.
                Exit For
            End If
        Next
    End Sub


#End Region

#Region "Import"

    Private Sub SetupBusinesses()
        Dim licencing As New CLicencing(3)
        Dim Used As Integer
        Used = licencing.Used

        ' With 2 or more licences used, the selector is hidden. With 0 or 1 it is left as it is.
        If Used > 1 Then
            Me.comboClientSelect.Visible = False
        End If
    End Sub


    Private Sub HandleRowUpdated(ByVal sender As Object, ByVal args As OleDbRowUpdatedEventArgs)
        If args.Status = UpdateStatus.Continue And args.StatementType = StatementType.Insert Then

            Dim identityCMD As New OleDbCommand("SELECT @@IDENTITY", OleDbConnection)
            args.Row.Item("ClientID") = Integer.Parse(identityCMD.ExecuteScalar.ToString)
            ' AcceptChanges marks the row unchanged again, so writing ClientID here does not leave
            ' it pending for a later update.
            args.Row.AcceptChanges()

        End If

    End Sub


    Private Sub mnuPAYE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPAYEImport.Click
        Dim objPAYE As New objImport
        Dim MyLic As New CLicencing(3)

        ' Import is refused when no licence is free, as in NewClient. One licence is then taken,
        ' for NewBusinessId only.
        If MyLic.PackageLimit1 - MyLic.Used <= 0 Then
            MessageBox.Show("Unable to register business for P11D, you have reached your package limit." & Environment.NewLine & Environment.NewLine & _
                                            "To add further businesses please contact BRAROZO Sales:" & Environment.NewLine & Environment.NewLine & _
                                            "Businesses" & Environment.NewLine & BRAROZO_SALES_BUSINESS & Environment.NewLine & Environment.NewLine & _
                                            "Accountants" & Environment.NewLine & BRAROZO_SALES_ACCOUNTANT _
                                            , "Package Limit Reached", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        objPAYE.ImportPAYEMASTERInfo(OleDbConnection)
 
        ' Fill returns the number of rows, so a fill of 0 rows skips the licence and the tree
        ' reload.
        If daClientData.Fill(DsClientData1.ClientData) Then
            'Sets the ClientId form field
            m_ClientID = objPAYE.NewBusinessId
            ' register with command centre
            If Not MyLic.TakeLicence(m_ClientID) Then
                ' A failed registration only warns; the imported business stays in the data.
                MsgBox("Failed to register client for P11D", MsgBoxStyle.Exclamation, "Registration")
            End If

            LoadBusinesses()

            'legacy tree for integration until the new tree can be put into place
            tvClient.LoadTreeView(Me, DsClientData1.ClientData)
            tvClient.SelectFirstNode()

        End If
    End Sub

    Private Sub mnuPAYEUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPAYEUpdate.Click
        'Update all client information from PAYE Master data
        Dim objPAYE As New objImport
        Dim MyLic As New CLicencing(3)

        objPAYE.UpdatePAYEMasterData(OleDbConnection)

        If daClientData.Fill(DsClientData1.ClientData) Then
            'Sets the ClientId form field
            m_ClientID = Me.BindingContext(DsClientData1, "ClientData").Current.item("ClientId")
            ' if licence not used then take it
            If Not MyLic.IsRegistered(m_ClientID) Then
                MyLic.TakeLicence(m_ClientID)
            End If


            LoadBusinesses()

            'legacy tree for integration until the new tree can be put into place
            tvClient.LoadTreeView(Me, DsClientData1.ClientData)
            tvClient.SelectFirstNode()

        End If

    End Sub

#End Region

#Region "Data Validation Basic Routines"

    ' in the format as ddmmyyyy - used data input process and data conversion process
    Private Function ConvertToDate(ByRef strDate As Object) As String
        Dim strDay As String
        Dim strMonth As String
        Dim strYear As String
        Dim strReturn As String = ""

        ' Input that IsDate already accepts is returned unchanged. Six digits give a two-digit
        ' year, e.g. "010285" gives "01/02/85". Eight digits give a four-digit year, e.g.
        ' "01021985" gives "01/02/1985".
        If IsDate(strDate) Then
            strReturn = CType(strDate, String)
        Else
            If Len(strDate) = 6 Then
                strDay = strDate.substring(0, 2)
                strMonth = strDate.substring(2, 2)
                strYear = strDate.substring(4, 2)
            ElseIf Len(strDate) = 8 Then 'have to parse this as for W2K does not recognise this format (for some reason)
                strDay = strDate.substring(0, 2)
                strMonth = strDate.substring(2, 2)
                strYear = strDate.substring(4, 4)
            End If

            '-- set the date format to UK (UK is dd/mm/yyyy)
            strReturn = strDay & "/" & strMonth & "/" & strYear

            '-- check whether "strDate" follows a UK date format.
            Try
                IsDate(strReturn)
            Catch
                strReturn = ""
            End Try
        End If

        Return strReturn
    End Function

    'This handles all changes made to a dob field and after data assessment
    Private Sub dates_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDOB.Leave

        ' Check the validity of the date from this form (to "DataSet")
        Me.BindingContext(DsClientData1, "ClientData").EndCurrentEdit()

        ' An empty date of birth is allowed and is not checked.
        If Not txtDOB.Text = "" Then


            Dim dDOB As String = ConvertToDate(txtDOB.Text)
            If IsDate(dDOB) Then
                txtDOB.Text = dDOB
                ' The date is written to the row at the current binding position.
                Me.DsClientData1.ClientData.Rows(Me.BindingContext(DsClientData1, "ClientData").Position).Item("DateOfBirth") = dDOB
            Else
                ' An invalid date keeps the focus in the field, and nothing is written to the row.
                txtDOB.Focus()
                Exit Sub
            End If
        End If
    End Sub
    '-- This function validates a numeric field.
    Private Sub Num_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtWorkId.Leave
        Dim tb As TextBox
        Dim numtext As Double

        Me.BindingContext(DsClientData1, "ClientData").EndCurrentEdit()

        tb = CType(sender, TextBox)

        If Not tb.Text = "" Then
            If Char.IsNumber(tb.Text) = False OrElse Not Double.TryParse(tb.Text, numtext) Then
                tb.Focus()
            Else
                numtext = tb.Text
                If numtext < 0 Then
                    tb.Focus()
                End If
            End If
        End If
    End Sub

    ' These radio buttons are for Sex meaning two database fields are associated with them and both need to be set here, because a radio button can't automatically map to a character boolean value.  So we get to do it manually.
    Private Sub radio_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles radioMale.CheckedChanged, radioFemale.CheckedChanged

        ' Pending edits are pushed to the row first, so the flags written next land on the current
        ' record. Both flags are set so that exactly one is true. With neither button checked,
        ' nothing is written.
        Me.BindingContext(DsClientData1, "ClientData").EndCurrentEdit()

        If Me.radioFemale.Checked = True Then
            Me.DsClientData1.ClientData.Rows(Me.BindingContext(DsClientData1, "ClientData").Position).Item("Female") = True
            Me.DsClientData1.ClientData.Rows(Me.BindingContext(DsClientData1, "ClientData").Position).Item("Male") = False
        ElseIf Me.radioMale.Checked = True Then
            Me.DsClientData1.ClientData.Rows(Me.BindingContext(DsClientData1, "ClientData").Position).Item("Male") = True
            Me.DsClientData1.ClientData.Rows(Me.BindingContext(DsClientData1, "ClientData").Position).Item("Female") = False
        End If

        EnableApply(sender, e)
    End Sub

    Public Function IsAlpha(ByVal KeyAscii As Integer) As Boolean
        ' Only ASCII letters count, 65 to 90 and 97 to 122. Any other code, accented letters
        ' included, returns the default False.
        If (KeyAscii >= Asc("A") And KeyAscii <= Asc("Z")) Or (KeyAscii >= Asc("a") And KeyAscii <= Asc("z")) Then
            IsAlpha = True
        End If
    End Function

    Private Sub btnApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApply.Click

        '*****Validation******
        ' Check forename
        If m_ClientType = "1" Then
            ' The checks run in order, and the first field that fails gets the focus. Apply is
            ' then disabled and nothing is saved. Trim makes a field holding only spaces count as
            ' empty.
            If Trim(txtForename.Text).Length <= 0 Then
                MessageBox.Show("You must enter a forename for this employee before being able to save.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                txtForename.Focus()
                btnApply.Enabled = False
                Exit Sub
            End If

            'check surname
            If Trim(txtSurname.Text).Length <= 0 Then
                MessageBox.Show("You must enter a surname for this employee before being able to save.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                txtSurname.Focus()
                btnApply.Enabled = False

                Exit Sub
            End If
            If Trim(txtNINO.Text).Length <= 0 Then
                MessageBox.Show("You must enter a National Insurance Number for this employee before being able to save.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                txtNINO.Focus()
                btnApply.Enabled = False

                Exit Sub
            End If

        Else

            ' Check PAYE Reference
            If Trim(txtPAYEReference.Text).Length <= 0 Then
                MessageBox.Show("You must enter a PAYE reference for this employer before being able to save.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                txtPAYEReference.Focus()
                btnApply.Enabled = False
                Exit Sub
            End If

            'check business name
            If Trim(txtBusinessName.Text).Length <= 0 Then
                MessageBox.Show("You must enter a business name for this employer before being able to save.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                txtBusinessName.Focus()
                btnApply.Enabled = False
                Exit Sub
            End If
        End If


        UpdateDataSet() 'update the dataset
        btnApply.Enabled = False
        mnuImport.Enabled = True
    End Sub


    'All changes with textboxes and comboboxes and radio buttons - point to the changes and allows the apply command to update them. (This is a ticker - assume nothing changed until something has changed, Saves database Strain.)
    Private Sub EnableApply(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim ds As dsClientData = New dsClientData

        Me.BindingContext(DsClientData1, "ClientData").EndCurrentEdit()

        ' GetChanges returns Nothing when the dataset holds no pending changes. This routine only
        ' ever enables the button and never disables it.
        ds = CType(DsClientData1.GetChanges(), dsClientData)

        If Not ds Is Nothing Then
            btnApply.Enabled = True
        End If


    End Sub

    Private Sub Multiple_leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAddress.Leave, TextBox1.Leave, txtTelephone.Leave, txtMemo.Leave, txtFax.Leave, txtEmail.Leave
        ' Committing on leave puts the edit into the row, so a later GetChanges or save sees it.
        Me.BindingContext(DsClientData1, "ClientData").EndCurrentEdit()
    End Sub

#End Region

#Region "Combo Directors"
    Private Sub checkboxDirector_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles checkboxDirector.CheckedChanged


        Me.BindingContext(DsClientData1, "ClientData").EndCurrentEdit()  ' make sure form columns contain any changes so far

        'Set the director flag
        If Me.checkboxDirector.Checked = True Then
            Me.DsClientData1.ClientData.Rows(Me.BindingContext(DsClientData1, "ClientData").Position).Item("Director") = True
        Else
            Me.DsClientData1.ClientData.Rows(Me.BindingContext(DsClientData1, "ClientData").Position).Item("Director") = False
        End If

        EnableApply(sender, e)
    End Sub

#End Region

#Region "AlterativeName"
    Private Sub labelInitial_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles labelInitial.Click

    End Sub

#End Region

#Region "Form Control"

    Private Sub mnuExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuExit.Click
        ' Exit saves the dataset before closing, without asking.
        UpdateDataSet()
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
    End Sub

#End Region

    Private Sub panelBtns_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles panelBtns.Paint

    End Sub

End Class
