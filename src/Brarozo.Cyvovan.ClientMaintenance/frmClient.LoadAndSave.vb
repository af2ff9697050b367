' Drives the client maintenance form: it loads businesses and their employees into a tree, shows
' the selected client's fields on tabs, and copies edits back into the in-memory Business or
' Employee object. Selecting a tree node calls LoadBusiness or LoadEmployee, which set m_Business,
' m_Employee, m_ClientID and m_ClientType. Those fields, with bChanged, decide what UpdateBusiness
' or UpdateEmployee writes back when the selection moves or Apply/OK is pressed. Every load runs
' with bLoading set so the TextChanged handlers do not mark the form dirty. SaveBusinesses then
' persists the whole collection.
Option Explicit On 

Imports System.Drawing.Image
Imports System.Data
Imports System.Data.OleDb
Imports Brarozo.Cyvovan.CCentralLicences
Imports Brarozo.Cyvovan.Common
Imports Brarozo.Cyvovan.ClientTreeView

Partial Public Class frmClient
    Inherits System.Windows.Forms.Form

#Region "Private Subroutines"

    ''' <summary>
    ''' Marks the form dirty for the client type in m_ClientType ("0" business, "1" employee). For
    ''' an employee both m_Business and m_Employee are flagged, because the employee belongs to that
    ''' business. Nothing happens while bLoading is set, so filling controls in code never counts as
    ''' an edit.
    ''' </summary>
    Private Sub Changed()
        If bLoading Then Exit Sub

        Select Case m_ClientType
            Case "0"
                m_Business.Changed = True
            Case "1"
                m_Business.Changed = True
                m_Employee.Changed = True
        End Select
        bChanged = True
        btnApply.Enabled = True

    End Sub

    ''' <summary>
    ''' Builds the one-column department list, creates the business and client-type collections,
    ''' then fills dtClients and hands it to the tree. bLoading covers the whole setup so events
    ''' raised while controls fill are ignored by Changed.
    ''' </summary>
    Private Sub LoadForm()
        Dim PictureBmp As Bitmap

        bLoading = True
        ' The single column is 35 pixels narrower than the list view itself; the same setup is
        ' repeated in LoadEmployee after the list is cleared.
        lvDepartments.Columns.Add("Department Name", lvDepartments.Width - 35, HorizontalAlignment.Left)
        lvDepartments.AutoArrange = True
        lvDepartments.FullRowSelect = True
        lvDepartments.Sorting = SortOrder.Ascending
        lvDepartments.HeaderStyle = ColumnHeaderStyle.None

        cBusinesses = New Businesses(cnConn.ConnectionString)

        cClientTypes = New ClientTypes(cnConn)

        ' With no argument this calls the Function overload with EmployerID 0, which reads every
        ' ClientData row into dtClients before the tree is built from it.
        LoadClientTable()

        tvClient.LoadTreeView(Me, dtClients)

        bLoading = False

        System.Windows.Forms.Cursor.Current = Cursors.Default

        ' Casting the PictureBox image to Bitmap lets MakeTransparent change the image in place,
        ' so white (and silver below) pixels show the form's background.
        PictureBmp = PictureBox2.Image
        PictureBmp.MakeTransparent(Color.White)

        PictureBmp = PictureBox5.Image
        PictureBmp.MakeTransparent(Color.Silver)

    End Sub

    ''' <summary>
    ''' Rebuilds a typed table from the in-memory Businesses collection instead of the database:
    ''' each business row is followed directly by rows for its employees. The parameter name hides
    ''' the form's dtClients field, because VB names are case-insensitive, so only the table passed
    ''' in is changed. Clearing it first stops repeated calls from duplicating rows.
    ''' </summary>
    Public Sub LoadClientTable(ByRef dtclients As dsClientData.ClientDataDataTable)
        Dim b As Business
        Dim e As Employee
        Dim stRowText As String

        Dim r As dsClientData.ClientDataRow

        dtclients.Clear()

        'LOAD BUSINESSES
        For Each b In cBusinesses
            r = dtclients.NewClientDataRow
            r.AccountsOffice = b.AccountsOffice
            r.Address = b.Address
            r.BusCustomer = b.BusCustomer

            ' A business flagged for deletion keeps its row, and its name gets the suffix, e.g.
            ' "Acme" becomes "Acme - Deleted".
            If b.Delete Then
                stRowText = " - Deleted"
            Else
                stRowText = ""
            End If
            r.BusName = b.BusName & stRowText

            r.BusSupplier = b.BusSupplier
            r.ClientId = b.ClientId
            r.ClientType = b.ClientType
            r.Contact = b.Contact
            r.Email = b.Email
            r.EmployerId = b.EmployerId
            r.Fax = b.Fax
            r.Memo = b.Memo

            r.PAYEReference = b.PAYEReference
            r.PMWClientId = b.PMWClientId
            r.Postcode = b.Postcode
            r.TaxDistrict = b.TaxDistrict
            r.TaxReference = b.TaxReference
            r.Telephone = b.Telephone

            dtclients.Rows.Add(r)

            'LOAD EMPLOYEES
            For Each e In b.Employees
                r = dtclients.NewClientDataRow
                If e.Delete Then
                    stRowText = " - Deleted"
                Else
                    stRowText = ""
                End If

                ' The deleted suffix goes on whichever name part the tree shows: FirstName for
                ' format 0, Surname for 1, Title for 2. For example, with format 1 a deleted
                ' "Smith" is stored as "Smith - Deleted". Any other NameFormat value leaves all
                ' three name columns unset.
                Select Case tvClient.NameFormat
                    Case 0
                        r.Surname = e.Surname
                        r.FirstName = e.FirstName & stRowText
                        r.Title = e.Title
                    Case 2
                        r.Surname = e.Surname
                        r.FirstName = e.FirstName
                        r.Title = e.Title & stRowText
                    Case 1
                        r.FirstName = e.FirstName
                        r.Surname = e.Surname & stRowText
                        r.Title = e.Title
                End Select

                r.Address = e.Address
                r.ClientId = e.ClientId
                r.ClientType = e.ClientType
                r.DateOfBirth = e.DateOfBirth
                r.Director = e.Director
                r.Email = e.Email
                r.EmployerId = e.EmployerId
                r.Fax = e.Fax
                r.Female = e.Female

                r.Inital = e.Inital
                r.Male = e.Male
                r.Memo = e.Memo
                r.NINO = e.NINO
                r.PMWClientId = e.PMWClientId
                r.Postcode = e.Postcode
                r.TaxCode = e.TaxCode
                r.Telephone = e.Telephone
                r.WorkNumber = e.WorkNumber

                dtclients.Rows.Add(r)

            Next
        Next


    End Sub

    ''' <summary>
    ''' Refills the shared dtClients from the database and returns that same instance, so earlier
    ''' callers see the new contents. An EmployerID of 0 means no filter; 12 gives "SELECT * FROM
    ''' ClientData WHERE EmployerID = 12".
    ''' </summary>
    Public Function LoadClientTable(Optional ByVal EmployerID As Integer = 0) As DataTable
        Dim adpClients As OleDbDataAdapter
        Dim strSQL As String = "SELECT * FROM ClientData"

        If EmployerID <> 0 Then
            strSQL &= " WHERE EmployerID = " & EmployerID
        End If

        adpClients = New OleDbDataAdapter(strSQL, cnConn)
        dtClients.Clear()

        ' The connection is opened only if it is not already open, but it is closed after the fill
        ' in either case, including when a caller had opened it.
        If cnConn.State <> ConnectionState.Open Then
            cnConn.Open()
        End If
        adpClients.Fill(dtClients)
        cnConn.Close()

        Return dtClients
    End Function

    ''' <summary>
    ''' Same as LoadClientTable, but it filters on ClientID, so a non-zero id normally returns one
    ''' employee row. Because it also clears and refills dtClients, the rows the tree was loaded
    ''' from are replaced.
    ''' </summary>
    Public Function LoadEmployeeTable(ByVal EmployeeID As Integer) As DataTable
        Dim adpClients As OleDbDataAdapter
        Dim strSQL As String = "SELECT * FROM ClientData"

        If EmployeeID <> 0 Then
            strSQL &= " WHERE ClientID = " & EmployeeID
        End If

        adpClients = New OleDbDataAdapter(strSQL, cnConn)
        dtClients.Clear()

        If cnConn.State <> ConnectionState.Open Then
            cnConn.Open()
        End If
        adpClients.Fill(dtClients)
        cnConn.Close()

        Return dtClients
    End Function

    ''' <summary>
    ''' Shows one business on the form. bLoading stops the TextChanged handlers from flagging the
    ''' business as changed or renaming its tree node while the fields fill.
    ''' </summary>
    Private Sub LoadBusiness(ByVal BusinessID As Integer)
        Dim cBusiness As Business

        bLoading = True
        cBusiness = cBusinesses.GetBusiness(BusinessID)

        ' The tabs are rebuilt only when the type changes. This check must run before m_ClientType
        ' is overwritten below, or the previous type would be lost.
        If m_ClientType <> cBusiness.ClientType Then
            SetupTabControl(True)
        End If

        If CBool(cBusiness.BusCustomer) = True Then
            checkboxCustomer.Checked = True
        Else
            checkboxCustomer.Checked = False
        End If

        If CBool(cBusiness.BusSupplier) = True Then
            checkboxSupplier.Checked = True
        Else
            checkboxSupplier.Checked = False
        End If

        ' Text fields are trimmed for display. ClientId, EmployerId and PMWDataFile are assigned
        ' as they are, and UpdateBusiness never writes them back.
        txtAccountOffice.Text = cBusiness.AccountsOffice.Trim
        txtAddress.Text = cBusiness.Address.Trim
        txtBusinessName.Text = cBusiness.BusName.Trim
        txtBusinessID.Text = cBusiness.ClientId
        txtPMWDatafile.Text = cBusiness.PMWDataFile
        txtContact.Text = cBusiness.Contact.Trim
        txtEmail.Text = cBusiness.Email.Trim
        txtEmployerID.Text = cBusiness.EmployerId
        txtFax.Text = cBusiness.Fax.Trim
        txtMemo.Text = cBusiness.Memo.Trim
        txtPAYEReference.Text = cBusiness.PAYEReference.Trim
        txtPostcode.Text = cBusiness.Postcode.Trim
        txtPAYEDistrict.Text = cBusiness.TaxDistrict.Trim
        txtTelephone.Text = cBusiness.Telephone.Trim

        ' These fields become the current client that Changed, the save handlers and btnDelete act
        ' on. m_Employee is left as it was.
        m_Business = cBusiness
        m_ClientID = cBusiness.ClientId()
        m_ClientType = cBusiness.ClientType

        UpdateDepartments()
        bLoading = False

    End Sub

    ''' <summary>
    ''' Copies the business controls into CurrentBusiness and returns True on success. If a property
    ''' setter throws, the error is shown and False is returned; assignments made before the failing
    ''' one stay applied. Callers stop their save or cancel the tree selection on False.
    ''' </summary>
    Private Function UpdateBusiness(ByRef CurrentBusiness As Business) As Boolean

        Dim bSuccess As Boolean
        bSuccess = False

        Try
            If checkboxCustomer.Checked Then
                CurrentBusiness.BusCustomer = True
            Else
                CurrentBusiness.BusCustomer = False
            End If

            If checkboxSupplier.Checked Then
                CurrentBusiness.BusSupplier = True
            Else
                CurrentBusiness.BusSupplier = False
            End If

            CurrentBusiness.AccountsOffice = txtAccountOffice.Text
            CurrentBusiness.Address = txtAddress.Text
            CurrentBusiness.BusName = txtBusinessName.Text
            CurrentBusiness.Contact = txtContact.Text
            CurrentBusiness.Email = txtEmail.Text
            CurrentBusiness.Fax = txtFax.Text
            CurrentBusiness.Memo = txtMemo.Text
            CurrentBusiness.PAYEReference = txtPAYEReference.Text
            CurrentBusiness.Postcode = txtPostcode.Text
            CurrentBusiness.TaxDistrict = txtPAYEDistrict.Text
            CurrentBusiness.Telephone = txtTelephone.Text

            bSuccess = True
        Catch ex As Exception
            MessageBox.Show("Unable to save business" & System.Environment.NewLine & System.Environment.NewLine & ex.Message, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        Return bSuccess

    End Function

    ''' <summary>
    ''' Shows one employee. m_Business is also pointed at the employer, so adding or undeleting
    ''' afterwards uses that business.
    ''' </summary>
    Private Sub LoadEmployee(ByVal EmployerId As Integer, ByVal EmployeeId As Integer)
        Dim cEmployee As Employee

        bLoading = True

        m_NINumberMissing = False

        m_Business = cBusinesses.GetBusiness(EmployerId)
        cEmployee = m_Business.GetEmployee(EmployeeId)

        ' Departments are loaded once per employee object and reused when it is selected again.
        If cEmployee.DepartmentsLoaded = False Then
            cEmployee.LoadDepartments()
        End If

        If m_ClientType <> cEmployee.ClientType Then
            SetupTabControl(False)
        End If

        If CBool(cEmployee.Director) = True Then
            checkboxDirector.Checked = True
        Else
            checkboxDirector.Checked = False
        End If

        ' Both radio buttons are cleared first, so an employee with neither flag set shows
        ' neither. If both flags are set, the male button is set last.
        radioFemale.Checked = False
        radioMale.Checked = False

        If CBool(cEmployee.Female) = True Then
            radioFemale.Checked = True
        End If

        If CBool(cEmployee.Male) = True Then
            radioMale.Checked = True
        End If

        txtAddress.Text = cEmployee.Address.Trim
        txtClientID.Text = cEmployee.ClientId
        ' Dates no later than 100 years ago, such as an unset DateTime.MinValue, show as an empty
        ' box rather than a year-1 date.
        If cEmployee.DateOfBirth > Now.AddYears(-100) Then
            txtDOB.Text = cEmployee.DateOfBirth
        Else
            txtDOB.Text = ""
        End If
        txtEmail.Text = cEmployee.Email.Trim
        txtEmployerID.Text = cEmployee.EmployerId
        txtFax.Text = cEmployee.Fax.Trim
        txtForename.Text = cEmployee.FirstName.Trim
        txtInitial.Text = cEmployee.Inital.Trim
        txtMemo.Text = cEmployee.Memo.Trim
        txtNINO.Text = cEmployee.NINO.Trim
        txtSurname.Text = cEmployee.Surname.Trim
        txtTaxCode.Text = cEmployee.TaxCode.Trim
        txtTelephone.Text = cEmployee.Telephone.Trim
        txtTitle.Text = cEmployee.Title.Trim
        txtWorkId.Text = cEmployee.WorkNumber
        txtPostcode.Text = cEmployee.Postcode.Trim
        'Add employee details
        m_Employee = cEmployee
        m_ClientID = cEmployee.ClientId()
        m_ClientType = cEmployee.ClientType

        'Add Departments
        lvDepartments.Clear()
        lvDepartments.Columns.Add("Department Name", lvDepartments.Width - 35, HorizontalAlignment.Left)
        lvDepartments.AutoArrange = True
        lvDepartments.FullRowSelect = True
        lvDepartments.Sorting = SortOrder.Ascending
        lvDepartments.HeaderStyle = ColumnHeaderStyle.None

        UpdateDepartments()
        bLoading = False

    End Sub

    ''' <summary>
    ''' Copies the employee controls into CurrentEmployee, following the same True/False contract as
    ''' UpdateBusiness.
    ''' </summary>
    Private Function UpdateEmployee(ByRef CurrentEmployee As Employee) As Boolean
        Dim bSuccess As Boolean

        bSuccess = False

        Try
            If checkboxDirector.Checked Then
                CurrentEmployee.Director = True
            Else
                CurrentEmployee.Director = False
            End If

            CurrentEmployee.Female = radioFemale.Checked
            CurrentEmployee.Male = radioMale.Checked
            CurrentEmployee.Address = txtAddress.Text
            ' Text that cannot convert to DateOfBirth's type throws here, which lands in the Catch
            ' and makes the method return False.
            CurrentEmployee.DateOfBirth = txtDOB.Text
            CurrentEmployee.Email = txtEmail.Text
            CurrentEmployee.Fax = txtFax.Text
            CurrentEmployee.FirstName = txtForename.Text
            CurrentEmployee.Inital = txtInitial.Text
            CurrentEmployee.Memo = txtMemo.Text
            CurrentEmployee.NINO = txtNINO.Text
            CurrentEmployee.Surname = txtSurname.Text
            CurrentEmployee.TaxCode = txtTaxCode.Text
            CurrentEmployee.Telephone = txtTelephone.Text
            CurrentEmployee.Title = txtTitle.Text
            CurrentEmployee.Postcode = txtPostcode.Text
            ' An empty work-number box stores Nothing instead of an empty string.
            If txtWorkId.Text <> "" Then
                CurrentEmployee.WorkNumber = txtWorkId.Text
            Else
                CurrentEmployee.WorkNumber = Nothing
            End If
            bSuccess = True
        Catch ex As Exception
            MessageBox.Show("Unable to save business" & System.Environment.NewLine & System.Environment.NewLine & ex.Message, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        Return bSuccess

    End Function

#End Region

#Region "Form Handles etc."

    Private Sub frmClientData_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadForm()

    End Sub

    ''' <summary>
    ''' Saves and closes. CanMove must allow it; then, if there are edits, the current client is
    ''' copied into its object. A failed copy stops before anything is saved.
    ''' </summary>
    Private Sub btnAccept_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAccept.Click

        If Not CanMove() Then Exit Sub

        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

        If bChanged Then
            Select Case m_ClientType
                Case "0"
                    If Not UpdateBusiness(m_Business) Then Exit Sub
                Case "1"
                    If Not UpdateEmployee(m_Employee) Then Exit Sub
            End Select
        End If

        ' SaveBusinesses is called even when bChanged is False, so edits already copied in by
        ' tvClient_BeforeSelect for other clients are persisted too.
        cBusinesses.SaveBusinesses()

        bChanged = False

        ' Setting DialogResult closes the form when it was shown with ShowDialog.
        Me.DialogResult = Windows.Forms.DialogResult.OK

        System.Windows.Forms.Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Same steps as btnAccept_Click, but the form stays open and Apply is disabled until Changed
    ''' runs again.
    ''' </summary>
    Private Sub btnApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApply.Click

        If Not CanMove() Then Exit Sub

        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

        If bChanged Then
            Select Case m_ClientType
                Case "0"
                    If Not UpdateBusiness(m_Business) Then Exit Sub
                Case "1"
                    If Not UpdateEmployee(m_Employee) Then Exit Sub
            End Select
        End If

        cBusinesses.SaveBusinesses()
        bChanged = False
        btnApply.Enabled = False

        System.Windows.Forms.Cursor.Current = Cursors.Default

    End Sub

    ''' <summary>
    ''' Closes without calling SaveBusinesses; edits already copied into the objects are not
    ''' persisted by this handler.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()

    End Sub

    ''' <summary>
    ''' The node's Tag carries the client type and ids. A business loads by its ClientId, and an
    ''' employee by its BusinessId plus its own ClientId. Any error is reported instead of being
    ''' raised.
    ''' </summary>
    Private Sub tvClient_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tvClient.AfterSelect
        Dim objcTvClient As ClientTreeView.ClientTreeView.tagClient

        Try
            tabClientData.Visible = True

            Dim ts As TreeNode = e.Node()
            objcTvClient = ts.Tag

            Select Case objcTvClient.ClientType
                Case "0"
                    LoadBusiness(objcTvClient.ClientId)
                Case "1"
                    LoadEmployee(objcTvClient.BusinessId, objcTvClient.ClientId)
            End Select

            tvClient.Focus()
        Catch ex As Exception
            MsgBox("After Client select in tree view: " & ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Before the selection moves, pending edits are copied into the current object, and the move
    ''' is cancelled when that fails. The check is skipped when no node is selected yet, for
    ''' expand/collapse actions, and while the tab control is hidden.
    ''' </summary>
    Private Sub tvClient_BeforeSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewCancelEventArgs) Handles tvClient.BeforeSelect
        Dim bSondition As Boolean = False
        'If the user has changed any data then prompt the user to either say that
        ' the original data should be kept or the changed data
        If sender.SelectedNode Is Nothing = False AndAlso (Not (e.Action = TreeViewAction.Collapse Or e.Action = TreeViewAction.Expand) And tabClientData.Visible) Then
            ' If CanMove refuses, bSondition stays False, so the new selection is cancelled. The
            ' edits are only copied into the object, and bChanged stays set so a later Apply or OK
            ' still saves them.
            If CanMove() Then
                tabClientData.Visible = True
                Try
                    'If bchanged = true then save changes
                    If bChanged = True Then
                        Select Case m_ClientType
                            Case "0"
                                bSondition = UpdateBusiness(m_Business)
                            Case "1"
                                bSondition = UpdateEmployee(m_Employee)
                        End Select
                    Else
                        bSondition = True
                    End If
                Catch ex As Exception
                    MsgBox("Unable to save client details: " & ex.Message)
                End Try
            End If
            e.Cancel = Not bSondition
        End If

    End Sub

    ''' <summary>
    ''' Replaces the tab pages for the client type. A business gets the Business tab and the
    ''' department add/remove/rename buttons; an employee gets the Personal tab and those buttons
    ''' are hidden. Contact, Departments and Notes are shared by both.
    ''' </summary>
    Private Sub SetupTabControl(ByVal IsBusiness As Boolean)

        tabClientData.SuspendLayout()
        ' No page is selected while the pages are swapped (Mono paints the selected page of an
        ' emptied tab control and fails).
        tabClientData.SelectedIndex = -1

        If IsBusiness Then
            tabClientData.TabPages.Clear()
            tabClientData.Controls.Add(tabBusiness)
            tabClientData.Controls.Add(tabContact)
            tabClientData.Controls.Add(tabDepartments)
            tabClientData.Controls.Add(tabNotes)

            btnDepartmentAdd.Visible = True
            btnDepartmentRemove.Visible = True
            btnRename.Visible = True
            tabClientData.SelectedTab = tabBusiness
        Else
            tabClientData.TabPages.Clear()
            tabClientData.Controls.Add(tabPersonal)
            tabClientData.Controls.Add(tabContact)
            tabClientData.Controls.Add(tabDepartments)
            tabClientData.Controls.Add(tabNotes)

            btnDepartmentAdd.Visible = False
            btnDepartmentRemove.Visible = False
            btnRename.Visible = False
            tabClientData.SelectedTab = tabPersonal
        End If
        tabClientData.ResumeLayout()

    End Sub

    ''' <summary>
    ''' Ordinary field edits only mark the form dirty; name fields use txtName_TextChanged so the
    ''' tree label follows them.
    ''' </summary>
    Private Sub txt_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAddress.TextChanged, txtEmail.TextChanged, txtFax.TextChanged, txtTelephone.TextChanged, txtMemo.TextChanged, txtContact.TextChanged, txtPAYEReference.TextChanged, txtWorkId.TextChanged, txtNINO.TextChanged, txtPAYEDistrict.TextChanged, txtTaxCode.TextChanged, txtAccountOffice.TextChanged, txtPostcode.TextChanged
        Changed()

    End Sub

    ''' <summary>
    ''' Marks the form dirty and turns a future date of birth back to today. Resetting raises
    ''' TextChanged again, but today's date at midnight is not later than Now, so it does not
    ''' repeat. Errors from reading Value are ignored.
    ''' </summary>
    Private Sub txtDOB_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDOB.TextChanged
        Dim dtDateOfBirth As DateTime
        Changed()
        Try
            dtDateOfBirth = txtDOB.Value
            If dtDateOfBirth > Now Then
                MessageBox.Show("The date is too far in the future, please select another date.", "Invalid Date", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                txtDOB.Text = Now.ToShortDateString
                txtDOB.Value = Now.ToShortDateString
            End If
        Catch ex2 As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Changed already ignores loading, but this handler must check bLoading again so that filling
    ''' the form does not rename the selected tree node.
    ''' </summary>
    Private Sub txtName_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBusinessName.TextChanged, txtInitial.TextChanged, txtSurname.TextChanged, txtTitle.TextChanged, txtForename.TextChanged

        Changed()

        If bLoading Then Exit Sub

        Select Case m_ClientType
            Case "0"
                UpdateBusinessName()

            Case "1"
                UpdateEmployeeName()

        End Select

    End Sub

    ''' <summary>
    ''' Shows the trimmed business name on the selected node while it is typed.
    ''' </summary>
    Private Function UpdateBusinessName()

        tvClient.UpdateSelectedTreeNode(txtBusinessName.Text.Trim)

    End Function

    ''' <summary>
    ''' The tree builds the label from the name parts in its own format. If it returns Nothing, the
    ''' node keeps its current label.
    ''' </summary>
    Private Function UpdateEmployeeName()
        Dim sName As String
        sName = tvClient.BuildEmployeeName(txtSurname.Text.Trim, txtForename.Text.Trim, txtInitial.Text.Trim, txtTitle.Text.Trim)
        If Not (sName Is Nothing) Then
            tvClient.UpdateSelectedTreeNode(sName.Trim)
        End If

    End Function

    ''' <summary>
    ''' Asks which kind of client to add through frmClientType and then calls NewBusiness or
    ''' NewEmployee. An employee needs m_Business, which is set once any business or employee has
    ''' been selected.
    ''' </summary>
    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Dim cClientType As ClientType
        Dim frmClientType As frmClientType
        Dim iItems As Integer
        Dim iHeight As Integer
        Dim lvItem As ListViewItem
        Dim p As Point

        If Not CanMove() Then Exit Sub

        frmClientType = New frmClientType
        mnuImport.Enabled = False

        ' Set some attributes for the form
        iItems = cClientTypes.Count
        ' The dialog grows 12 pixels for each type after the first, and its buttons move down by
        ' the same amount; with 4 types everything grows or moves by 36 pixels.
        If iItems > 1 Then
            iHeight = (iItems - 1) * 12
            frmClientType.lvClientType.Height += iHeight
            frmClientType.Height += iHeight
            p.X = frmClientType.btnAccept.Location.X
            p.Y = frmClientType.btnAccept.Location.Y + iHeight
            frmClientType.btnAccept.Location = p

            p.X = frmClientType.btnCancel.Location.X
            p.Y = frmClientType.btnCancel.Location.Y + iHeight
            frmClientType.btnCancel.Location = p

            frmClientType.lvClientType.Select()
        End If

        For Each cClientType In cClientTypes
            lvItem = New ListViewItem()
            ' The first column holds the type id, which is later compared with "0" and "1" to pick
            ' the kind of client to add.
            lvItem.Text = cClientType.ClientTypeId
            lvItem.SubItems.Add(cClientType.ClientType)
            frmClientType.lvClientType.Items.Add(lvItem)
        Next

        frmClientType.lvClientType.Items(0).Selected = True

        If frmClientType.ShowDialog() = Windows.Forms.DialogResult.OK Then
            If frmClientType.lvClientType.SelectedItems.Count > 0 Then

                ' Add Business
                If frmClientType.lvClientType.SelectedItems(0).Text = "0" Then
                    NewBusiness()

                    ' Add employee
                ElseIf frmClientType.lvClientType.SelectedItems(0).Text = "1" Then
                    If m_Business Is Nothing Then
                        MsgBox("Please select a business under which to add the employee", MsgBoxStyle.Exclamation, "Client Details")
                    Else
                        NewEmployee()
                    End If
                End If

            End If
        End If

    End Sub

    ''' <summary>
    ''' Only a client not yet flagged for deletion gets a confirmation prompt; an already flagged
    ''' one goes straight to the delete calls below. An employee of a flagged business cannot go
    ''' through that second path.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Dim bConfirm As Boolean = True

        Select Case m_ClientType

            ' Ask to delete Business
            Case "0"
                If Not m_Business.Delete Then
                    If MessageBox.Show("Are you sure you want to delete business '" & m_Business.BusName.ToUpper & "' ?" & vbCrLf & vbCrLf & "This will also delete all employees and may take several minutes.", "Delete Business", MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.No Then
                        bConfirm = False
                    End If
                End If


                ' Ask to delete Employee
            Case "1"
                If Not m_Employee.Delete Then
                    If MessageBox.Show("Are you sure you want to delete employee '" & m_Employee.FirstName.ToUpper & " " & m_Employee.Surname.ToUpper & "' ?", "Delete Employee", MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.No Then
                        bConfirm = False
                    End If
                    ' UnDelete
                    ' Check whether employee is marked for deletion
                Else
                    ' Check whether employees' business is marked for deletion
                    If Not CBool(Not m_Business.Delete) Then
                        MessageBox.Show("You cannot undelete an employee of a business that is marked for deletion!", "P11D", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        Exit Sub
                    End If
                End If
        End Select

        If bConfirm Then

            Select Case m_ClientType

                ' Delete Business
                Case "0"
                    ' The licence for the business's client id is handed back before the business
                    ' is deleted, and the node is removed with employee id 0 to mean the business
                    ' itself.
                    m_objCCommon.GiveLicence(m_Business.ClientId)
                    cBusinesses.DeleteBusiness(Me, m_Business, cnP11d)
                    ClearFields()
                    ' Hidden pages let the tree select another node as it drops this one (Mono
                    ' does so through BeforeSelect, which would check the cleared fields).
                    tabClientData.Visible = False
                    tvClient.RemoveClientNode(m_Business.ClientId, 0)
                    ' With no businesses left, the current-client fields and dirty state are
                    ' reset, so the Add, Delete and save handlers have no client to act on.
                    If cBusinesses.Count = 0 Then
                        tabClientData.Visible = False
                        bChanged = False
                        btnApply.Enabled = False
                        m_Business = Nothing
                        m_ClientID = Nothing
                        m_ClientType = Nothing
                        m_Employee = Nothing
                    End If

                    ' Delete employee
                Case "1"
                    ' The employee node is found through both its business's id and its own id.
                    m_Business.DeleteEmployee(m_Employee, cnP11d)
                    ClearFields()
                    tabClientData.Visible = False
                    tvClient.RemoveClientNode(m_Business.ClientId, m_Employee.ClientId)

            End Select
        End If

    End Sub

#End Region

End Class
