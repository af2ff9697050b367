Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports Brarozo.Cyvovan.ClientTreeView

Partial Public Class frmClientData
	Inherits System.Windows.Forms.Form

	Private Sub LoadForm()
		'Common setup to the form
		AddHandler daClientData.RowUpdated, AddressOf Me.HandleRowUpdated
		SetupBusinesses()

		Dim cMainLicence As New CCentralLicences.CLicencing(3)


		' The connection string has to be set before the fills below.
		OleDbConnection.ConnectionString = cMainLicence.dbConnectionString
		m_ClientID = 0
		m_ClientType = Nothing
		m_EmployerID = 0

		Try
			'fill the dataset
			DsClientData1.Clear()
			' If a fill fails the message is shown and loading carries on with whatever rows
			' arrived. With no clients the tab control stays disabled until SelectClient gets
			' a non-zero ClientID.
			daClientData.Fill(DsClientData1)
			daClientType.Fill(DsClientData1.ClientType)

		Catch ex As Exception
			MsgBox("Loading the data: " & ex.Message)

		End Try

		'Set the auto increment fields for inserting
		DsClientData1.ClientData.ClientIdColumn.AutoIncrement = True
		' Set after the fill; rows added on the form get a locally generated id, counting by
		' 1.
		DsClientData1.ClientData.ClientIdColumn.AutoIncrementSeed = 1
		DsClientData1.ClientData.ClientIdColumn.AutoIncrementStep = 1

		DsClientData1.Departments.DepartmentIdColumn.AutoIncrement = True
		DsClientData1.Departments.DepartmentIdColumn.AutoIncrementSeed = 1
		DsClientData1.Departments.DepartmentIdColumn.AutoIncrementStep = 1


		comboClientSelect.Sorted = True
		LoadBusinesses()
		tvClient.LoadTreeView(Me, DsClientData1.ClientData)

		If DsClientData1.ClientData.Count = 0 Then
			tabClientData.Enabled = False
		Else
			tvClient.SelectFirstNode()
		End If
		m_LoadingProducts = False
		m_ProductsTabLoaded = False
		m_BindingContextPosition = True
	End Sub

	Private Sub frmClientData_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
		LoadForm()
		' hide the products tab as it cant be used yet
		tabClientData.TabPages.Remove(tabProducts)
	End Sub

	''' <summary>
	''' A type of 1 opens on the personal tab, any other value on the business tab. Controls are
	''' created first so focus can be set before the form is shown; ShowDialog then blocks until
	''' it closes.
	''' </summary>
	Public Sub ShowNew(ByVal iClientType As Integer)
		'   Create the controls for the tab and set the focus
		tabClientData.CreateControl()
		If iClientType = 1 Then
			tabPersonal.CreateControl()
			txtTitle.CreateControl()
			txtTitle.Focus()
		Else
			tabBusiness.CreateControl()
			txtBusinessName.CreateControl()
			txtBusinessName.Focus()
		End If
		Me.ShowDialog()
	End Sub

	''' <summary>
	''' Checks run in order and stop at the first empty field: focus moves there, Apply is
	''' disabled and nothing is saved. Any type other than "1", including none, is checked as an
	''' employer.
	''' </summary>
	Private Sub btnAccept_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAccept.Click
		'Check all the details have been entered before allowing the user to save the changes        

		If m_ClientType = "1" Then
			If Trim(txtForename.Text).Length <= 0 Then
				MsgBox("You must enter a forename for this employee before being able to save")
				txtForename.Focus()
				btnApply.Enabled = False
				Exit Sub
			ElseIf Trim(txtSurname.Text).Length <= 0 Then
				MsgBox("You must enter a surname for this employee before being able to save")
				txtSurname.Focus()
				btnApply.Enabled = False
				Exit Sub
			ElseIf Trim(txtNINO.Text).Length <= 0 Then
				MsgBox("You must enter a National Insurance Number for this employee before being able to save")
				txtNINO.Focus()
				btnApply.Enabled = False
				Exit Sub
			End If
		Else
			If Trim(txtPAYEReference.Text).Length <= 0 Then
				MsgBox("You must enter a PAYE reference for this employer before being able to save")
				txtPAYEReference.Focus()
				btnApply.Enabled = False
				Exit Sub
			ElseIf Trim(txtBusinessName.Text).Length <= 0 Then
				MsgBox("You must enter a business name for this employer before being able to save")
				txtBusinessName.Focus()
				btnApply.Enabled = False
				Exit Sub
			End If
		End If
		UpdateDataSet()
		Me.DialogResult = DialogResult.OK
	End Sub

	''' <summary>
	''' Only rows in the Added state are sent, and only those are marked as saved; edits and
	''' deletions still pending stay for the next save.
	''' </summary>
	Private Sub AddNewClientToDatabase()
		Dim dsTempData As New dsClientData
		Dim dsDataToUpdate As New dsClientData

		'End the edit and save the value in the DataSet.
		Me.BindingContext(DsClientData1, "ClientData").EndCurrentEdit()

		'Obtain the rows that have changed
		dsTempData = DsClientData1.GetChanges(DataRowState.Added)
		'Just update the new rows
		If Not dsTempData Is Nothing Then
			Try
				UpdateDataSource(dsTempData)
				DsClientData1.Merge(dsTempData)
				' Setting the new rows, unless the update failed and left changes unsent
				If Not dsTempData.HasChanges Then
					For Each table As DataTable In DsClientData1.Tables
						For Each row As DataRow In table.Select("", "", DataViewRowState.Added)
							row.AcceptChanges()
						Next
					Next
				End If
			Catch ex As Exception
				Throw ex
			End Try
		End If

	End Sub
	''' <summary>
	''' Tables are written parent first, ClientData then Departments then ClientDepartments, so
	''' inserted child rows find their parent already in the database. Errors are shown here and
	''' not rethrown, so the callers' Catch blocks never see them and the callers go on to merge;
	''' they accept only when the rows were all sent, as a failed update leaves them changed.
	''' </summary>
	Public Sub UpdateDataSource(ByVal ChangedRows As dsClientData)
		'Update the database, starting with the parent row and then the child rows
		'There are two child tables Departments and ClientDepartments

		Try
			If Not ChangedRows Is Nothing Then
				If OleDbConnection.State <> ConnectionState.Open Then
					OleDbConnection.Open()
				End If

				daClientData.Update(ChangedRows)
				daDepartments.Update(ChangedRows)
				daClientDepartments.Update(ChangedRows)

				'Save changes
				ChangedRows.AcceptChanges()
			End If
		Catch ex As Exception
			MsgBox("Updating the DataSet failed: " & ex.Message)

		Finally
			' Closes the connection in every case, even when it was already open on entry.
			OleDbConnection.Close()
		End Try
	End Sub

	''' <summary>
	''' Sends added, changed and deleted rows in one pass; only the ClientData binding has its
	''' edit ended first.
	''' </summary>
	Public Sub UpdateDataSet()
		Dim dsTempData As New dsClientData
		' Obtain the changes from the dataset and update the source
		' For now just update the rows that have changed
		'End the edit and save the value in the DataSet.
		Me.BindingContext(DsClientData1, "ClientData").EndCurrentEdit()

		'Obtain the rows that have changed
		dsTempData = DsClientData1.GetChanges
		If Not dsTempData Is Nothing Then
			Try
				UpdateDataSource(dsTempData)
				DsClientData1.Merge(dsTempData)
				If Not dsTempData.HasChanges Then DsClientData1.AcceptChanges()
			Catch ex As Exception
				Throw ex
			End Try
		End If

	End Sub
	''' <summary>
	''' Unlike UpdateDataSet, edits are ended on all three bindings, not just ClientData.
	''' </summary>
	Public Sub UpdateDelete()
		Dim dsTempData As New dsClientData
		' Obtain the deleted rows from the dataset and update the source
		'End the edit and save the value in the DataSet.
		Me.BindingContext(DsClientData1, "ClientData").EndCurrentEdit()
		Me.BindingContext(DsClientData1, "Departments").EndCurrentEdit()
		Me.BindingContext(DsClientData1, "ClientDepartments").EndCurrentEdit()

		'Obtain the rows that have been deleted
		dsTempData = DsClientData1.GetChanges(DataRowState.Deleted)
		If Not dsTempData Is Nothing Then
			Try
				UpdateDataSource(dsTempData)
				DsClientData1.Merge(dsTempData)
				If Not dsTempData.HasChanges Then DsClientData1.AcceptChanges()
			Catch ex As Exception
				Throw ex
			End Try
		End If

	End Sub

	''' <summary>
	''' product_id goes into each item's Tag; LoadClientProducts and UpdateLicense read it back
	''' from there.
	''' </summary>
	Private Function LoadProducts(ByVal ClientType As String)
		'Setup the list view containing the products
		'Clear the table and the listview
		DsClientData1.product.Clear()
		daProducts.SelectCommand.Parameters("Client_type").Value = ClientType
		daProducts.Fill(DsClientData1.product)
		' Clear also removes the columns, not just the items.
		lvProducts.Clear()

		Dim rowProducts As DataRow
		Dim liProduct As ListViewItem

		For Each rowProducts In DsClientData1.product.Rows
			liProduct = New ListViewItem
			liProduct.Text = rowProducts("product_name")
			liProduct.Tag = rowProducts("product_id")
			lvProducts.Items.Add(liProduct)

		Next rowProducts

	End Function

	''' <summary>
	''' m_LoadingProducts is held True while boxes are ticked so the ItemCheck events raised
	''' here do not take licences.
	''' </summary>
	Public Sub LoadClientProducts(ByVal ClientID As Integer, ByVal ClientType As String)
		'Check the products this client is registered to and mark them as checked

		'load all the products for this client type
		LoadProducts(ClientType)
		m_LoadingProducts = True

		Dim rowRegistered As DataRow
		Dim liProduct As ListViewItem
		Dim cMainLicence As New CCentralLicences.CLicencing(0)
		Dim dtLicence As New DataTable

		dtLicence = cMainLicence.GetClientRegistrations(ClientID)
		'cycle thtough the products
		For Each liProduct In lvProducts.Items
			For Each rowRegistered In cMainLicence.GetClientRegistrations(ClientID).Rows

				If liProduct.Tag = rowRegistered.Item("reg_product_id") Then
					liProduct.Checked = True
					Exit For   'This ensures the row is only checked once
				End If
			Next rowRegistered
		Next liProduct
		m_LoadingProducts = False
	End Sub

	Private Sub lvProducts_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lvProducts.SelectedIndexChanged
		'stop the selected item from being highlighted
		Dim sendListView As ListView
		sendListView = CType(sender, ListView)
		' Clearing the selection keeps items from showing highlighted; ticking boxes still
		' raises ItemCheck.
		sendListView.SelectedItems.Clear()
	End Sub

	Private Sub tabProducts_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles tabProducts.Enter
		'Ensure the Product tab is filled once (on the first time it is selected)
		If Not m_ProductsTabLoaded Then

			m_ProductsTabLoaded = True
		End If

	End Sub

	Private Sub lvProducts_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles lvProducts.ItemCheck
		'discover what has been checked/unchecked and then update the client_reg table
		If Not UpdateLicense(e) Then

		End If

	End Sub

	Private Function UpdateLicense(ByVal eventChecked As ItemCheckEventArgs) As Boolean
		'When the CheckState has been changed for an item in the ListView then 
		'reflect that change on the database
		Dim liProduct As ListViewItem
		Dim cMainLicence As CCentralLicences.CLicencing
		' Licences change only after the products tab has been entered and outside
		' LoadClientProducts. The tab is removed on load, so while it stays removed nothing
		' below runs.
		If Not m_LoadingProducts And m_ProductsTabLoaded Then
			' first get the product id for the selected row
			Try

				liProduct = (lvProducts.Items(eventChecked.Index))
				'create an instance of the licencing class
				cMainLicence = New CCentralLicences.CLicencing(CInt(liProduct.Tag))

			Catch ex As Exception
				MsgBox(ex.Message)
			End Try
			If eventChecked.NewValue = CheckState.Checked Then
				'since a new product is being attached to the client register the client first
				Try
					Dim Success As Boolean
					Success = cMainLicence.TakeLicence(m_ClientID)
					If Not Success Then
						' Setting NewValue inside ItemCheck leaves the box unticked when no
						' licence could be taken.
						eventChecked.NewValue = CheckState.Unchecked
					End If
				Catch ex As Exception
					MsgBox(ex.Message)
				End Try
			Else
				cMainLicence.TakeLicence(m_ClientID)
			End If

		End If
	End Function

	Private Sub tvClient_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tvClient.AfterSelect
		'Handles when a client has been selected from the tree view
		'   Get the client ID
		tvClient.Focus()

		Dim tn As TreeNode
		Try
			tn = e.Node

		Catch ex As Exception
			MsgBox("After Client select in tree view: " & ex.Message)

		End Try

		SelectClient(e.Node, tn.Tag.ClientId)
	End Sub

	Public Sub SelectClient(ByVal ClientID As Integer)
		'Set focus to the treeview as the client view changes when the product changes.
		tvClient.SelectClient(ClientID)
		tvClient.Select()
	End Sub

	''' <summary>
	''' For a non-zero ClientID this positions the binding on that client, reads its type, sets
	''' the employer, rebuilds the tabs, then fills products, departments, date, gender and
	''' director. SetPosition has to run first because the type is read from the current binding
	''' row. Zero hides the tab control.
	''' </summary>
	Public Sub SelectClient(ByVal tnSelected As System.Windows.Forms.TreeNode, ByVal ClientID As Integer)
		Dim tnSelectedNode As TreeNode

		'this is only called when the client tree is handled
		'   Get the client ID

		m_ClientID = ClientID

		If ClientID = 0 Then
			'this is selected for products
			If tabClientData.Visible Then
				tabClientData.Hide()
			End If
		Else
			If Not tabClientData.Enabled Then
				tabClientData.Enabled = True
			End If

			' Set the binding context position in the  set
			SetPosition(m_ClientID)

			' Get the client type
			SetClientType(BindingContext(DsClientData1, "ClientData").Current.Item("ClientType").ToString)

			' Type "1" is an employee, whose employer is the parent node; any other type is
			' treated as the employer itself. Employee nodes must therefore sit directly under
			' their employer's node.
			If m_ClientType = "1" Then
				' Get the employer ID from the parent node (i.e. business)
				tnSelectedNode = tvClient.SelectedNode.Parent
				m_EmployerID = tnSelectedNode.Tag.clientId
			Else
				' Get the employer ID from the selected node (i.e. business)
				tnSelectedNode = tvClient.SelectedNode
				m_EmployerID = tnSelectedNode.Tag.clientId
			End If

			SetupTabControl()

			' load the client products
			LoadClientProducts(m_ClientID, m_ClientType)

			UpdateClientDepartments()

			' Update the date to be in on string and not a / fromated date
			UpdateDate()
			' Update the sex the male/female radio buttons.

			UpdateSex()

			UpdateDirector()

		End If

	End Sub
	Private Sub UpdateDate()
		'Update the date to be in on string and not a / fromated date
		Dim rowClient As dsClientData.ClientDataRow
		rowClient = DsClientData1.ClientData.FindByClientId(m_ClientID)

		' A null date gives an empty text box; a missing row leaves the previous text.
		If Not rowClient Is Nothing Then
			If Not rowClient.Item("DateOfBirth") Is DBNull.Value Then
				txtDOB.Text = rowClient.Item("DateOfBirth")
			Else
				txtDOB.Text = ""
			End If
		End If
	End Sub
	Private Sub UpdateSex()

		If m_ClientType = "1" Then
			Try
				' Both buttons are cleared first so the previous client's choice does not
				' remain when this one has none.
				radioFemale.Checked = False
				radioMale.Checked = False

				Dim rowClient As dsClientData.ClientDataRow
				rowClient = DsClientData1.ClientData.FindByClientId(m_ClientID)

				If Not rowClient Is Nothing Then
					' Female is only looked at when Male holds False; if Male is null neither
					' button is ticked, whatever Female holds.
					If Not rowClient.Item("Male") Is DBNull.Value Then
						If rowClient.Item("Male") <> False Then
							radioMale.Checked = True
						ElseIf Not rowClient.Item("Female") Is DBNull.Value Then
							If rowClient.Item("Female") <> False Then
								radioFemale.Checked = True
							End If
						End If
					End If
				End If
			Catch ex As Exception
				MsgBox("Setting the male/female radio buttons failed: " & ex.Message)
			End Try
		End If
	End Sub

	''' <summary>
	''' Only employees update the checkbox; for an employer it keeps the previous client's
	''' state. A null Director counts as not a director.
	''' </summary>
	Private Sub UpdateDirector()

		If m_ClientType = "1" Then
			Try
				Dim rowClient As dsClientData.ClientDataRow
				rowClient = DsClientData1.ClientData.FindByClientId(m_ClientID)

				If Not rowClient Is Nothing Then
					If Not rowClient.Item("Director") Is DBNull.Value Then
						If Not (rowClient.Item("Director") = False) Then
							checkboxDirector.Checked = True
						Else
							checkboxDirector.Checked = False
						End If
					Else
						checkboxDirector.Checked = False
					End If
				End If

			Catch ex As Exception
				MsgBox("Setting the Director checkbox failed: " & ex.Message)
			End Try
		End If
	End Sub

	''' <summary>
	''' Walks the rows the binding shows one by one, skipping rows marked Deleted, and stops at the
	''' matching ClientId. If none matches, the position is left on the last row tried.
	''' </summary>
	Private Function SetPosition(ByVal ClientID As Integer)
		BindingContext(DsClientData1, "ClientData").Position = 0

		For i As Integer = 0 To Me.BindingContext(DsClientData1, "ClientData").Count - 1

			If CType(Me.BindingContext(DsClientData1, "ClientData"), CurrencyManager).List(i).Row.RowState <> DataRowState.Deleted Then
				Try
					Me.BindingContext(DsClientData1, "ClientData").Position = i
					If Me.BindingContext(DsClientData1, "ClientData").Current.item("ClientId") = ClientID Then
						Exit For
					End If
				Catch ex As Exception
					MsgBox("SetPosition has failed: " & ex.Message)

				End Try

			End If

		Next i
	End Function

	Private Function SetClientType(ByVal ClientType As String)
		m_ClientType = ClientType
	End Function

	Private Sub SetupTabControl()
		'Set the correct tab for the employer
		If Not tabClientData.Visible Then
			tabClientData.Show()
		End If

		' "1" shows the employee pages, "0" the employer pages with the department buttons;
		' any other type leaves the pages as they were. The products page is never added back
		' here.
		If m_ClientType = "1" Then
			btnDepartmentAdd.Visible = False
			btnDepartmentRemove.Visible = False

			tabClientData.SelectedIndex = -1 ' no page is selected while the pages are swapped (Mono fails otherwise)
			tabClientData.TabPages.Clear()

			tabClientData.Controls.Add(tabPersonal)
			tabClientData.Controls.Add(tabContact)
			tabClientData.Controls.Add(tabDepartments)
			tabClientData.Controls.Add(tabNotes)

			btnDepartmentAdd.Visible = False
			btnDepartmentRemove.Visible = False
			tabClientData.SelectedTab = tabPersonal
			tabClientData.Refresh()

		ElseIf m_ClientType = "0" Then

			btnDepartmentAdd.Visible = True
			btnDepartmentRemove.Visible = True

			tabClientData.SelectedIndex = -1 ' no page is selected while the pages are swapped (Mono fails otherwise)
			tabClientData.TabPages.Clear()
			tabClientData.Controls.Add(tabBusiness)
			tabClientData.Controls.Add(tabContact)
			tabClientData.Controls.Add(tabDepartments)
			tabClientData.Controls.Add(tabNotes)

			btnDepartmentAdd.Visible = True
			btnDepartmentRemove.Visible = True
			tabClientData.SelectedTab = tabBusiness
			tabClientData.Refresh()

		End If

	End Sub

	''' <summary>
	''' The tree is reloaded with only the chosen business and its employees.
	''' </summary>
	Private Sub comboClientSelect_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles comboClientSelect.SelectionChangeCommitted
		'Create a table to store the client data from the client selected and add any child employees
		' the Client Table
		Dim tableClient As New dsClientData.ClientDataDataTable
		Dim iClientID As Integer

		iClientID = comboClientSelect.SelectedItem.ClientId
		GetClientTable(tableClient, iClientID, 0, True)

		' Add the child employees of the business
		tvClient.LoadTreeView(Me, tableClient)
		tvClient.SelectFirstNode()
	End Sub

	''' <summary>
	''' Literals passed to ByRef parameters are copied to temporaries, so the date, gender,
	''' surname and forename outputs are discarded.
	''' </summary>
	Public Sub GetClientDetails(ByVal ClientId As Integer, ByRef EmployerName As String, ByRef PAYERef As String, ByRef AccountsOfficeRef As String, ByRef EmployeeName As String, ByRef WorksNumber As String, ByRef NINo As String)
		'Called from the tree view this gets the details of the client
		GetClientDetails(ClientId, EmployerName, PAYERef, AccountsOfficeRef, EmployeeName, WorksNumber, NINo, "", "", "", "")

	End Sub

	Public Sub GetClientDetails(ByVal ClientId As Integer, ByRef EmployerName As String, ByRef PAYERef As String, ByRef AccountsOfficeRef As String, ByRef EmployeeName As String, ByRef WorksNumber As String, ByRef NINo As String, ByRef DateOfBirth As String, ByRef Gender As String)
		' The surname and forename outputs are discarded the same way.
		GetClientDetails(ClientId, EmployerName, PAYERef, AccountsOfficeRef, EmployeeName, WorksNumber, NINo, DateOfBirth, Gender, "", "")
	End Sub
	''' <summary>
	''' Each output is written only when its column holds a value, so callers should pass in the
	''' value they want kept otherwise. Name example: Title "Dr", FirstName "Sam", Inital "K",
	''' SurName "Shaw" gives "Dr Sam K. Shaw".
	''' </summary>
	Public Sub GetClientDetails(ByVal ClientId As Integer, ByRef EmployerName As String, ByRef PAYERef As String, ByRef AccountsOfficeRef As String, ByRef EmployeeName As String, ByRef WorksNumber As String, ByRef NINo As String, ByRef DateOfBirth As String, ByRef Gender As String, ByRef Surname As String, ByRef Forename As String)
		'Called from the tree view this gets the details of the client
		Dim rowTemp As dsClientData.ClientDataRow
		Dim sTemp As String

		daClientData.Fill(DsClientData1)

		' The passed ClientId is of a PAYEE
		rowTemp = DsClientData1.ClientData.FindByClientId(ClientId)
		If Not rowTemp Is Nothing Then

			If rowTemp("ClientType") = "1" Then

				' Get the name using format: title forename initial. surname
				sTemp = rowTemp("Title").ToString
				' VB compares Nothing as an empty string here, so blank or all-space parts are
				' left out of the name.
				If sTemp.Trim <> Nothing Then
					EmployeeName = sTemp & " "
				End If

				sTemp = rowTemp("FirstName").ToString
				If sTemp.Trim <> Nothing Then
					EmployeeName = EmployeeName & sTemp & " "
					Forename = sTemp
				End If

				sTemp = rowTemp("Inital").ToString
				If sTemp.Trim <> Nothing Then
					EmployeeName = EmployeeName & sTemp & ". "
				End If

				sTemp = rowTemp("SurName").ToString
				If sTemp.Trim <> Nothing Then
					EmployeeName = EmployeeName & sTemp
					Surname = sTemp
				End If

				'Works Number
				If Not rowTemp("WorkNumber") Is DBNull.Value Then
					WorksNumber = rowTemp("WorkNumber")
				End If

				'NINO
				If Not rowTemp("NINo") Is DBNull.Value Then
					NINo = rowTemp("NINo")
				End If

				If Not rowTemp("DateOfBirth") Is DBNull.Value Then
					DateOfBirth = rowTemp.DateOfBirth
				End If

				' Gender is "M" when Male is True and "F" when it is False.
				If Not rowTemp("Male") Is DBNull.Value AndAlso rowTemp("Male") = True Then
					Gender = "M"
				Else
					Gender = "F"
				End If
				' Get the Employer name
				If Not rowTemp("EmployerID") Is DBNull.Value Then
					Dim MCID As Integer = rowTemp("EmployerID")
					' Get the data of the parent employer row
					rowTemp = DsClientData1.ClientData.FindByClientId(MCID)
					EmployerName = rowTemp("BusName")
				End If
			Else

				' The client is a BUSINESS

				EmployeeName = rowTemp("BusName").trim
			End If


			'Get the PAYE reference from the root entry
			If Not rowTemp("PAYEReference") Is DBNull.Value And Not rowTemp("TaxDistrict") Is DBNull.Value Then
				' Both parts are required; TaxDistrict "123" and PAYEReference "AB456" give
				' "123/AB456".
				PAYERef = rowTemp("TaxDistrict") & "/" & rowTemp("PAYEReference")
			End If

			'Get the accounts office reference
			If Not rowTemp("AccountsOffice") Is DBNull.Value Then
				AccountsOfficeRef = rowTemp("AccountsOffice")
			End If
		End If

	End Sub

	''' <summary>
	''' strField must name a ClientData column. strData is left unchanged when the client is not
	''' found or the value is null.
	''' </summary>
	Public Sub GetClientField(ByVal ClientId As Integer, ByVal strField As String, ByRef strData As String)
		'Called from the tree view this gets the details of the client field for the operation
		' This fucntion gets any of the neccessary info for any function

		Dim rowTemp As dsClientData.ClientDataRow
		daClientData.Fill(DsClientData1)

		' The passed ClientId is of a PAYEE

		rowTemp = DsClientData1.ClientData.FindByClientId(ClientId)

		If Not rowTemp Is Nothing Then
			If rowTemp(strField) IsNot DBNull.Value Then
				strData = CStr(rowTemp(strField))
			End If
		End If


	End Sub

	''' <summary>
	''' Products are fetched twice, with Client_type 0 for employers and 1 for employees; the
	''' table is cleared between fills so the second lookup sees only employee products.
	''' </summary>
	Private Sub GetClientProductsRegister(ByRef bEmployerRegister As Boolean, ByRef bEmployeeRegister As Boolean, ByVal iProductId As Integer)
		'Determine if the product is registered for employers and for employees
		Dim iEmployer As Integer = 0
		Dim iEmployee As Integer = 1
		Dim tableProducts As New dsClientData.productDataTable

		daProducts.SelectCommand.Parameters("Client_type").Value = iEmployer
		daProducts.Fill(tableProducts)

		If Not tableProducts.FindByproduct_id(iProductId) Is Nothing Then
			bEmployerRegister = True
		Else
			bEmployerRegister = False
		End If

		' The employee register
		tableProducts.Clear()
		daProducts.SelectCommand.Parameters("Client_type").Value = iEmployee
		daProducts.Fill(tableProducts)

		If Not tableProducts.FindByproduct_id(iProductId) Is Nothing Then
			bEmployeeRegister = True
		Else
			bEmployeeRegister = False
		End If

	End Sub

	Private Function isLicencedForProduct(ByRef objCCommon As CCentralLicences.CLicencing, ByVal iClientId As Integer, ByVal iProductId As Integer) As Boolean
		Dim bIsLicenced As Boolean = False
		'Use the licencing class instance to check whether the client is valid for the product
		bIsLicenced = objCCommon.IsRegistered(iClientId)
		Return bIsLicenced
	End Function

End Class
