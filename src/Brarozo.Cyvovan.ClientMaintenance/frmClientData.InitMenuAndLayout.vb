Imports Brarozo.Cyvovan.Common
Imports Brarozo.Cyvovan.Controls.Extended
Imports Brarozo.Cyvovan.CCentralLicences

Partial Public Class frmClientData
    Inherits System.Windows.Forms.Form


    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart7()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmClientData))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("DepartmentId", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "DepartmentId", System.Data.DataRowVersion.Current, Nothing))
        Me.OleDbSelectCommand2.CommandText = "SELECT ClientId, DepartmentId FROM ClientDepartments WHERE (ClientId = ?)"
        Me.OleDbSelectCommand2.Connection = Me.OleDbConnection
        Me.OleDbSelectCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("ClientId", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "ClientId", System.Data.DataRowVersion.Current, Nothing))
        Me.OleDbUpdateCommand1.CommandText = "UPDATE ClientDepartments SET ClientId = ?, DepartmentId = ? WHERE (ClientId = ?)" & _
            " AND (DepartmentId = ?)"
        Me.OleDbUpdateCommand1.Connection = Me.OleDbConnection
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("ClientId", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "ClientId", System.Data.DataRowVersion.Current, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("DepartmentId", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "DepartmentId", System.Data.DataRowVersion.Current, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_ClientId", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "ClientId", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_DepartmentId", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "DepartmentId", System.Data.DataRowVersion.Original, Nothing))
        Me.daDepartmentsDepartments.DeleteCommand = Me.OleDbDeleteCommand3
        Me.daDepartmentsDepartments.InsertCommand = Me.OleDbInsertCommand3
        Me.daDepartmentsDepartments.SelectCommand = Me.OleDbSelectCommand3
        Me.daDepartmentsDepartments.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "ClientDepartments", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("ClientId", "ClientId"), New System.Data.Common.DataColumnMapping("DepartmentId", "DepartmentId")})})
        Me.daDepartmentsDepartments.UpdateCommand = Me.OleDbUpdateCommand2
        Me.OleDbDeleteCommand3.CommandText = "DELETE FROM ClientDepartments WHERE (ClientId = ?) AND (DepartmentId = ?)"
        Me.OleDbDeleteCommand3.Connection = Me.OleDbConnection
        Me.OleDbDeleteCommand3.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_ClientId", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "ClientId", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand3.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_DepartmentId", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "DepartmentId", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbInsertCommand3.CommandText = "INSERT INTO ClientDepartments(ClientId, DepartmentId) VALUES (?, ?)"
        Me.OleDbInsertCommand3.Connection = Me.OleDbConnection
        Me.OleDbInsertCommand3.Parameters.Add(New System.Data.OleDb.OleDbParameter("ClientId", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "ClientId", System.Data.DataRowVersion.Current, Nothing))
        Me.OleDbInsertCommand3.Parameters.Add(New System.Data.OleDb.OleDbParameter("DepartmentId", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "DepartmentId", System.Data.DataRowVersion.Current, Nothing))
        Me.OleDbSelectCommand3.CommandText = "SELECT ClientId, DepartmentId FROM ClientDepartments WHERE (DepartmentId = ?)"
        Me.OleDbSelectCommand3.Connection = Me.OleDbConnection
        Me.OleDbSelectCommand3.Parameters.Add(New System.Data.OleDb.OleDbParameter("DepartmentId", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "DepartmentId", System.Data.DataRowVersion.Current, Nothing))
        Me.OleDbUpdateCommand2.CommandText = "UPDATE ClientDepartments SET ClientId = ?, DepartmentId = ? WHERE (ClientId = ?)" & _
            " AND (DepartmentId = ?)"
        Me.OleDbUpdateCommand2.Connection = Me.OleDbConnection
        Me.OleDbUpdateCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("ClientId", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "ClientId", System.Data.DataRowVersion.Current, Nothing))
        Me.OleDbUpdateCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("DepartmentId", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "DepartmentId", System.Data.DataRowVersion.Current, Nothing))
        Me.OleDbUpdateCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_ClientId", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "ClientId", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_DepartmentId", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "DepartmentId", System.Data.DataRowVersion.Original, Nothing))
        Me.mnuMain.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuFile, Me.mnuImport})
        Me.mnuMain.RightToLeft = CType(resources.GetObject("mnuMain.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.mnuFile.Enabled = CType(resources.GetObject("mnuFile.Enabled"), Boolean)
        Me.mnuFile.Index = 0
        Me.mnuFile.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuExit})
        Me.mnuFile.Shortcut = CType(resources.GetObject("mnuFile.Shortcut"), System.Windows.Forms.Shortcut)
        Me.mnuFile.ShowShortcut = CType(resources.GetObject("mnuFile.ShowShortcut"), Boolean)
        Me.mnuFile.Text = resources.GetString("mnuFile.Text")
        Me.mnuFile.Visible = CType(resources.GetObject("mnuFile.Visible"), Boolean)
        Me.mnuExit.Enabled = CType(resources.GetObject("mnuExit.Enabled"), Boolean)
        Me.mnuExit.Index = 0
        Me.mnuExit.Shortcut = CType(resources.GetObject("mnuExit.Shortcut"), System.Windows.Forms.Shortcut)
        Me.mnuExit.ShowShortcut = CType(resources.GetObject("mnuExit.ShowShortcut"), Boolean)
        Me.mnuExit.Text = resources.GetString("mnuExit.Text")
        Me.mnuExit.Visible = CType(resources.GetObject("mnuExit.Visible"), Boolean)
        Me.mnuImport.Enabled = CType(resources.GetObject("mnuImport.Enabled"), Boolean)
        Me.mnuImport.Index = 1
        Me.mnuImport.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuPAYEImport, Me.mnuPAYEUpdate})
        Me.mnuImport.Shortcut = CType(resources.GetObject("mnuImport.Shortcut"), System.Windows.Forms.Shortcut)
        Me.mnuImport.ShowShortcut = CType(resources.GetObject("mnuImport.ShowShortcut"), Boolean)
        Me.mnuImport.Text = resources.GetString("mnuImport.Text")
        Me.mnuImport.Visible = CType(resources.GetObject("mnuImport.Visible"), Boolean)
        Me.mnuPAYEImport.Enabled = CType(resources.GetObject("mnuPAYEImport.Enabled"), Boolean)
        Me.mnuPAYEImport.Index = 0
        Me.mnuPAYEImport.Shortcut = CType(resources.GetObject("mnuPAYEImport.Shortcut"), System.Windows.Forms.Shortcut)
        Me.mnuPAYEImport.ShowShortcut = CType(resources.GetObject("mnuPAYEImport.ShowShortcut"), Boolean)
        Me.mnuPAYEImport.Text = resources.GetString("mnuPAYEImport.Text")
        Me.mnuPAYEImport.Visible = CType(resources.GetObject("mnuPAYEImport.Visible"), Boolean)
        Me.mnuPAYEUpdate.Enabled = CType(resources.GetObject("mnuPAYEUpdate.Enabled"), Boolean)
        Me.mnuPAYEUpdate.Index = 1
        Me.mnuPAYEUpdate.Shortcut = CType(resources.GetObject("mnuPAYEUpdate.Shortcut"), System.Windows.Forms.Shortcut)
        Me.mnuPAYEUpdate.ShowShortcut = CType(resources.GetObject("mnuPAYEUpdate.ShowShortcut"), Boolean)
        Me.mnuPAYEUpdate.Text = resources.GetString("mnuPAYEUpdate.Text")
        Me.mnuPAYEUpdate.Visible = CType(resources.GetObject("mnuPAYEUpdate.Visible"), Boolean)
        Me.OleDbCommandUpdateRegistration.CommandText = "UPDATE Registration SET reg_date = ?, reg_product_id = ?, reg_user_id = ? WHERE (" & _
            "reg_product_id = ?) AND (reg_user_id = ?) AND (reg_date = ? OR ? IS NULL AND reg" & _
            "_date IS NULL)"
        Me.OleDbCommandUpdateRegistration.Connection = Me.OleDbConnection
        Me.OleDbCommandUpdateRegistration.Parameters.Add(New System.Data.OleDb.OleDbParameter("reg_date", System.Data.OleDb.OleDbType.DBTimeStamp, 0, "reg_date"))
        Me.OleDbCommandUpdateRegistration.Parameters.Add(New System.Data.OleDb.OleDbParameter("reg_product_id", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "reg_product_id", System.Data.DataRowVersion.Current, Nothing))
        Me.OleDbCommandUpdateRegistration.Parameters.Add(New System.Data.OleDb.OleDbParameter("reg_user_id", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "reg_user_id", System.Data.DataRowVersion.Current, Nothing))
        Me.OleDbCommandUpdateRegistration.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_reg_product_id", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "reg_product_id", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbCommandUpdateRegistration.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_reg_user_id", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "reg_user_id", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbCommandUpdateRegistration.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_reg_date", System.Data.OleDb.OleDbType.DBTimeStamp, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "reg_date", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbCommandUpdateRegistration.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_reg_date1", System.Data.OleDb.OleDbType.DBTimeStamp, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "reg_date", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbCommand2.CommandText = "UPDATE ClientData SET Address = ?, BusCustomer = ?, BusName = ?, BusSupplier = ?," & _
            " ClientType = ?, Contact = ?, DateOfBirth = ?, Email = ?, EmployerId = ?, Fax = " & _
            "?, Female = ?, FirstName = ?, Inital = ?, Male = ?, [Memo] = ?, Postcode = ?, Su" & _
            "rname = ?, Telephone = ?, Title = ?, Director = ?, PAYEReference = ?, WorkNumber" & _
            " = ?, NINO = ?, PMWClientId = ?, TaxCode = ?, TaxDistrict = ?, TaxReference = ? " & _
            "WHERE (ClientId = ?) AND (Address = ? OR ? IS NULL AND Address IS NULL) AND (Bus" & _
            "Customer = ? OR ? IS NULL AND BusCustomer IS NULL) AND (BusName = ? OR ? IS NULL" & _
            " AND BusName IS NULL) AND (BusSupplier = ? OR ? IS NULL AND BusSupplier IS NULL)" & _
            " AND (ClientType = ? OR ? IS NULL AND ClientType IS NULL) AND (Contact = ? OR ? " & _
            "IS NULL AND Contact IS NULL) AND (DateOfBirth = ? OR ? IS NULL AND DateOfBirth I" & _
            "S NULL) AND (Director = ?) AND (Email = ? OR ? IS NULL AND Email IS NULL) AND (Fa" & _
            "x = ? OR ? IS NULL AND Fax IS NULL) AND (Female = ? OR ? IS NULL AND Female IS N" & _
            "ULL) AND (FirstName = ? OR ? IS NULL AND FirstName IS NULL) AND (Inital = ? OR ? " & _
            "IS NULL AND Inital IS NULL) AND (Male = ? OR ? IS NULL AND Male IS NULL) AND ([M" & _
            "emo] = ? OR ? IS NULL AND [Memo] IS NULL) AND (NINO = ? OR ? IS NULL AND NINO IS" & _
            " NULL) AND (Postcode = ? OR ? IS NULL AND Postcode IS NULL) AND (Surname = ? OR " & _
            "? IS NULL AND Surname IS NULL) AND (TaxCode = ? OR ? IS NULL AND TaxCode IS NULL)" & _
            " AND (TaxDistrict = ? OR ? IS NULL AND TaxDistrict IS NULL) AND (TaxReference = ?" & _
            " OR ? IS NULL AND TaxReference IS NULL) AND (Telephone = ? OR ? IS NULL AND Tele" & _
            "phone IS NULL) AND (Title = ? OR ? IS NULL AND Title IS NULL)"
        Me.OleDbCommand2.Connection = Me.OleDbConnection
        Me.OleDbCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Address", System.Data.OleDb.OleDbType.VarWChar, 50, "Address"))
        Me.OleDbCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("BusCustomer", System.Data.OleDb.OleDbType.VarWChar, 50, "BusCustomer"))
        Me.OleDbCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("BusName", System.Data.OleDb.OleDbType.VarWChar, 50, "BusName"))
        Me.OleDbCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("BusSupplier", System.Data.OleDb.OleDbType.VarWChar, 50, "BusSupplier"))
        Me.OleDbCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("ClientType", System.Data.OleDb.OleDbType.VarWChar, 50, "ClientType"))
        Me.OleDbCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Contact", System.Data.OleDb.OleDbType.VarWChar, 50, "Contact"))
        Me.OleDbCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("DateOfBirth", System.Data.OleDb.OleDbType.VarWChar, 50, "DateOfBirth"))
        Me.OleDbCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Email", System.Data.OleDb.OleDbType.VarWChar, 50, "Email"))
        Me.OleDbCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("EmployerId", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "EmployerId", System.Data.DataRowVersion.Current, Nothing))
        Me.OleDbCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Fax", System.Data.OleDb.OleDbType.VarWChar, 50, "Fax"))
        Me.OleDbCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Female", System.Data.OleDb.OleDbType.VarWChar, 50, "Female"))
        Me.OleDbCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("FirstName", System.Data.OleDb.OleDbType.VarWChar, 50, "FirstName"))
        Me.OleDbCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Inital", System.Data.OleDb.OleDbType.VarWChar, 50, "Inital"))
        Me.OleDbCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Male", System.Data.OleDb.OleDbType.VarWChar, 50, "Male"))
        Me.OleDbCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Memo", System.Data.OleDb.OleDbType.VarWChar, 0, "Memo"))
        Me.OleDbCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Postcode", System.Data.OleDb.OleDbType.VarWChar, 50, "Postcode"))
        Me.OleDbCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Surname", System.Data.OleDb.OleDbType.VarWChar, 50, "Surname"))
        Me.OleDbCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Telephone", System.Data.OleDb.OleDbType.VarWChar, 50, "Telephone"))
        Me.OleDbCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Title", System.Data.OleDb.OleDbType.VarWChar, 50, "Title"))
        Me.OleDbCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Director", System.Data.OleDb.OleDbType.[Boolean], 2, "Director"))
        Me.OleDbCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("PAYEReference", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "PAYEReference", System.Data.DataRowVersion.Current, Nothing))
        Me.OleDbCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("WorkNumber", System.Data.OleDb.OleDbType.VarWChar, 50, "WorkNumber"))
        Me.OleDbCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("NINO", System.Data.OleDb.OleDbType.VarWChar, 50, "NINO"))
        Me.OleDbCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("PMWClientId", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "PMWClientId", System.Data.DataRowVersion.Current, Nothing))
        Me.OleDbCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("TaxCode", System.Data.OleDb.OleDbType.VarWChar, 50, "TaxCode"))
        Me.OleDbCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("TaxDistrict", System.Data.OleDb.OleDbType.VarWChar, 50, "TaxDistrict"))
        Me.OleDbCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("TaxReference", System.Data.OleDb.OleDbType.VarWChar, 50, "TaxReference"))
        Me.OleDbCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_ClientId", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "ClientId", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Address", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Address", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Address1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Address", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_BusCustomer", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BusCustomer", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_BusCustomer1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BusCustomer", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_BusName", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BusName", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_BusName1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BusName", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_BusSupplier", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BusSupplier", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_BusSupplier1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BusSupplier", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_ClientType", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ClientType", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_ClientType1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ClientType", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Contact", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Contact", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Contact1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Contact", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_DateOfBirth", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateOfBirth", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_DateOfBirth1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateOfBirth", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Director", System.Data.OleDb.OleDbType.[Boolean], 2, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Director", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Email", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Email", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Email1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Email", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Fax", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Fax", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Fax1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Fax", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Female", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Female", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Female1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Female", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_FirstName", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "FirstName", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_FirstName1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "FirstName", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Inital", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Inital", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Inital1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Inital", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Male", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Male", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Male1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Male", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Memo", System.Data.OleDb.OleDbType.VarWChar, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Memo", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Memo1", System.Data.OleDb.OleDbType.VarWChar, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Memo", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_NINO", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "NINO", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_NINO1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "NINO", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Postcode", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Postcode", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Postcode1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Postcode", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Surname", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Surname", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Surname1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Surname", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_TaxCode", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TaxCode", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_TaxCode1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TaxCode", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_TaxDistrict", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TaxDistrict", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_TaxDistrict1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TaxDistrict", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_TaxReference", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TaxReference", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_TaxReference1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TaxReference", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Telephone", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Telephone", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Telephone1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Telephone", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Title", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Title", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Title1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Title", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbCommand3.CommandText = "SELECT reg_product_id, reg_user_id FROM Registration"
        Me.OleDbCommand3.Connection = Me.OleDbConnection
        Me.OleDbCommandDeleteClient.CommandText = "DELETE FROM ClientData WHERE (ClientId = ?) AND (Address = ? OR ? IS NULL AND Add" & _
            "ress IS NULL) AND (BusName = ? OR ? IS NULL AND BusName IS NULL) AND (ClientType" & _
            " = ? OR ? IS NULL AND ClientType IS NULL) AND (DateOfBirth = ? OR ? IS NULL AND " & _
            "DateOfBirth IS NULL) AND (Email = ? OR ? IS NULL AND Email IS NULL) AND (Fax = ?" & _
            " OR ? IS NULL AND Fax IS NULL) AND (FirstName = ? OR ? IS NULL AND FirstName IS " & _
            "NULL) AND (Inital = ? OR ? IS NULL AND Inital IS NULL) AND (Male = ? OR ? IS NUL" & _
            "L AND Male IS NULL) AND ([Memo] = ? OR ? IS NULL AND [Memo] IS NULL) AND (Postco" & _
            "de = ? OR ? IS NULL AND Postcode IS NULL) AND (Surname = ? OR ? IS NULL AND Surn" & _
            "ame IS NULL) AND (Telephone = ? OR ? IS NULL AND Telephone IS NULL) AND (Title = " & _
            "? OR ? IS NULL AND Title IS NULL)"
        Me.OleDbCommandDeleteClient.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_ClientId", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "ClientId", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbCommandDeleteClient.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Address", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Address", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbCommandDeleteClient.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Address1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Address", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbCommandDeleteClient.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_BusName", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BusName", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbCommandDeleteClient.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_BusName1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BusName", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbCommandDeleteClient.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_ClientType", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ClientType", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbCommandDeleteClient.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_ClientType1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ClientType", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbCommandDeleteClient.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_DateOfBirth", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateOfBirth", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbCommandDeleteClient.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_DateOfBirth1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateOfBirth", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbCommandDeleteClient.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Email", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Email", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbCommandDeleteClient.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Email1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Email", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbCommandDeleteClient.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Fax", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Fax", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbCommandDeleteClient.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Fax1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Fax", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbCommandDeleteClient.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_FirstName", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "FirstName", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbCommandDeleteClient.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_FirstName1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "FirstName", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbCommandDeleteClient.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Inital", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Inital", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbCommandDeleteClient.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Inital1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Inital", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbCommandDeleteClient.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Male", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Male", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbCommandDeleteClient.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Male1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Male", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbCommandDeleteClient.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Memo", System.Data.OleDb.OleDbType.VarWChar, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Memo", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbCommandDeleteClient.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Memo1", System.Data.OleDb.OleDbType.VarWChar, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Memo", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbCommandDeleteClient.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Postcode", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Postcode", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbCommandDeleteClient.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Postcode1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Postcode", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbCommandDeleteClient.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Surname", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Surname", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbCommandDeleteClient.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Surname1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Surname", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbCommandDeleteClient.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Telephone", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Telephone", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbCommandDeleteClient.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Telephone1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Telephone", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbCommandDeleteClient.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Title", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Title", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbCommandDeleteClient.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Title1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Title", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbCommand5.CommandText = "DELETE FROM ClientData WHERE (ClientId = ?) AND (Address = ? OR ? IS NULL AND Add" & _
            "ress IS NULL) AND (BusCustomer = ? OR ? IS NULL AND BusCustomer IS NULL) AND (Bu" & _
            "sName = ? OR ? IS NULL AND BusName IS NULL) AND (BusSupplier = ? OR ? IS NULL AN" & _
            "D BusSupplier IS NULL) AND (ClientType = ? OR ? IS NULL AND ClientType IS NULL) " & _
            "AND (Contact = ? OR ? IS NULL AND Contact IS NULL) AND (DateOfBirth = ? OR ? IS " & _
            "NULL AND DateOfBirth IS NULL) AND (Director = ?) AND (Email = ? OR ? IS NULL AND" & _
            " Email IS NULL) AND (Fax = ? OR ? IS NULL AND Fax IS NULL) AND (Female = ? OR ? " & _
            "IS NULL AND Female IS NULL) AND (FirstName = ? OR ? IS NULL AND FirstName IS NUL" & _
            "L) AND (Inital = ? OR ? IS NULL AND Inital IS NULL) AND (Male = ? OR ? IS NULL A" & _
            "ND Male IS NULL) AND ([Memo] = ? OR ? IS NULL AND [Memo] IS NULL) AND (NINO = ? " & _
            "OR ? IS NULL AND NINO IS NULL) AND (Postcode = ? OR ? IS NULL AND Postcode IS NU" & _
            "LL) AND (Surname = ? OR ? IS NULL AND Surname IS NULL) AND (TaxCode = ? OR ? IS " & _
            "NULL AND TaxCode IS NULL) AND (TaxDistrict = ? OR ? IS NULL AND TaxDistrict IS NU" & _
            "LL) AND (TaxReference = ? OR ? IS NULL AND TaxReference IS NULL) AND (Telephone " & _
            "= ? OR ? IS NULL AND Telephone IS NULL) AND (Title = ? OR ? IS NULL AND Title IS " & _
            "NULL)"
        Me.OleDbCommand5.Connection = Me.OleDbConnection
        Me.OleDbCommand5.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_ClientId", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "ClientId", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbCommand5.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Address", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Address", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbCommand5.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Address1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Address", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbCommand5.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_BusCustomer", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BusCustomer", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbCommand5.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_BusCustomer1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BusCustomer", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbCommand5.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_BusName", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BusName", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbCommand5.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_BusName1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BusName", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbCommand5.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_BusSupplier", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BusSupplier", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbCommand5.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_BusSupplier1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BusSupplier", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbCommand5.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_ClientType", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ClientType", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbCommand5.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_ClientType1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ClientType", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbCommand5.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Contact", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Contact", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbCommand5.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Contact1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Contact", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbCommand5.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_DateOfBirth", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateOfBirth", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbCommand5.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_DateOfBirth1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateOfBirth", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbCommand5.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Director", System.Data.OleDb.OleDbType.[Boolean], 2, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Director", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbCommand5.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Email", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Email", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbCommand5.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Email1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Email", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbCommand5.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Fax", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Fax", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbCommand5.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Fax1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Fax", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbCommand5.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Female", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Female", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbCommand5.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Female1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Female", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbCommand5.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_FirstName", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "FirstName", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbCommand5.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_FirstName1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "FirstName", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbCommand5.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Inital", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Inital", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbCommand5.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Inital1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Inital", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbCommand5.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Male", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Male", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbCommand5.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Male1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Male", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbCommand5.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Memo", System.Data.OleDb.OleDbType.VarWChar, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Memo", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbCommand5.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Memo1", System.Data.OleDb.OleDbType.VarWChar, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Memo", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbCommand5.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_NINO", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "NINO", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbCommand5.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_NINO1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "NINO", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbCommand5.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Postcode", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Postcode", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbCommand5.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Postcode1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Postcode", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbCommand5.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Surname", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Surname", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbCommand5.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Surname1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Surname", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbCommand5.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_TaxCode", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TaxCode", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbCommand5.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_TaxCode1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TaxCode", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbCommand5.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_TaxDistrict", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TaxDistrict", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbCommand5.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_TaxDistrict1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TaxDistrict", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbCommand5.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_TaxReference", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TaxReference", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbCommand5.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_TaxReference1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TaxReference", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbCommand5.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Telephone", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Telephone", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbCommand5.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Telephone1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Telephone", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbCommand5.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Title", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Title", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbCommand5.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Title1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Title", System.Data.DataRowVersion.Original, Nothing))
        Me.daClientType.SelectCommand = Me.OleDbSelectClientType
        Me.daClientType.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "ClientType", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("ClientType", "ClientType"), New System.Data.Common.DataColumnMapping("ClientTypeId", "ClientTypeId")})})
        Me.OleDbSelectClientType.CommandText = "SELECT ClientType, ClientTypeId FROM ClientType"
        Me.OleDbSelectClientType.Connection = Me.OleDbConnection
        Me.AccessibleDescription = resources.GetString("$this.AccessibleDescription")
        Me.AccessibleName = resources.GetString("$this.AccessibleName")
        Me.AutoScaleBaseSize = CType(resources.GetObject("$this.AutoScaleBaseSize"), System.Drawing.Size)
        Me.AutoScroll = CType(resources.GetObject("$this.AutoScroll"), Boolean)
        Me.AutoScrollMargin = CType(resources.GetObject("$this.AutoScrollMargin"), System.Drawing.Size)
        Me.AutoScrollMinSize = CType(resources.GetObject("$this.AutoScrollMinSize"), System.Drawing.Size)
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = CType(resources.GetObject("$this.ClientSize"), System.Drawing.Size)
        Me.Controls.Add(Me.splitterClient)
        Me.Controls.Add(Me.tabClientData)
        Me.Controls.Add(Me.panelClients)
        Me.Controls.Add(Me.panelBtns)
        Me.Controls.Add(Me.statusClient)
        Me.Enabled = CType(resources.GetObject("$this.Enabled"), Boolean)
        Me.Font = CType(resources.GetObject("$this.Font"), System.Drawing.Font)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.ImeMode = CType(resources.GetObject("$this.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Location = CType(resources.GetObject("$this.Location"), System.Drawing.Point)
        Me.MaximizeBox = False
        Me.MaximumSize = CType(resources.GetObject("$this.MaximumSize"), System.Drawing.Size)
        Me.Menu = Me.mnuMain
        Me.MinimizeBox = False
        Me.MinimumSize = CType(resources.GetObject("$this.MinimumSize"), System.Drawing.Size)
        Me.Name = "frmClientData"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.ShowInTaskbar = False
        Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.Text = resources.GetString("$this.Text")
        Me.tabClientData.ResumeLayout(False)
        Me.tabPersonal.ResumeLayout(False)
        CType(Me.DsClientData1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.groupboxSex.ResumeLayout(False)
        Me.tabContact.ResumeLayout(False)
        Me.tabBusiness.ResumeLayout(False)
        Me.tabNotes.ResumeLayout(False)
        Me.tabProducts.ResumeLayout(False)
        Me.tabDepartments.ResumeLayout(False)
        Me.panelBtns.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.panelClients.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
