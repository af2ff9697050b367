Partial Public Class frmClientData
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart6()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmClientData))
        '
        'OleDbInsertCommand2
        '
        Me.OleDbInsertCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("TaxCode", System.Data.OleDb.OleDbType.VarWChar, 50, "TaxCode"))
        Me.OleDbInsertCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("TaxDistrict", System.Data.OleDb.OleDbType.VarWChar, 50, "TaxDistrict"))
        Me.OleDbInsertCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("TaxReference", System.Data.OleDb.OleDbType.VarWChar, 50, "TaxReference"))
        Me.OleDbInsertCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("AccountsOffice", System.Data.OleDb.OleDbType.VarWChar, 50, "AccountsOffice"))
        '
        'OleDbSelectCommand4
        '
        Me.OleDbSelectCommand4.CommandText = "SELECT Address, BusCustomer, BusName, BusSupplier, ClientId, ClientType, Contact," & _
        " DateOfBirth, Email, EmployerId, Fax, Female, FirstName, Inital, Male, [Memo], P" & _
        "ostcode, Surname, Telephone, Title, Director, PAYEReference, WorkNumber, NINO, P" & _
        "MWClientId, TaxCode, TaxDistrict, TaxReference, AccountsOffice FROM ClientData"
        Me.OleDbSelectCommand4.Connection = Me.OleDbConnection
        '
        'OleDbUpdateCommand4
        '
        Me.OleDbUpdateCommand4.CommandText = "UPDATE ClientData SET Address = ?, BusCustomer = ?, BusName = ?, BusSupplier = ?, " & _
        "ClientType = ?, Contact = ?, DateOfBirth = ?, Email = ?, EmployerId = ?, Fax = ?" & _
        ", Female = ?, FirstName = ?, Inital = ?, Male = ?, [Memo] = ?, Postcode = ?, Sur" & _
        "name = ?, Telephone = ?, Title = ?, Director = ?, PAYEReference = ?, WorkNumber " & _
        "= ?, NINO = ?, PMWClientId = ?, TaxCode = ?, TaxDistrict = ?, TaxReference = ?, " & _
        "AccountsOffice = ? WHERE (ClientId = ?) AND (AccountsOffice = ? OR ? IS NULL AND" & _
        " AccountsOffice IS NULL) AND (Address = ? OR ? IS NULL AND Address IS NULL) AND " & _
        "(BusCustomer = ? OR ? IS NULL AND BusCustomer IS NULL) AND (BusName = ? OR ? IS " & _
        "NULL AND BusName IS NULL) AND (BusSupplier = ? OR ? IS NULL AND BusSupplier IS N" & _
        "ULL) AND (ClientType = ? OR ? IS NULL AND ClientType IS NULL) AND (Contact = ? O" & _
        "R ? IS NULL AND Contact IS NULL) AND (DateOfBirth = ? OR ? IS NULL AND DateOfBir" & _
        "th IS NULL) AND (Director = ?) AND (Email = ? OR ? IS NULL AND Email IS NULL) AN" & _
        "D (Fax = ? OR ? IS NULL AND Fax IS NULL) AND (Female = ? OR ? IS NULL AND Female" & _
        " IS NULL) AND (FirstName = ? OR ? IS NULL AND FirstName IS NULL) AND (Inital = ?" & _
        " OR ? IS NULL AND Inital IS NULL) AND (Male = ? OR ? IS NULL AND Male IS NULL) A" & _
        "ND ([Memo] = ? OR ? IS NULL AND [Memo] IS NULL) AND (NINO = ? OR ? IS NULL AND N" & _
        "INO IS NULL) AND (PAYEReference = ? OR ? IS NULL AND PAYEReference IS NULL) AND " & _
        "(Postcode = ? OR ? IS NULL AND Postcode IS NULL) AND (Surname = ? OR ? IS NULL A" & _
        "ND Surname IS NULL) AND (TaxCode = ? OR ? IS NULL AND TaxCode IS NULL) AND (TaxD" & _
        "istrict = ? OR ? IS NULL AND TaxDistrict IS NULL) AND (TaxReference = ? OR ? IS " & _
        "NULL AND TaxReference IS NULL) AND (Telephone = ? OR ? IS NULL AND Telephone IS " & _
        "NULL) AND (Title = ? OR ? IS NULL AND Title IS NULL)"
        Me.OleDbUpdateCommand4.Connection = Me.OleDbConnection
        Me.OleDbUpdateCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("Address", System.Data.OleDb.OleDbType.VarWChar, 0, "Address"))
        Me.OleDbUpdateCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("BusCustomer", System.Data.OleDb.OleDbType.VarWChar, 50, "BusCustomer"))
        Me.OleDbUpdateCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("BusName", System.Data.OleDb.OleDbType.VarWChar, 50, "BusName"))
        Me.OleDbUpdateCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("BusSupplier", System.Data.OleDb.OleDbType.VarWChar, 50, "BusSupplier"))
        Me.OleDbUpdateCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("ClientType", System.Data.OleDb.OleDbType.VarWChar, 50, "ClientType"))
        Me.OleDbUpdateCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("Contact", System.Data.OleDb.OleDbType.VarWChar, 50, "Contact"))
        Me.OleDbUpdateCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("DateOfBirth", System.Data.OleDb.OleDbType.VarWChar, 50, "DateOfBirth"))
        Me.OleDbUpdateCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("Email", System.Data.OleDb.OleDbType.VarWChar, 50, "Email"))
        Me.OleDbUpdateCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("EmployerId", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "EmployerId", System.Data.DataRowVersion.Current, Nothing))
        Me.OleDbUpdateCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("Fax", System.Data.OleDb.OleDbType.VarWChar, 50, "Fax"))
        Me.OleDbUpdateCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("Female", System.Data.OleDb.OleDbType.VarWChar, 50, "Female"))
        Me.OleDbUpdateCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("FirstName", System.Data.OleDb.OleDbType.VarWChar, 50, "FirstName"))
        Me.OleDbUpdateCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("Inital", System.Data.OleDb.OleDbType.VarWChar, 50, "Inital"))
        Me.OleDbUpdateCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("Male", System.Data.OleDb.OleDbType.VarWChar, 50, "Male"))
        Me.OleDbUpdateCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("Memo", System.Data.OleDb.OleDbType.VarWChar, 0, "Memo"))
        Me.OleDbUpdateCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("Postcode", System.Data.OleDb.OleDbType.VarWChar, 50, "Postcode"))
        Me.OleDbUpdateCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("Surname", System.Data.OleDb.OleDbType.VarWChar, 50, "Surname"))
        Me.OleDbUpdateCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("Telephone", System.Data.OleDb.OleDbType.VarWChar, 50, "Telephone"))
        Me.OleDbUpdateCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("Title", System.Data.OleDb.OleDbType.VarWChar, 50, "Title"))
        Me.OleDbUpdateCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("Director", System.Data.OleDb.OleDbType.[Boolean], 2, "Director"))
        Me.OleDbUpdateCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("PAYEReference", System.Data.OleDb.OleDbType.VarWChar, 20, "PAYEReference"))
        Me.OleDbUpdateCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("WorkNumber", System.Data.OleDb.OleDbType.VarWChar, 50, "WorkNumber"))
        Me.OleDbUpdateCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("NINO", System.Data.OleDb.OleDbType.VarWChar, 50, "NINO"))
        Me.OleDbUpdateCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("PMWClientId", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "PMWClientId", System.Data.DataRowVersion.Current, Nothing))
        Me.OleDbUpdateCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("TaxCode", System.Data.OleDb.OleDbType.VarWChar, 50, "TaxCode"))
        Me.OleDbUpdateCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("TaxDistrict", System.Data.OleDb.OleDbType.VarWChar, 50, "TaxDistrict"))
        Me.OleDbUpdateCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("TaxReference", System.Data.OleDb.OleDbType.VarWChar, 50, "TaxReference"))
        Me.OleDbUpdateCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("AccountsOffice", System.Data.OleDb.OleDbType.VarWChar, 50, "AccountsOffice"))
        Me.OleDbUpdateCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_ClientId", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "ClientId", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_AccountsOffice", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AccountsOffice", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_AccountsOffice1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AccountsOffice", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Address", System.Data.OleDb.OleDbType.VarWChar, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Address", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Address1", System.Data.OleDb.OleDbType.VarWChar, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Address", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_BusCustomer", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BusCustomer", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_BusCustomer1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BusCustomer", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_BusName", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BusName", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_BusName1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BusName", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_BusSupplier", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BusSupplier", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_BusSupplier1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BusSupplier", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_ClientType", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ClientType", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_ClientType1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ClientType", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Contact", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Contact", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Contact1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Contact", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_DateOfBirth", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateOfBirth", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_DateOfBirth1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateOfBirth", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Director", System.Data.OleDb.OleDbType.[Boolean], 2, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Director", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Email", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Email", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Email1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Email", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Fax", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Fax", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Fax1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Fax", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Female", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Female", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Female1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Female", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_FirstName", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "FirstName", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_FirstName1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "FirstName", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Inital", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Inital", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Inital1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Inital", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Male", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Male", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Male1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Male", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Memo", System.Data.OleDb.OleDbType.VarWChar, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Memo", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Memo1", System.Data.OleDb.OleDbType.VarWChar, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Memo", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_NINO", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "NINO", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_NINO1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "NINO", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_PAYEReference", System.Data.OleDb.OleDbType.VarWChar, 20, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PAYEReference", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_PAYEReference1", System.Data.OleDb.OleDbType.VarWChar, 20, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PAYEReference", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Postcode", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Postcode", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Postcode1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Postcode", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Surname", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Surname", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Surname1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Surname", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_TaxCode", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TaxCode", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_TaxCode1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TaxCode", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_TaxDistrict", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TaxDistrict", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_TaxDistrict1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TaxDistrict", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_TaxReference", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TaxReference", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_TaxReference1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TaxReference", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Telephone", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Telephone", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Telephone1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Telephone", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Title", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Title", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Title1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Title", System.Data.DataRowVersion.Original, Nothing))
        '
        'OleDbDeleteClient
        '
        Me.OleDbDeleteClient.CommandText = "DELETE FROM ClientData WHERE (ClientId = ?) AND (Address = ? OR ? IS NULL AND Add" & _
        "ress IS NULL) AND (BusName = ? OR ? IS NULL AND BusName IS NULL) AND (ClientType" & _
        " = ? OR ? IS NULL AND ClientType IS NULL) AND (DateOfBirth = ? OR ? IS NULL AND " & _
        "DateOfBirth IS NULL) AND (Email = ? OR ? IS NULL AND Email IS NULL) AND (Fax = ?" & _
        " OR ? IS NULL AND Fax IS NULL) AND (FirstName = ? OR ? IS NULL AND FirstName IS " & _
        "NULL) AND (Inital = ? OR ? IS NULL AND Inital IS NULL) AND (Male = ? OR ? IS NUL" & _
        "L AND Male IS NULL) AND ([Memo] = ? OR ? IS NULL AND [Memo] IS NULL) AND (Postco" & _
        "de = ? OR ? IS NULL AND Postcode IS NULL) AND (Surname = ? OR ? IS NULL AND Surn" & _
        "ame IS NULL) AND (Telephone = ? OR ? IS NULL AND Telephone IS NULL) AND (Title =" & _
        " ? OR ? IS NULL AND Title IS NULL)"
        Me.OleDbDeleteClient.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_ClientId", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "ClientId", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteClient.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Address", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Address", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteClient.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Address1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Address", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteClient.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_BusName", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BusName", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteClient.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_BusName1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BusName", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteClient.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_ClientType", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ClientType", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteClient.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_ClientType1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ClientType", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteClient.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_DateOfBirth", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateOfBirth", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteClient.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_DateOfBirth1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateOfBirth", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteClient.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Email", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Email", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteClient.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Email1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Email", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteClient.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Fax", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Fax", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteClient.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Fax1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Fax", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteClient.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_FirstName", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "FirstName", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteClient.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_FirstName1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "FirstName", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteClient.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Inital", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Inital", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteClient.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Inital1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Inital", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteClient.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Male", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Male", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteClient.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Male1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Male", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteClient.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Memo", System.Data.OleDb.OleDbType.VarWChar, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Memo", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteClient.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Memo1", System.Data.OleDb.OleDbType.VarWChar, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Memo", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteClient.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Postcode", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Postcode", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteClient.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Postcode1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Postcode", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteClient.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Surname", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Surname", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteClient.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Surname1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Surname", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteClient.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Telephone", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Telephone", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteClient.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Telephone1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Telephone", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteClient.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Title", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Title", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteClient.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Title1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Title", System.Data.DataRowVersion.Original, Nothing))
        '
        'OleDbInsertClient
        '
        Me.OleDbInsertClient.CommandText = "INSERT INTO ClientData(Address, BusName, ClientType, DateOfBirth, Email, Fax, Fir" & _
        "stName, Inital, Male, [Memo], Postcode, Surname, Telephone, Title) VALUES (?, ?, " & _
        "?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?)"
        Me.OleDbInsertClient.Parameters.Add(New System.Data.OleDb.OleDbParameter("Address", System.Data.OleDb.OleDbType.VarWChar, 50, "Address"))
        Me.OleDbInsertClient.Parameters.Add(New System.Data.OleDb.OleDbParameter("BusName", System.Data.OleDb.OleDbType.VarWChar, 50, "BusName"))
        Me.OleDbInsertClient.Parameters.Add(New System.Data.OleDb.OleDbParameter("ClientType", System.Data.OleDb.OleDbType.VarWChar, 50, "ClientType"))
        Me.OleDbInsertClient.Parameters.Add(New System.Data.OleDb.OleDbParameter("DateOfBirth", System.Data.OleDb.OleDbType.VarWChar, 50, "DateOfBirth"))
        Me.OleDbInsertClient.Parameters.Add(New System.Data.OleDb.OleDbParameter("Email", System.Data.OleDb.OleDbType.VarWChar, 50, "Email"))
        Me.OleDbInsertClient.Parameters.Add(New System.Data.OleDb.OleDbParameter("Fax", System.Data.OleDb.OleDbType.VarWChar, 50, "Fax"))
        Me.OleDbInsertClient.Parameters.Add(New System.Data.OleDb.OleDbParameter("FirstName", System.Data.OleDb.OleDbType.VarWChar, 50, "FirstName"))
        Me.OleDbInsertClient.Parameters.Add(New System.Data.OleDb.OleDbParameter("Inital", System.Data.OleDb.OleDbType.VarWChar, 50, "Inital"))
        Me.OleDbInsertClient.Parameters.Add(New System.Data.OleDb.OleDbParameter("Male", System.Data.OleDb.OleDbType.VarWChar, 50, "Male"))
        Me.OleDbInsertClient.Parameters.Add(New System.Data.OleDb.OleDbParameter("Memo", System.Data.OleDb.OleDbType.VarWChar, 0, "Memo"))
        Me.OleDbInsertClient.Parameters.Add(New System.Data.OleDb.OleDbParameter("Postcode", System.Data.OleDb.OleDbType.VarWChar, 50, "Postcode"))
        Me.OleDbInsertClient.Parameters.Add(New System.Data.OleDb.OleDbParameter("Surname", System.Data.OleDb.OleDbType.VarWChar, 50, "Surname"))
        Me.OleDbInsertClient.Parameters.Add(New System.Data.OleDb.OleDbParameter("Telephone", System.Data.OleDb.OleDbType.VarWChar, 50, "Telephone"))
        Me.OleDbInsertClient.Parameters.Add(New System.Data.OleDb.OleDbParameter("Title", System.Data.OleDb.OleDbType.VarWChar, 50, "Title"))
        '
        'OleDbSelectClient
        '
        Me.OleDbSelectClient.CommandText = "SELECT ClientData.* FROM ClientData"
        '
        'OleDbUpdateClient
        '
        Me.OleDbUpdateClient.CommandText = "UPDATE ClientData SET Address = ?, BusName = ?, ClientType = ?, DateOfBirth = ?, " & _
        "Email = ?, Fax = ?, FirstName = ?, Inital = ?, Male = ?, [Memo] = ?, Postcode = ?" & _
        ", Surname = ?, Telephone = ?, Title = ? WHERE (ClientId = ?) AND (Address = ? OR" & _
        " ? IS NULL AND Address IS NULL) AND (BusName = ? OR ? IS NULL AND BusName IS NUL" & _
        "L) AND (ClientType = ? OR ? IS NULL AND ClientType IS NULL) AND (DateOfBirth = ?" & _
        " OR ? IS NULL AND DateOfBirth IS NULL) AND (Email = ? OR ? IS NULL AND Email IS " & _
        "NULL) AND (Fax = ? OR ? IS NULL AND Fax IS NULL) AND (FirstName = ? OR ? IS NULL" & _
        " AND FirstName IS NULL) AND (Inital = ? OR ? IS NULL AND Inital IS NULL) AND (Ma" & _
        "le = ? OR ? IS NULL AND Male IS NULL) AND ([Memo] = ? OR ? IS NULL AND [Memo] IS" & _
        " NULL) AND (Postcode = ? OR ? IS NULL AND Postcode IS NULL) AND (Surname = ? OR " & _
        "? IS NULL AND Surname IS NULL) AND (Telephone = ? OR ? IS NULL AND Telephone IS " & _
        "NULL) AND (Title = ? OR ? IS NULL AND Title IS NULL)"
        Me.OleDbUpdateClient.Parameters.Add(New System.Data.OleDb.OleDbParameter("Address", System.Data.OleDb.OleDbType.VarWChar, 50, "Address"))
        Me.OleDbUpdateClient.Parameters.Add(New System.Data.OleDb.OleDbParameter("BusName", System.Data.OleDb.OleDbType.VarWChar, 50, "BusName"))
        Me.OleDbUpdateClient.Parameters.Add(New System.Data.OleDb.OleDbParameter("ClientType", System.Data.OleDb.OleDbType.VarWChar, 50, "ClientType"))
        Me.OleDbUpdateClient.Parameters.Add(New System.Data.OleDb.OleDbParameter("DateOfBirth", System.Data.OleDb.OleDbType.VarWChar, 50, "DateOfBirth"))
        Me.OleDbUpdateClient.Parameters.Add(New System.Data.OleDb.OleDbParameter("Email", System.Data.OleDb.OleDbType.VarWChar, 50, "Email"))
        Me.OleDbUpdateClient.Parameters.Add(New System.Data.OleDb.OleDbParameter("Fax", System.Data.OleDb.OleDbType.VarWChar, 50, "Fax"))
        Me.OleDbUpdateClient.Parameters.Add(New System.Data.OleDb.OleDbParameter("FirstName", System.Data.OleDb.OleDbType.VarWChar, 50, "FirstName"))
        Me.OleDbUpdateClient.Parameters.Add(New System.Data.OleDb.OleDbParameter("Inital", System.Data.OleDb.OleDbType.VarWChar, 50, "Inital"))
        Me.OleDbUpdateClient.Parameters.Add(New System.Data.OleDb.OleDbParameter("Male", System.Data.OleDb.OleDbType.VarWChar, 50, "Male"))
        Me.OleDbUpdateClient.Parameters.Add(New System.Data.OleDb.OleDbParameter("Memo", System.Data.OleDb.OleDbType.VarWChar, 0, "Memo"))
        Me.OleDbUpdateClient.Parameters.Add(New System.Data.OleDb.OleDbParameter("Postcode", System.Data.OleDb.OleDbType.VarWChar, 50, "Postcode"))
        Me.OleDbUpdateClient.Parameters.Add(New System.Data.OleDb.OleDbParameter("Surname", System.Data.OleDb.OleDbType.VarWChar, 50, "Surname"))
        Me.OleDbUpdateClient.Parameters.Add(New System.Data.OleDb.OleDbParameter("Telephone", System.Data.OleDb.OleDbType.VarWChar, 50, "Telephone"))
        Me.OleDbUpdateClient.Parameters.Add(New System.Data.OleDb.OleDbParameter("Title", System.Data.OleDb.OleDbType.VarWChar, 50, "Title"))
        Me.OleDbUpdateClient.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_ClientId", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "ClientId", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateClient.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Address", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Address", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateClient.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Address1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Address", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateClient.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_BusName", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BusName", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateClient.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_BusName1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BusName", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateClient.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_ClientType", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ClientType", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateClient.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_ClientType1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ClientType", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateClient.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_DateOfBirth", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateOfBirth", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateClient.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_DateOfBirth1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateOfBirth", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateClient.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Email", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Email", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateClient.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Email1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Email", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateClient.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Fax", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Fax", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateClient.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Fax1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Fax", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateClient.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_FirstName", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "FirstName", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateClient.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_FirstName1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "FirstName", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateClient.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Inital", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Inital", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateClient.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Inital1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Inital", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateClient.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Male", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Male", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateClient.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Male1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Male", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateClient.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Memo", System.Data.OleDb.OleDbType.VarWChar, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Memo", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateClient.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Memo1", System.Data.OleDb.OleDbType.VarWChar, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Memo", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateClient.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Postcode", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Postcode", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateClient.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Postcode1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Postcode", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateClient.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Surname", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Surname", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateClient.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Surname1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Surname", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateClient.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Telephone", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Telephone", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateClient.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Telephone1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Telephone", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateClient.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Title", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Title", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateClient.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Title1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Title", System.Data.DataRowVersion.Original, Nothing))
        '
        'panelClients
        '
        Me.panelClients.AccessibleDescription = resources.GetString("panelClients.AccessibleDescription")
        Me.panelClients.AccessibleName = resources.GetString("panelClients.AccessibleName")
        Me.panelClients.Anchor = CType(resources.GetObject("panelClients.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.panelClients.AutoScroll = CType(resources.GetObject("panelClients.AutoScroll"), Boolean)
        Me.panelClients.AutoScrollMargin = CType(resources.GetObject("panelClients.AutoScrollMargin"), System.Drawing.Size)
        Me.panelClients.AutoScrollMinSize = CType(resources.GetObject("panelClients.AutoScrollMinSize"), System.Drawing.Size)
        Me.panelClients.BackgroundImage = CType(resources.GetObject("panelClients.BackgroundImage"), System.Drawing.Image)
        Me.panelClients.Controls.Add(Me.tvClient)
        Me.panelClients.Controls.Add(Me.comboClientSelect)
        Me.panelClients.Dock = CType(resources.GetObject("panelClients.Dock"), System.Windows.Forms.DockStyle)
        Me.panelClients.Enabled = CType(resources.GetObject("panelClients.Enabled"), Boolean)
        Me.panelClients.Font = CType(resources.GetObject("panelClients.Font"), System.Drawing.Font)
        Me.panelClients.ImeMode = CType(resources.GetObject("panelClients.ImeMode"), System.Windows.Forms.ImeMode)
        Me.panelClients.Location = CType(resources.GetObject("panelClients.Location"), System.Drawing.Point)
        Me.panelClients.Name = "panelClients"
        Me.panelClients.RightToLeft = CType(resources.GetObject("panelClients.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.panelClients.Size = CType(resources.GetObject("panelClients.Size"), System.Drawing.Size)
        Me.panelClients.TabIndex = CType(resources.GetObject("panelClients.TabIndex"), Integer)
        Me.panelClients.Text = resources.GetString("panelClients.Text")
        Me.panelClients.Visible = CType(resources.GetObject("panelClients.Visible"), Boolean)
        '
        'tvClient
        '
        Me.tvClient.AccessibleDescription = resources.GetString("tvClient.AccessibleDescription")
        Me.tvClient.AccessibleName = resources.GetString("tvClient.AccessibleName")
        Me.tvClient.Anchor = CType(resources.GetObject("tvClient.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.tvClient.BackgroundImage = CType(resources.GetObject("tvClient.BackgroundImage"), System.Drawing.Image)
        Me.tvClient.ContextMenu = Me.menuTreeView
        Me.tvClient.Dock = CType(resources.GetObject("tvClient.Dock"), System.Windows.Forms.DockStyle)
        Me.tvClient.Enabled = CType(resources.GetObject("tvClient.Enabled"), Boolean)
        Me.tvClient.Font = CType(resources.GetObject("tvClient.Font"), System.Drawing.Font)
        Me.tvClient.HideSelection = False
        Me.tvClient.ImageIndex = CType(resources.GetObject("tvClient.ImageIndex"), Integer)
        Me.tvClient.ImeMode = CType(resources.GetObject("tvClient.ImeMode"), System.Windows.Forms.ImeMode)
        Me.tvClient.Indent = CType(resources.GetObject("tvClient.Indent"), Integer)
        Me.tvClient.ItemHeight = CType(resources.GetObject("tvClient.ItemHeight"), Integer)
        Me.tvClient.Location = CType(resources.GetObject("tvClient.Location"), System.Drawing.Point)
        Me.tvClient.Name = "tvClient"
        Me.tvClient.RightToLeft = CType(resources.GetObject("tvClient.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.tvClient.SelectedImageIndex = CType(resources.GetObject("tvClient.SelectedImageIndex"), Integer)
        Me.tvClient.Size = CType(resources.GetObject("tvClient.Size"), System.Drawing.Size)
        Me.tvClient.Sorted = True
        Me.tvClient.TabIndex = CType(resources.GetObject("tvClient.TabIndex"), Integer)
        Me.tvClient.Text = resources.GetString("tvClient.Text")
        Me.tvClient.Visible = CType(resources.GetObject("tvClient.Visible"), Boolean)
        '
        'comboClientSelect
        '
        Me.comboClientSelect.AccessibleDescription = resources.GetString("comboClientSelect.AccessibleDescription")
        Me.comboClientSelect.AccessibleName = resources.GetString("comboClientSelect.AccessibleName")
        Me.comboClientSelect.Anchor = CType(resources.GetObject("comboClientSelect.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.comboClientSelect.BackgroundImage = CType(resources.GetObject("comboClientSelect.BackgroundImage"), System.Drawing.Image)
        Me.comboClientSelect.Dock = CType(resources.GetObject("comboClientSelect.Dock"), System.Windows.Forms.DockStyle)
        Me.comboClientSelect.Enabled = CType(resources.GetObject("comboClientSelect.Enabled"), Boolean)
        Me.comboClientSelect.Font = CType(resources.GetObject("comboClientSelect.Font"), System.Drawing.Font)
        Me.comboClientSelect.ImeMode = CType(resources.GetObject("comboClientSelect.ImeMode"), System.Windows.Forms.ImeMode)
        Me.comboClientSelect.IntegralHeight = CType(resources.GetObject("comboClientSelect.IntegralHeight"), Boolean)
        Me.comboClientSelect.ItemHeight = CType(resources.GetObject("comboClientSelect.ItemHeight"), Integer)
        Me.comboClientSelect.Location = CType(resources.GetObject("comboClientSelect.Location"), System.Drawing.Point)
        Me.comboClientSelect.MaxDropDownItems = CType(resources.GetObject("comboClientSelect.MaxDropDownItems"), Integer)
        Me.comboClientSelect.MaxLength = CType(resources.GetObject("comboClientSelect.MaxLength"), Integer)
        Me.comboClientSelect.Name = "comboClientSelect"
        Me.comboClientSelect.RightToLeft = CType(resources.GetObject("comboClientSelect.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.comboClientSelect.Size = CType(resources.GetObject("comboClientSelect.Size"), System.Drawing.Size)
        Me.comboClientSelect.TabIndex = CType(resources.GetObject("comboClientSelect.TabIndex"), Integer)
        Me.comboClientSelect.Text = resources.GetString("comboClientSelect.Text")
        Me.comboClientSelect.Visible = CType(resources.GetObject("comboClientSelect.Visible"), Boolean)
        '
        'daDepartments
        '
        Me.daDepartments.DeleteCommand = Me.OleDbDeleteCommand4
        Me.daDepartments.InsertCommand = Me.OleDbInsertCommand4
        Me.daDepartments.SelectCommand = Me.OleDbSelectCommand1
        Me.daDepartments.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "Departments", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("DepartmentId", "DepartmentId"), New System.Data.Common.DataColumnMapping("DepartmentName", "DepartmentName"), New System.Data.Common.DataColumnMapping("EmployerId", "EmployerId"), New System.Data.Common.DataColumnMapping("PMWId", "PMWId")})})
        Me.daDepartments.UpdateCommand = Me.OleDbUpdateCommand3
        '
        'OleDbDeleteCommand4
        '
        Me.OleDbDeleteCommand4.CommandText = "DELETE FROM Departments WHERE (DepartmentId = ?) AND (DepartmentName = ? OR ? IS " & _
        "NULL AND DepartmentName IS NULL)"
        Me.OleDbDeleteCommand4.Connection = Me.OleDbConnection
        Me.OleDbDeleteCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_DepartmentId", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "DepartmentId", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_DepartmentName", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DepartmentName", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_DepartmentName1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DepartmentName", System.Data.DataRowVersion.Original, Nothing))
        '
        'OleDbInsertCommand4
        '
        Me.OleDbInsertCommand4.CommandText = "INSERT INTO Departments(DepartmentName, EmployerId, PMWId) VALUES (?, ?, ?)"
        Me.OleDbInsertCommand4.Connection = Me.OleDbConnection
        Me.OleDbInsertCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("DepartmentName", System.Data.OleDb.OleDbType.VarWChar, 50, "DepartmentName"))
        Me.OleDbInsertCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("EmployerId", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "EmployerId", System.Data.DataRowVersion.Current, Nothing))
        Me.OleDbInsertCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("PMWId", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "PMWId", System.Data.DataRowVersion.Current, Nothing))
        '
        'OleDbSelectCommand1
        '
        Me.OleDbSelectCommand1.CommandText = "SELECT DepartmentId, DepartmentName, EmployerId, PMWId FROM Departments WHERE (Emp" & _
        "loyerId = ?)"
        Me.OleDbSelectCommand1.Connection = Me.OleDbConnection
        Me.OleDbSelectCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("EmployerId", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "EmployerId", System.Data.DataRowVersion.Current, Nothing))
        '
        'OleDbUpdateCommand3
        '
        Me.OleDbUpdateCommand3.CommandText = "UPDATE Departments SET DepartmentName = ?, EmployerId = ?, PMWId = ? WHERE (Depart" & _
        "mentId = ?) AND (DepartmentName = ? OR ? IS NULL AND DepartmentName IS NULL)"
        Me.OleDbUpdateCommand3.Connection = Me.OleDbConnection
        Me.OleDbUpdateCommand3.Parameters.Add(New System.Data.OleDb.OleDbParameter("DepartmentName", System.Data.OleDb.OleDbType.VarWChar, 50, "DepartmentName"))
        Me.OleDbUpdateCommand3.Parameters.Add(New System.Data.OleDb.OleDbParameter("EmployerId", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "EmployerId", System.Data.DataRowVersion.Current, Nothing))
        Me.OleDbUpdateCommand3.Parameters.Add(New System.Data.OleDb.OleDbParameter("PMWId", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "PMWId", System.Data.DataRowVersion.Current, Nothing))
        Me.OleDbUpdateCommand3.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_DepartmentId", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "DepartmentId", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand3.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_DepartmentName", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DepartmentName", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand3.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_DepartmentName1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DepartmentName", System.Data.DataRowVersion.Original, Nothing))
        '
        'daClientDepartments
        '
        Me.daClientDepartments.DeleteCommand = Me.OleDbDeleteCommand1
        Me.daClientDepartments.InsertCommand = Me.OleDbInsertCommand1
        Me.daClientDepartments.SelectCommand = Me.OleDbSelectCommand2
        Me.daClientDepartments.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "ClientDepartments", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("ClientId", "ClientId"), New System.Data.Common.DataColumnMapping("DepartmentId", "DepartmentId")})})
        Me.daClientDepartments.UpdateCommand = Me.OleDbUpdateCommand1
        '
        'OleDbDeleteCommand1
        '
        Me.OleDbDeleteCommand1.CommandText = "DELETE FROM ClientDepartments WHERE (ClientId = ?) AND (DepartmentId = ?)"
        Me.OleDbDeleteCommand1.Connection = Me.OleDbConnection
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_ClientId", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "ClientId", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_DepartmentId", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "DepartmentId", System.Data.DataRowVersion.Original, Nothing))
        '
        'OleDbInsertCommand1
        '
        Me.OleDbInsertCommand1.CommandText = "INSERT INTO ClientDepartments(ClientId, DepartmentId) VALUES (?, ?)"
        Me.OleDbInsertCommand1.Connection = Me.OleDbConnection
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("ClientId", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "ClientId", System.Data.DataRowVersion.Current, Nothing))

    End Sub

End Class
