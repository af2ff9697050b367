' Loads, filters and binds client data for the client form, and maintains departments.
' GetClientTable fills the shared DsClientData1 dataset from its adapters and copies licensed
' employer and employee rows into a caller's table. LoadBusinesses then reads the same dataset to
' fill the business selector. The department add, remove and checkbox handlers write through their
' data adapters straight away. UpdateClientDepartments reloads the Departments and
' ClientDepartments tables for m_EmployerID and m_ClientID and rebuilds the list view, whose item
' tags carry department ids. The add-client paths set m_EmployerID from the tree selection before
' a client type is chosen and passed to NewClient.
Option Explicit On

Imports System.Data.SqlClient
Imports Brarozo.Cyvovan.ClientTreeView.ClientTreeView
Imports Brarozo.Cyvovan.CCentralLicences

Partial Public Class frmClientData

	Inherits System.Windows.Forms.Form

#Region "Variables"
#End Region

#Region " Windows Form Designer generated code "

#End Region

	''' <summary>
	''' Copies rows from ClientData into dtClient. ClientType "1" rows are matched on EmployerId and
	''' ClientType "0" rows on their own ClientId. Each row must also pass isLicencedForProduct. For
	''' example, iEmployerId 5 imports the employees whose EmployerId is 5, plus the employer row
	''' with ClientId 5 when bIncludeEmployer is True. iEmployerId 0 imports every licensed row.
	''' </summary>
	Public Sub GetClientTable(ByVal dtClient As DataTable, ByVal iProductId As Integer, Optional ByVal iEmployerId As Integer = 0, Optional ByVal bIncludeEmployer As Boolean = True)

		Dim bProductRegistered As Boolean
		Dim bEmployerRegistered As Boolean
		Dim rowDataRow As DataRow
		Dim bEmployerLicenced As Boolean = False

		' Both tables are refilled on every call, so the loop below sees current data, and
		' LoadBusinesses can read the same dataset afterwards.
		daClientData.Fill(DsClientData1)
		daClientType.Fill(DsClientData1.ClientType)

		Dim objCentLicence As New CLicencing(iProductId)

		If iEmployerId <> 0 Then
			'we want only this employer, so check registration
			If objCentLicence.IsRegistered(iEmployerId) Then
				bEmployerLicenced = True
			End If
		Else
			'look for all employers
			bEmployerLicenced = True
		End If

		Call GetClientProductsRegister(bEmployerRegistered, bProductRegistered, iProductId)

		For Each rowDataRow In DsClientData1.ClientData.Rows

			' ClientType "1" rows are filtered by their owning employer; ClientType "0" rows are
			' filtered by their own id. Rows of any other type are never copied.
			If rowDataRow.Item("ClientType") = "1" Then
				If isLicencedForProduct(objCentLicence, CInt(rowDataRow.Item("EmployerId")), iProductId) Then
					If (rowDataRow.Item("EmployerId") = iEmployerId Or iEmployerId = 0) Then
						Try
							' A failed import is reported and the loop moves on, so one bad row
							' does not stop the rest.
							dtClient.ImportRow(rowDataRow)
						Catch ex As Exception
							MsgBox("GetClientTable: " & ex.Message)
						End Try
					End If
				End If

			ElseIf rowDataRow.Item("ClientType") = "0" Then
				If isLicencedForProduct(objCentLicence, CInt(rowDataRow.Item("ClientId")), iProductId) Then
					' bIncludeEmployer only applies here, so employee rows are still copied when
					' it is False.
					If (rowDataRow.Item("ClientId") = iEmployerId Or iEmployerId = 0) And bIncludeEmployer Then
						Try
							dtClient.ImportRow(rowDataRow)
						Catch ex As Exception
							MsgBox("GetClientTable: " & ex.Message)
						End Try
					End If
				End If
			End If

		Next rowDataRow

	End Sub

	''' <summary>
	''' Fills comboClientSelect with an "All Businesses" entry whose ClientId is 0, followed by one
	''' entry per ClientType "0" row. DsClientData1 must already be filled, for example by
	''' GetClientTable.
	''' </summary>
	Private Sub LoadBusinesses()
		Dim rowDataRow As DataRow
		Dim pNode As New ClientTreeView.ClientTreeView.clsClient

		pNode.ClientId = 0
		pNode.ClientName = "All Businesses"
		comboClientSelect.Items.Add(pNode)
		For Each rowDataRow In DsClientData1.ClientData.Rows

			If rowDataRow.Item("ClientType") = "0" Then
				'this is an employer
				pNode = New ClientTreeView.ClientTreeView.clsClient
				pNode.ClientId = CInt(rowDataRow.Item("ClientID"))
				pNode.ClientName = CStr(rowDataRow.Item("BusName"))
				comboClientSelect.Items.Add(pNode)

			End If

		Next rowDataRow

	End Sub

	''' <summary>
	''' Binds the gender radio buttons and the customer, supplier and director check boxes to
	''' ClientData columns. Each binding uses the two converters below. Each binding has its own
	''' Try, so if one column fails to bind the others are still attached.
	''' </summary>
	Private Function AddRadioBindings()

		Dim objNewBinding As Binding

		'radio button binding - Female (using a converter)
		Try
			' The data member "ClientData.Female" names the table and then the column inside
			' DsClientData1.
			objNewBinding = New Binding("Checked", DsClientData1, "ClientData.Female")
			AddHandler objNewBinding.Parse, AddressOf Me.StringToBool
			AddHandler objNewBinding.Format, AddressOf Me.BoolToString
			radioFemale.DataBindings.Add(objNewBinding)
		Catch ex As Exception
			MsgBox("Adding a Female radio button binding: " & ex.Message)
		End Try

		'radio button binding - Male (using a converter)
		Try
			objNewBinding = New Binding("checked", DsClientData1, "ClientData.Male")
			AddHandler objNewBinding.Parse, AddressOf Me.StringToBool
			AddHandler objNewBinding.Format, AddressOf Me.BoolToString
			radioMale.DataBindings.Add(objNewBinding)
		Catch ex As Exception
			MsgBox("Adding a Male radio button binding: " & ex.Message)
		End Try

		'Customer check box binding
		Try
			objNewBinding = New Binding("Checked", DsClientData1, "clientdata.BusCustomer")
			AddHandler objNewBinding.Parse, AddressOf Me.StringToBool
			AddHandler objNewBinding.Format, AddressOf Me.BoolToString
			checkboxCustomer.DataBindings.Add(objNewBinding)
		Catch ex As Exception
			MsgBox("Adding a Customer check  button binding: " & ex.Message)
		End Try

		'supplier check box binding
		Try
			objNewBinding = New Binding("Checked", DsClientData1, "clientdata.BusSupplier")
			AddHandler objNewBinding.Parse, AddressOf Me.StringToBool
			AddHandler objNewBinding.Format, AddressOf Me.BoolToString
			checkboxSupplier.DataBindings.Add(objNewBinding)
		Catch ex As Exception
			MsgBox("Adding a Supplier check  button binding: " & ex.Message)
		End Try

		'Director check binding
		Try
			objNewBinding = New Binding("Checked", DsClientData1, "clientdata.director")
			AddHandler objNewBinding.Parse, AddressOf Me.StringToBool
			AddHandler objNewBinding.Format, AddressOf Me.BoolToString
			checkboxDirector.DataBindings.Add(objNewBinding)
		Catch ex As Exception
			MsgBox("Adding a Director check button binding: " & ex.Message)
		End Try

	End Function

	''' <summary>
	''' Used as the Format handler, which runs when the value goes from data to control. When the
	''' control needs a Boolean, the text "True" becomes True and any other value becomes False.
	''' Other target types pass through unchanged.
	''' </summary>
	Private Sub BoolToString(ByVal sender As System.Object, ByVal cevent As ConvertEventArgs)
		If cevent.DesiredType Is GetType(System.Boolean) Then
			If cevent.Value = "True" Then
				cevent.Value = True
			Else
				cevent.Value = False
			End If
		Else
			Exit Sub
		End If
	End Sub

	''' <summary>
	''' Used as the Parse handler, which runs when the value goes from control to data. When the
	''' column needs a String, a checked state is stored as "True" and an unchecked one as "False".
	''' </summary>
	Private Sub StringToBool(ByVal sender As System.Object, ByVal cevent As ConvertEventArgs)
		If cevent.DesiredType Is GetType(System.String) Then
			If cevent.Value = True Then
				cevent.Value = "True"
			Else
				cevent.Value = "False"
			End If
		Else
			Exit Sub
		End If
	End Sub

	''' <summary>
	''' Maps the text "Female" to True and anything else to False.
	''' </summary>
	Private Sub LongToFemale(ByVal sender As System.Object, ByVal cevent As ConvertEventArgs)
		If cevent.Value = "Female" Then
			cevent.Value = True
		Else
			cevent.Value = False
		End If
	End Sub

	''' <summary>
	''' Only a True value is turned into "Female". False is left as it is.
	''' </summary>
	Private Sub FemaleToLong(ByVal sender As System.Object, ByVal cevent As ConvertEventArgs)
		If cevent.Value = True Then
			cevent.Value = "Female"
		Else
			Exit Sub
		End If

	End Sub

	''' <summary>
	''' Maps the text "Male" to True and anything else to False.
	''' </summary>
	Private Sub LongToMale(ByVal sender As System.Object, ByVal cevent As ConvertEventArgs)
		If cevent.Value = "Male" Then
			cevent.Value = True
		Else
			cevent.Value = False
		End If
	End Sub

	''' <summary>
	''' Only a True value is turned into "Male". False is left as it is.
	''' </summary>
	Private Sub MaleToLong(ByVal sender As System.Object, ByVal cevent As ConvertEventArgs)
		If cevent.Value = True Then
			cevent.Value = "Male"
		Else
			Exit Sub
		End If
	End Sub

	Private Sub NegateBool(ByVal sender As System.Object, ByVal cevent As ConvertEventArgs)
		cevent.Value = Not (cevent.Value)
	End Sub

	''' <summary>
	''' Scans the table row by row and returns the first row whose ClientId and DepartmentId both
	''' match, or Nothing when none match.
	''' </summary>
	Private Function FindByClientIdDepartmentId(ByRef dtDepartments As DataTable, ByVal iClientID As Integer, ByVal iDepartmentId As Integer) As DataRow
		Dim rowDepartment As DataRow

		For Each rowDepartment In dtDepartments.Rows
			If (rowDepartment("ClientId") = iClientID) And (rowDepartment("DepartmentId") = iDepartmentId) Then
				Return rowDepartment
			End If
		Next rowDepartment

		Return Nothing

	End Function

	''' <summary>
	''' The new department is written to the database at once, and then the tables and list are
	''' reloaded. DepartmentId is not set here.
	''' </summary>
	Private Sub btnDepartmentAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDepartmentAdd.Click
		Dim frmDepartment As New frmDepartmentName
		Dim rowNewDepartment As dsClientData.DepartmentsRow

		If frmDepartment.ShowDialog() = DialogResult.OK Then
			rowNewDepartment = DsClientData1.Departments.NewRow
			rowNewDepartment.DepartmentName = frmDepartment.txtDepartment.Text
			rowNewDepartment.EmployerId = CInt(txtBusinessID.Text)
			DsClientData1.Departments.Rows.Add(rowNewDepartment)
			daDepartments.Update(DsClientData1)

			UpdateClientDepartments()

		End If

	End Sub

	''' <summary>
	''' Deletes the selected department and then every client link to it, writing each step through
	''' its adapter.
	''' </summary>
	Private Sub btnDepartmentRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDepartmentRemove.Click

		Dim retVal As DialogResult
		Dim rowDepartment As DsClientData.DepartmentsRow
		Dim rowClientDepartment As DataRow
		Dim itmDepartment As ListViewItem
		Dim exError As Exception

		If (lvDepartments.SelectedItems.Count > 0) Then

			retVal = MessageBox.Show("Are you sure you want to remove this department? " & _
				   "This will also remove the department for all employees.", "Remove Client", _
				   MessageBoxButtons.OKCancel, MessageBoxIcon.Question)

			' Only OK goes on to delete.
			If retVal = DialogResult.Cancel Then
				' Only OK goes on. Cancel leaves everything untouched.
				Exit Sub
			End If

			itmDepartment = lvDepartments.SelectedItems(0)

			' The list item's Tag holds the DepartmentId that UpdateClientDepartments stored
			' there.
			rowDepartment = DsClientData1.Departments.FindByDepartmentId(CInt(itmDepartment.Tag))
			rowDepartment.Delete()

			Try
				daDepartments.Update(DsClientData1)
			Catch exError
				MsgBox("Update Departments: " & exError.Message)
				' When the database update fails, the row is restored, so the dataset and the list
				' still show the department.
				rowDepartment.RejectChanges()
				Exit Sub
			End Try

			Try
				'load the clients information
				DsClientData1.EnforceConstraints = False
				DsClientData1.ClientDepartments.Clear()
				daDepartmentsDepartments.SelectCommand.Parameters.Item("DepartmentId").Value = itmDepartment.Tag
				daDepartmentsDepartments.Fill(DsClientData1)
				DsClientData1.EnforceConstraints = True
			Catch exError
				MsgBox("Select Departments: " & exError.Message)
			End Try

			If Not (DsClientData1.ClientDepartments Is Nothing) Then
				For Each rowClientDepartment In DsClientData1.ClientDepartments.Rows
					' The loaded rows are unchanged, so Delete only marks them. The collection
					' does not shrink while it is being looped over.
					rowClientDepartment.Delete()
				Next
				daClientDepartments.Update(DsClientData1)
			End If

			lvDepartments.Items.Remove(itmDepartment)

		Else
			MessageBox.Show("Please select a department to be removed")
		End If

	End Sub

	''' <summary>
	''' Reloads Departments for m_EmployerID and ClientDepartments for m_ClientID, then rebuilds
	''' lvDepartments. Each item shows one department, has its DepartmentId in Tag, and is checked
	''' when the client is linked to it.
	''' </summary>
	Private Sub UpdateClientDepartments()
		Dim rowDepartment As DataRow
		Dim rowClientDepartments As DataRow
		Dim itmDepartment As ListViewItem
		Dim exError As Exception

		Try
			'load the clients information
			DsClientData1.EnforceConstraints = False

			DsClientData1.Departments.Clear()
			daDepartments.SelectCommand.Parameters.Item("EmployerId").Value = m_EmployerID
			daDepartments.Fill(DsClientData1)

			DsClientData1.ClientDepartments.Clear()
			daClientDepartments.SelectCommand.Parameters.Item("ClientId").Value = m_ClientID
			daClientDepartments.Fill(DsClientData1)

			DsClientData1.EnforceConstraints = True

		Catch exError
			MsgBox("Update Client Departments load tables: " & exError.Message)
		End Try

		lvDepartments.Clear()
		' A single column fills the list width, minus 35 pixels.
		lvDepartments.Columns.Add("Department Name", lvDepartments.Width - 35, HorizontalAlignment.Left)

		' Only ClientType "1" clients can be put into departments, so only they get checkboxes.
		If m_ClientType = "1" Then
			lvDepartments.CheckBoxes = True
		Else
			lvDepartments.CheckBoxes = False
		End If

		For Each rowDepartment In DsClientData1.Departments.Rows

			itmDepartment = New ListViewItem
			itmDepartment.Text = CStr(rowDepartment.Item("DepartmentName"))
			itmDepartment.Tag = rowDepartment("DepartmentId")

			rowClientDepartments = FindByClientIdDepartmentId(DsClientData1.ClientDepartments, m_ClientID, CInt(rowDepartment("DepartmentId")))
			If rowClientDepartments IsNot Nothing Then
				' Checked is set before the item is added to the list. This keeps ItemCheck, and
				' its prompt, from running for links that were just loaded.
				itmDepartment.Checked = True
			End If

			lvDepartments.Items.Add(itmDepartment)

		Next rowDepartment

	End Sub

	''' <summary>
	''' Adds or removes the client's department link when a box is toggled, after asking the user.
	''' Only ClientType "1" clients are handled.
	''' </summary>
	Private Sub lvDepartments_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles lvDepartments.ItemCheck

		Dim nItemTag As Integer
		Dim bChanged As Boolean
		Dim retVal As DialogResult
		Dim rowClientDepartment As DsClientData.ClientDepartmentsRow
		Dim exError As Exception

		If m_ClientType <> "1" Then
			Exit Sub
		End If

		nItemTag = CInt(lvDepartments.Items.Item(e.Index).Tag)
		bChanged = False

		' CurrentValue is the state before the click, so Unchecked means the box is being ticked.
		' An existing link is left alone.
		If e.CurrentValue = CheckState.Unchecked Then
			'We are adding to department
			rowClientDepartment = CType(FindByClientIdDepartmentId(DsClientData1.ClientDepartments, m_ClientID, nItemTag), DsClientData.ClientDepartmentsRow)

			If rowClientDepartment Is Nothing Then
				retVal = MessageBox.Show("Are you sure you want to add this client to this department?", "Add Client", MessageBoxButtons.YesNo, MessageBoxIcon.Question)

				If retVal = DialogResult.Yes Then
					'We can add this client to this department
					rowClientDepartment = DsClientData1.ClientDepartments.NewClientDepartmentsRow()
					rowClientDepartment.ClientId = m_ClientID
					rowClientDepartment.DepartmentId = nItemTag
					DsClientData1.ClientDepartments.AddClientDepartmentsRow(rowClientDepartment)
					' bChanged makes the database write below happen only when a row was actually
					' added or deleted.
					bChanged = True
				Else
					'Do not add the client to this department
					e.NewValue = CheckState.Unchecked
				End If

			End If

		ElseIf e.CurrentValue = CheckState.Checked Then
			retVal = MessageBox.Show("Are you sure you want to remove this employee from this department?", "Remove Client", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
			'we are removing this person from this department
			If retVal = DialogResult.Yes Then

				rowClientDepartment = CType(FindByClientIdDepartmentId(DsClientData1.ClientDepartments, m_ClientID, nItemTag), DsClientData.ClientDepartmentsRow)
				If Not rowClientDepartment Is Nothing Then
					rowClientDepartment.Delete()
					bChanged = True
				End If
			Else
				' Putting NewValue back cancels the untick when the user answers No.
				e.NewValue = CheckState.Checked
			End If


		End If

		If bChanged Then
			Try
				daClientDepartments.Update(DsClientData1)
			Catch exError
				MsgBox("Update Client dept: " & exError.Message)
			End Try
		End If

	End Sub

#Region " Procedures called when the New Client button is clicked "

	''' <summary>
	''' An employer node (type "0") supplies its own id. Any other node uses its parent's id, so
	''' employee nodes must sit under an employer node.
	''' </summary>
	Private Sub mnuitemAddClient_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuitemAddClient.Click

		If CType(tvClient.SelectedNode.Tag, tagClient).ClientType = "0" Then
			m_EmployerID = CType(tvClient.SelectedNode.Tag, tagClient).ClientId
		Else
			m_EmployerID = CType(tvClient.SelectedNode.Parent.Tag, tagClient).ClientId
		End If

		AddClient()

	End Sub

	''' <summary>
	''' Same as the menu item, but an empty tree gives m_EmployerID 0.
	''' </summary>
	Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click

		If tvClient.Nodes.Count > 0 Then
			If CType(tvClient.SelectedNode.Tag, tagClient).ClientType = "0" Then
				m_EmployerID = CType(tvClient.SelectedNode.Tag, tagClient).ClientId
			Else
				m_EmployerID = CType(tvClient.SelectedNode.Parent.Tag, tagClient).ClientId
			End If
		Else
			m_EmployerID = 0
		End If

		AddClient()

	End Sub

	Public Sub AddClient(ByVal iEmployerId As Integer)
		m_EmployerID = iEmployerId
		AddClient()
	End Sub

	''' <summary>
	''' iClientType -1 shows the type picker. Any other value goes straight to NewClient.
	''' </summary>
	Public Sub AddClient(ByVal iEmployerId As Integer, ByVal iClientType As Integer)
		m_EmployerID = iEmployerId

		If iClientType = -1 Then
			AddClient()
		Else
			NewClient(iClientType)
		End If
	End Sub

	''' <summary>
	''' Shows frmClientType with one row per ClientType entry. If the user accepts, the selected
	''' type id is passed to NewClient. DsClientData1.ClientType must hold at least one row, because
	''' item 0 is preselected.
	''' </summary>
	Private Function AddClient()
		Dim frmClientType As New frmClientType
		Dim rowClientType As DataRow
		Dim itmClientType As ListViewItem
		Dim newPoint As Point
		Dim extraHeight As Integer
		Dim nClientTypeCount As Integer

		mnuImport.Enabled = False
		nClientTypeCount = DsClientData1.ClientType.Count()

		If nClientTypeCount > 1 Then
			' The list, the form and both buttons grow or move by 12 pixels for each type after
			' the first. For example, 4 types give 36 pixels.
			extraHeight = (nClientTypeCount - 1) * 12
			frmClientType.lvClientType.Height = frmClientType.lvClientType.Height + extraHeight
			frmClientType.Height = frmClientType.Height + extraHeight
			newPoint.X = frmClientType.btnAccept.Location.X
			newPoint.Y = frmClientType.btnAccept.Location.Y + extraHeight
			frmClientType.btnAccept.Location = newPoint

			newPoint.X = frmClientType.btnCancel.Location.X
			newPoint.Y = frmClientType.btnCancel.Location.Y + extraHeight
			frmClientType.btnCancel.Location = newPoint

			frmClientType.lvClientType.Select()

		End If

		For Each rowClientType In DsClientData1.ClientType.Rows
			itmClientType = New ListViewItem
			' The item text is the ClientTypeId, and the type name goes in the subitem. NewClient
			' later parses that text back into an integer.
			itmClientType.Text = rowClientType("ClientTypeId").ToString

			itmClientType.SubItems.Add(rowClientType("ClientType"))
			frmClientType.lvClientType.Items.Add(itmClientType)
		Next rowClientType

		frmClientType.lvClientType.Items.Item(0).Selected = True

		' Item 0 is preselected above, so SelectedItems(0) has a
		' row unless the user cleared the selection.
		If frmClientType.ShowDialog = DialogResult.OK Then
			NewClient((CInt(frmClientType.lvClientType.SelectedItems.Item(0).Text)))
		End If

	End Function

#End Region


End Class
