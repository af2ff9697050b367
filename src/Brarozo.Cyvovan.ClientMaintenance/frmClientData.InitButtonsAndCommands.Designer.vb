Partial Public Class frmClientData
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart5()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmClientData))
        Me.labelDepartments.Size = CType(resources.GetObject("labelDepartments.Size"), System.Drawing.Size)
        Me.labelDepartments.TabIndex = CType(resources.GetObject("labelDepartments.TabIndex"), Integer)
        Me.labelDepartments.Text = resources.GetString("labelDepartments.Text")
        Me.labelDepartments.TextAlign = CType(resources.GetObject("labelDepartments.TextAlign"), System.Drawing.ContentAlignment)
        Me.labelDepartments.Visible = CType(resources.GetObject("labelDepartments.Visible"), Boolean)
        Me.splitterClient.AccessibleDescription = resources.GetString("splitterClient.AccessibleDescription")
        Me.splitterClient.AccessibleName = resources.GetString("splitterClient.AccessibleName")
        Me.splitterClient.Anchor = CType(resources.GetObject("splitterClient.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.splitterClient.BackgroundImage = CType(resources.GetObject("splitterClient.BackgroundImage"), System.Drawing.Image)
        Me.splitterClient.Dock = CType(resources.GetObject("splitterClient.Dock"), System.Windows.Forms.DockStyle)
        Me.splitterClient.Enabled = CType(resources.GetObject("splitterClient.Enabled"), Boolean)
        Me.splitterClient.Font = CType(resources.GetObject("splitterClient.Font"), System.Drawing.Font)
        Me.splitterClient.ImeMode = CType(resources.GetObject("splitterClient.ImeMode"), System.Windows.Forms.ImeMode)
        Me.splitterClient.Location = CType(resources.GetObject("splitterClient.Location"), System.Drawing.Point)
        Me.splitterClient.MinExtra = CType(resources.GetObject("splitterClient.MinExtra"), Integer)
        Me.splitterClient.MinSize = CType(resources.GetObject("splitterClient.MinSize"), Integer)
        Me.splitterClient.Name = "splitterClient"
        Me.splitterClient.RightToLeft = CType(resources.GetObject("splitterClient.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.splitterClient.Size = CType(resources.GetObject("splitterClient.Size"), System.Drawing.Size)
        Me.splitterClient.TabIndex = CType(resources.GetObject("splitterClient.TabIndex"), Integer)
        Me.splitterClient.TabStop = False
        Me.splitterClient.Visible = CType(resources.GetObject("splitterClient.Visible"), Boolean)
        Me.panelBtns.AccessibleDescription = resources.GetString("panelBtns.AccessibleDescription")
        Me.panelBtns.AccessibleName = resources.GetString("panelBtns.AccessibleName")
        Me.panelBtns.Anchor = CType(resources.GetObject("panelBtns.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.panelBtns.AutoScroll = CType(resources.GetObject("panelBtns.AutoScroll"), Boolean)
        Me.panelBtns.AutoScrollMargin = CType(resources.GetObject("panelBtns.AutoScrollMargin"), System.Drawing.Size)
        Me.panelBtns.AutoScrollMinSize = CType(resources.GetObject("panelBtns.AutoScrollMinSize"), System.Drawing.Size)
        Me.panelBtns.BackgroundImage = CType(resources.GetObject("panelBtns.BackgroundImage"), System.Drawing.Image)
        Me.panelBtns.Controls.Add(Me.GroupBox1)
        Me.panelBtns.Controls.Add(Me.btnApply)
        Me.panelBtns.Controls.Add(Me.btnDelete)
        Me.panelBtns.Controls.Add(Me.btnCancel)
        Me.panelBtns.Controls.Add(Me.btnAccept)
        Me.panelBtns.Controls.Add(Me.btnAdd)
        Me.panelBtns.Dock = CType(resources.GetObject("panelBtns.Dock"), System.Windows.Forms.DockStyle)
        Me.panelBtns.Enabled = CType(resources.GetObject("panelBtns.Enabled"), Boolean)
        Me.panelBtns.Font = CType(resources.GetObject("panelBtns.Font"), System.Drawing.Font)
        Me.panelBtns.ImeMode = CType(resources.GetObject("panelBtns.ImeMode"), System.Windows.Forms.ImeMode)
        Me.panelBtns.Location = CType(resources.GetObject("panelBtns.Location"), System.Drawing.Point)
        Me.panelBtns.Name = "panelBtns"
        Me.panelBtns.RightToLeft = CType(resources.GetObject("panelBtns.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.panelBtns.Size = CType(resources.GetObject("panelBtns.Size"), System.Drawing.Size)
        Me.panelBtns.TabIndex = CType(resources.GetObject("panelBtns.TabIndex"), Integer)
        Me.panelBtns.Text = resources.GetString("panelBtns.Text")
        Me.panelBtns.Visible = CType(resources.GetObject("panelBtns.Visible"), Boolean)
        Me.GroupBox1.AccessibleDescription = resources.GetString("GroupBox1.AccessibleDescription")
        Me.GroupBox1.AccessibleName = resources.GetString("GroupBox1.AccessibleName")
        Me.GroupBox1.Anchor = CType(resources.GetObject("GroupBox1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.BackgroundImage = CType(resources.GetObject("GroupBox1.BackgroundImage"), System.Drawing.Image)
        Me.GroupBox1.Controls.Add(Me.btnRefreshPAYEdata)
        Me.GroupBox1.Controls.Add(Me.btnGetPAYEdata)
        Me.GroupBox1.Controls.Add(Me.PictureBox1)
        Me.GroupBox1.Dock = CType(resources.GetObject("GroupBox1.Dock"), System.Windows.Forms.DockStyle)
        Me.GroupBox1.Enabled = CType(resources.GetObject("GroupBox1.Enabled"), Boolean)
        Me.GroupBox1.Font = CType(resources.GetObject("GroupBox1.Font"), System.Drawing.Font)
        Me.GroupBox1.ImeMode = CType(resources.GetObject("GroupBox1.ImeMode"), System.Windows.Forms.ImeMode)
        Me.GroupBox1.Location = CType(resources.GetObject("GroupBox1.Location"), System.Drawing.Point)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.RightToLeft = CType(resources.GetObject("GroupBox1.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.GroupBox1.Size = CType(resources.GetObject("GroupBox1.Size"), System.Drawing.Size)
        Me.GroupBox1.TabIndex = CType(resources.GetObject("GroupBox1.TabIndex"), Integer)
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = resources.GetString("GroupBox1.Text")
        Me.GroupBox1.Visible = CType(resources.GetObject("GroupBox1.Visible"), Boolean)
        Me.btnRefreshPAYEdata.AccessibleDescription = resources.GetString("btnRefreshPAYEdata.AccessibleDescription")
        Me.btnRefreshPAYEdata.AccessibleName = resources.GetString("btnRefreshPAYEdata.AccessibleName")
        Me.btnRefreshPAYEdata.Anchor = CType(resources.GetObject("btnRefreshPAYEdata.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btnRefreshPAYEdata.BackgroundImage = CType(resources.GetObject("btnRefreshPAYEdata.BackgroundImage"), System.Drawing.Image)
        Me.btnRefreshPAYEdata.Dock = CType(resources.GetObject("btnRefreshPAYEdata.Dock"), System.Windows.Forms.DockStyle)
        Me.btnRefreshPAYEdata.Enabled = CType(resources.GetObject("btnRefreshPAYEdata.Enabled"), Boolean)
        Me.btnRefreshPAYEdata.FlatStyle = CType(resources.GetObject("btnRefreshPAYEdata.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btnRefreshPAYEdata.Font = CType(resources.GetObject("btnRefreshPAYEdata.Font"), System.Drawing.Font)
        Me.btnRefreshPAYEdata.Image = CType(resources.GetObject("btnRefreshPAYEdata.Image"), System.Drawing.Image)
        Me.btnRefreshPAYEdata.ImageAlign = CType(resources.GetObject("btnRefreshPAYEdata.ImageAlign"), System.Drawing.ContentAlignment)
        Me.btnRefreshPAYEdata.ImageIndex = CType(resources.GetObject("btnRefreshPAYEdata.ImageIndex"), Integer)
        Me.btnRefreshPAYEdata.ImeMode = CType(resources.GetObject("btnRefreshPAYEdata.ImeMode"), System.Windows.Forms.ImeMode)
        Me.btnRefreshPAYEdata.Location = CType(resources.GetObject("btnRefreshPAYEdata.Location"), System.Drawing.Point)
        Me.btnRefreshPAYEdata.Name = "btnRefreshPAYEdata"
        Me.btnRefreshPAYEdata.RightToLeft = CType(resources.GetObject("btnRefreshPAYEdata.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.btnRefreshPAYEdata.Size = CType(resources.GetObject("btnRefreshPAYEdata.Size"), System.Drawing.Size)
        Me.btnRefreshPAYEdata.TabIndex = CType(resources.GetObject("btnRefreshPAYEdata.TabIndex"), Integer)
        Me.btnRefreshPAYEdata.Text = resources.GetString("btnRefreshPAYEdata.Text")
        Me.btnRefreshPAYEdata.TextAlign = CType(resources.GetObject("btnRefreshPAYEdata.TextAlign"), System.Drawing.ContentAlignment)
        Me.btnRefreshPAYEdata.Visible = CType(resources.GetObject("btnRefreshPAYEdata.Visible"), Boolean)
        Me.btnGetPAYEdata.AccessibleDescription = resources.GetString("btnGetPAYEdata.AccessibleDescription")
        Me.btnGetPAYEdata.AccessibleName = resources.GetString("btnGetPAYEdata.AccessibleName")
        Me.btnGetPAYEdata.Anchor = CType(resources.GetObject("btnGetPAYEdata.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btnGetPAYEdata.BackgroundImage = CType(resources.GetObject("btnGetPAYEdata.BackgroundImage"), System.Drawing.Image)
        Me.btnGetPAYEdata.Dock = CType(resources.GetObject("btnGetPAYEdata.Dock"), System.Windows.Forms.DockStyle)
        Me.btnGetPAYEdata.Enabled = CType(resources.GetObject("btnGetPAYEdata.Enabled"), Boolean)
        Me.btnGetPAYEdata.FlatStyle = CType(resources.GetObject("btnGetPAYEdata.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btnGetPAYEdata.Font = CType(resources.GetObject("btnGetPAYEdata.Font"), System.Drawing.Font)
        Me.btnGetPAYEdata.Image = CType(resources.GetObject("btnGetPAYEdata.Image"), System.Drawing.Image)
        Me.btnGetPAYEdata.ImageAlign = CType(resources.GetObject("btnGetPAYEdata.ImageAlign"), System.Drawing.ContentAlignment)
        Me.btnGetPAYEdata.ImageIndex = CType(resources.GetObject("btnGetPAYEdata.ImageIndex"), Integer)
        Me.btnGetPAYEdata.ImeMode = CType(resources.GetObject("btnGetPAYEdata.ImeMode"), System.Windows.Forms.ImeMode)
        Me.btnGetPAYEdata.Location = CType(resources.GetObject("btnGetPAYEdata.Location"), System.Drawing.Point)
        Me.btnGetPAYEdata.Name = "btnGetPAYEdata"
        Me.btnGetPAYEdata.RightToLeft = CType(resources.GetObject("btnGetPAYEdata.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.btnGetPAYEdata.Size = CType(resources.GetObject("btnGetPAYEdata.Size"), System.Drawing.Size)
        Me.btnGetPAYEdata.TabIndex = CType(resources.GetObject("btnGetPAYEdata.TabIndex"), Integer)
        Me.btnGetPAYEdata.Text = resources.GetString("btnGetPAYEdata.Text")
        Me.btnGetPAYEdata.TextAlign = CType(resources.GetObject("btnGetPAYEdata.TextAlign"), System.Drawing.ContentAlignment)
        Me.btnGetPAYEdata.Visible = CType(resources.GetObject("btnGetPAYEdata.Visible"), Boolean)
        Me.PictureBox1.AccessibleDescription = resources.GetString("PictureBox1.AccessibleDescription")
        Me.PictureBox1.AccessibleName = resources.GetString("PictureBox1.AccessibleName")
        Me.PictureBox1.Anchor = CType(resources.GetObject("PictureBox1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.PictureBox1.BackColor = System.Drawing.SystemColors.Control
        Me.PictureBox1.BackgroundImage = CType(resources.GetObject("PictureBox1.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox1.Dock = CType(resources.GetObject("PictureBox1.Dock"), System.Windows.Forms.DockStyle)
        Me.PictureBox1.Enabled = CType(resources.GetObject("PictureBox1.Enabled"), Boolean)
        Me.PictureBox1.Font = CType(resources.GetObject("PictureBox1.Font"), System.Drawing.Font)
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.ImeMode = CType(resources.GetObject("PictureBox1.ImeMode"), System.Windows.Forms.ImeMode)
        Me.PictureBox1.Location = CType(resources.GetObject("PictureBox1.Location"), System.Drawing.Point)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.RightToLeft = CType(resources.GetObject("PictureBox1.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.PictureBox1.Size = CType(resources.GetObject("PictureBox1.Size"), System.Drawing.Size)
        Me.PictureBox1.SizeMode = CType(resources.GetObject("PictureBox1.SizeMode"), System.Windows.Forms.PictureBoxSizeMode)
        Me.PictureBox1.TabIndex = CType(resources.GetObject("PictureBox1.TabIndex"), Integer)
        Me.PictureBox1.TabStop = False
        Me.PictureBox1.Text = resources.GetString("PictureBox1.Text")
        Me.PictureBox1.Visible = CType(resources.GetObject("PictureBox1.Visible"), Boolean)
        Me.btnApply.AccessibleDescription = resources.GetString("btnApply.AccessibleDescription")
        Me.btnApply.AccessibleName = resources.GetString("btnApply.AccessibleName")
        Me.btnApply.Anchor = CType(resources.GetObject("btnApply.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btnApply.BackgroundImage = CType(resources.GetObject("btnApply.BackgroundImage"), System.Drawing.Image)
        Me.btnApply.Dock = CType(resources.GetObject("btnApply.Dock"), System.Windows.Forms.DockStyle)
        Me.btnApply.Enabled = CType(resources.GetObject("btnApply.Enabled"), Boolean)
        Me.btnApply.FlatStyle = CType(resources.GetObject("btnApply.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btnApply.Font = CType(resources.GetObject("btnApply.Font"), System.Drawing.Font)
        Me.btnApply.Image = CType(resources.GetObject("btnApply.Image"), System.Drawing.Image)
        Me.btnApply.ImageAlign = CType(resources.GetObject("btnApply.ImageAlign"), System.Drawing.ContentAlignment)
        Me.btnApply.ImageIndex = CType(resources.GetObject("btnApply.ImageIndex"), Integer)
        Me.btnApply.ImeMode = CType(resources.GetObject("btnApply.ImeMode"), System.Windows.Forms.ImeMode)
        Me.btnApply.Location = CType(resources.GetObject("btnApply.Location"), System.Drawing.Point)
        Me.btnApply.Name = "btnApply"
        Me.btnApply.RightToLeft = CType(resources.GetObject("btnApply.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.btnApply.Size = CType(resources.GetObject("btnApply.Size"), System.Drawing.Size)
        Me.btnApply.TabIndex = CType(resources.GetObject("btnApply.TabIndex"), Integer)
        Me.btnApply.Text = resources.GetString("btnApply.Text")
        Me.btnApply.TextAlign = CType(resources.GetObject("btnApply.TextAlign"), System.Drawing.ContentAlignment)
        Me.btnApply.Visible = CType(resources.GetObject("btnApply.Visible"), Boolean)
        Me.btnDelete.AccessibleDescription = resources.GetString("btnDelete.AccessibleDescription")
        Me.btnDelete.AccessibleName = resources.GetString("btnDelete.AccessibleName")
        Me.btnDelete.Anchor = CType(resources.GetObject("btnDelete.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btnDelete.BackgroundImage = CType(resources.GetObject("btnDelete.BackgroundImage"), System.Drawing.Image)
        Me.btnDelete.Dock = CType(resources.GetObject("btnDelete.Dock"), System.Windows.Forms.DockStyle)
        Me.btnDelete.Enabled = CType(resources.GetObject("btnDelete.Enabled"), Boolean)
        Me.btnDelete.FlatStyle = CType(resources.GetObject("btnDelete.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btnDelete.Font = CType(resources.GetObject("btnDelete.Font"), System.Drawing.Font)
        Me.btnDelete.Image = CType(resources.GetObject("btnDelete.Image"), System.Drawing.Image)
        Me.btnDelete.ImageAlign = CType(resources.GetObject("btnDelete.ImageAlign"), System.Drawing.ContentAlignment)
        Me.btnDelete.ImageIndex = CType(resources.GetObject("btnDelete.ImageIndex"), Integer)
        Me.btnDelete.ImeMode = CType(resources.GetObject("btnDelete.ImeMode"), System.Windows.Forms.ImeMode)
        Me.btnDelete.Location = CType(resources.GetObject("btnDelete.Location"), System.Drawing.Point)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.RightToLeft = CType(resources.GetObject("btnDelete.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.btnDelete.Size = CType(resources.GetObject("btnDelete.Size"), System.Drawing.Size)
        Me.btnDelete.TabIndex = CType(resources.GetObject("btnDelete.TabIndex"), Integer)
        Me.btnDelete.Text = resources.GetString("btnDelete.Text")
        Me.btnDelete.TextAlign = CType(resources.GetObject("btnDelete.TextAlign"), System.Drawing.ContentAlignment)
        Me.btnDelete.Visible = CType(resources.GetObject("btnDelete.Visible"), Boolean)
        Me.btnAdd.AccessibleDescription = resources.GetString("btnAdd.AccessibleDescription")
        Me.btnAdd.AccessibleName = resources.GetString("btnAdd.AccessibleName")
        Me.btnAdd.Anchor = CType(resources.GetObject("btnAdd.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btnAdd.BackgroundImage = CType(resources.GetObject("btnAdd.BackgroundImage"), System.Drawing.Image)
        Me.btnAdd.Dock = CType(resources.GetObject("btnAdd.Dock"), System.Windows.Forms.DockStyle)
        Me.btnAdd.Enabled = CType(resources.GetObject("btnAdd.Enabled"), Boolean)
        Me.btnAdd.FlatStyle = CType(resources.GetObject("btnAdd.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btnAdd.Font = CType(resources.GetObject("btnAdd.Font"), System.Drawing.Font)
        Me.btnAdd.Image = CType(resources.GetObject("btnAdd.Image"), System.Drawing.Image)
        Me.btnAdd.ImageAlign = CType(resources.GetObject("btnAdd.ImageAlign"), System.Drawing.ContentAlignment)
        Me.btnAdd.ImageIndex = CType(resources.GetObject("btnAdd.ImageIndex"), Integer)
        Me.btnAdd.ImeMode = CType(resources.GetObject("btnAdd.ImeMode"), System.Windows.Forms.ImeMode)
        Me.btnAdd.Location = CType(resources.GetObject("btnAdd.Location"), System.Drawing.Point)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.RightToLeft = CType(resources.GetObject("btnAdd.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.btnAdd.Size = CType(resources.GetObject("btnAdd.Size"), System.Drawing.Size)
        Me.btnAdd.TabIndex = CType(resources.GetObject("btnAdd.TabIndex"), Integer)
        Me.btnAdd.Text = resources.GetString("btnAdd.Text")
        Me.btnAdd.TextAlign = CType(resources.GetObject("btnAdd.TextAlign"), System.Drawing.ContentAlignment)
        Me.btnAdd.Visible = CType(resources.GetObject("btnAdd.Visible"), Boolean)
        Me.menuTreeView.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuitemAddClient, Me.mnuitemDelete})
        Me.menuTreeView.RightToLeft = CType(resources.GetObject("menuTreeView.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.mnuitemAddClient.Enabled = CType(resources.GetObject("mnuitemAddClient.Enabled"), Boolean)
        Me.mnuitemAddClient.Index = 0
        Me.mnuitemAddClient.Shortcut = CType(resources.GetObject("mnuitemAddClient.Shortcut"), System.Windows.Forms.Shortcut)
        Me.mnuitemAddClient.ShowShortcut = CType(resources.GetObject("mnuitemAddClient.ShowShortcut"), Boolean)
        Me.mnuitemAddClient.Text = resources.GetString("mnuitemAddClient.Text")
        Me.mnuitemAddClient.Visible = CType(resources.GetObject("mnuitemAddClient.Visible"), Boolean)
        Me.mnuitemDelete.Enabled = CType(resources.GetObject("mnuitemDelete.Enabled"), Boolean)
        Me.mnuitemDelete.Index = 1
        Me.mnuitemDelete.Shortcut = CType(resources.GetObject("mnuitemDelete.Shortcut"), System.Windows.Forms.Shortcut)
        Me.mnuitemDelete.ShowShortcut = CType(resources.GetObject("mnuitemDelete.ShowShortcut"), Boolean)
        Me.mnuitemDelete.Text = resources.GetString("mnuitemDelete.Text")
        Me.mnuitemDelete.Visible = CType(resources.GetObject("mnuitemDelete.Visible"), Boolean)
        Me.daProducts.SelectCommand = Me.OleDbSelectProduct
        Me.daProducts.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "product", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("product_id", "product_id"), New System.Data.Common.DataColumnMapping("product_name", "product_name"), New System.Data.Common.DataColumnMapping("product_seed", "product_seed")})})
        Me.OleDbSelectProduct.CommandText = "SELECT product.product_id, product.product_name, ClientTypeProducts.Client_type" & _
        " FROM product INNER JOIN ClientTypeProducts ON product.product_id = ClientTy" & _
        "peProducts.Product_id WHERE (ClientTypeProducts.Client_type = ?)"
        Me.OleDbSelectProduct.Connection = Me.OleDbConnection
        Me.OleDbSelectProduct.Parameters.Add(New System.Data.OleDb.OleDbParameter("Client_type", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "Client_type", System.Data.DataRowVersion.Current, Nothing))
        Me.OleDbUpdateProduct.CommandText = "UPDATE product SET product_name = ?, product_seed = ? WHERE (product_id = ?) AND" & _
        " (product_name = ? OR ? IS NULL AND product_name IS NULL)"
        Me.OleDbUpdateProduct.Parameters.Add(New System.Data.OleDb.OleDbParameter("product_name", System.Data.OleDb.OleDbType.VarWChar, 50, "product_name"))
        Me.OleDbUpdateProduct.Parameters.Add(New System.Data.OleDb.OleDbParameter("product_seed", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "product_seed", System.Data.DataRowVersion.Current, Nothing))
        Me.OleDbUpdateProduct.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_product_id", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "product_id", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateProduct.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_product_name", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "product_name", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateProduct.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_product_name1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "product_name", System.Data.DataRowVersion.Original, Nothing))
        Me.daClientRegistration.SelectCommand = Me.OleDbSelectregistration
        Me.daClientRegistration.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "Registration", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("reg_user_id", "reg_user_id"), New System.Data.Common.DataColumnMapping("reg_product_id", "reg_product_id"), New System.Data.Common.DataColumnMapping("reg_date", "reg_date")})})
        Me.daClientRegistration.UpdateCommand = Me.OleDbUpdateRegistration
        Me.OleDbSelectregistration.CommandText = "SELECT reg_product_id, reg_user_id FROM Registration"
        Me.OleDbSelectregistration.Connection = Me.OleDbConnection
        Me.OleDbUpdateRegistration.CommandText = "UPDATE Registration SET reg_date = ?, reg_product_id = ?, reg_user_id = ? WHERE " & _
        "(reg_product_id = ?) AND (reg_user_id = ?) AND (reg_date = ? OR ? IS NULL AND r" & _
        "eg_date IS NULL)"
        Me.OleDbUpdateRegistration.Connection = Me.OleDbConnection
        Me.OleDbUpdateRegistration.Parameters.Add(New System.Data.OleDb.OleDbParameter("reg_date", System.Data.OleDb.OleDbType.DBDate, 0, "reg_date"))
        Me.OleDbUpdateRegistration.Parameters.Add(New System.Data.OleDb.OleDbParameter("reg_product_id", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "reg_product_id", System.Data.DataRowVersion.Current, Nothing))
        Me.OleDbUpdateRegistration.Parameters.Add(New System.Data.OleDb.OleDbParameter("reg_user_id", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "reg_user_id", System.Data.DataRowVersion.Current, Nothing))
        Me.OleDbUpdateRegistration.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_reg_product_id", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "reg_product_id", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateRegistration.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_reg_user_id", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "reg_user_id", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateRegistration.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_reg_date", System.Data.OleDb.OleDbType.DBDate, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "reg_date", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateRegistration.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_reg_date1", System.Data.OleDb.OleDbType.DBDate, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "reg_date", System.Data.DataRowVersion.Original, Nothing))
        Me.daClientData.DeleteCommand = Me.OleDbDeleteCommand2
        Me.daClientData.InsertCommand = Me.OleDbInsertCommand2
        Me.daClientData.SelectCommand = Me.OleDbSelectCommand4
        Me.daClientData.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "ClientData", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("Address", "Address"), New System.Data.Common.DataColumnMapping("BusCustomer", "BusCustomer"), New System.Data.Common.DataColumnMapping("BusName", "BusName"), New System.Data.Common.DataColumnMapping("BusSupplier", "BusSupplier"), New System.Data.Common.DataColumnMapping("ClientId", "ClientId"), New System.Data.Common.DataColumnMapping("ClientType", "ClientType"), New System.Data.Common.DataColumnMapping("Contact", "Contact"), New System.Data.Common.DataColumnMapping("DateOfBirth", "DateOfBirth"), New System.Data.Common.DataColumnMapping("Email", "Email"), New System.Data.Common.DataColumnMapping("EmployerId", "EmployerId"), New System.Data.Common.DataColumnMapping("Fax", "Fax"), New System.Data.Common.DataColumnMapping("Female", "Female"), New System.Data.Common.DataColumnMapping("FirstName", "FirstName"), New System.Data.Common.DataColumnMapping("Inital", "Inital"), New System.Data.Common.DataColumnMapping("Male", "Male"), New System.Data.Common.DataColumnMapping("Memo", "Memo"), New System.Data.Common.DataColumnMapping("Postcode", "Postcode"), New System.Data.Common.DataColumnMapping("Surname", "Surname"), New System.Data.Common.DataColumnMapping("Telephone", "Telephone"), New System.Data.Common.DataColumnMapping("Title", "Title"), New System.Data.Common.DataColumnMapping("Director", "Director"), New System.Data.Common.DataColumnMapping("PAYEReference", "PAYEReference"), New System.Data.Common.DataColumnMapping("WorkNumber", "WorkNumber"), New System.Data.Common.DataColumnMapping("NINO", "NINO"), New System.Data.Common.DataColumnMapping("PMWClientId", "PMWClientId"), New System.Data.Common.DataColumnMapping("TaxCode", "TaxCode"), New System.Data.Common.DataColumnMapping("TaxDistrict", "TaxDistrict"), New System.Data.Common.DataColumnMapping("TaxReference", "TaxReference"), New System.Data.Common.DataColumnMapping("AccountsOffice", "AccountsOffice")})})
        Me.daClientData.UpdateCommand = Me.OleDbUpdateCommand4
        Me.OleDbDeleteCommand2.CommandText = "DELETE FROM ClientData WHERE (ClientId = ?) AND (AccountsOffice = ? OR ? IS NULL " & _
        "AND AccountsOffice IS NULL) AND (Address = ? OR ? IS NULL AND Address IS NULL) " & _
        "AND (BusCustomer = ? OR ? IS NULL AND BusCustomer IS NULL) AND (BusName = ? OR ?" & _
        " IS NULL AND BusName IS NULL) AND (BusSupplier = ? OR ? IS NULL AND BusSupplier " & _
        "IS NULL) AND (ClientType = ? OR ? IS NULL AND ClientType IS NULL) AND (Contact " & _
        "= ? OR ? IS NULL AND Contact IS NULL) AND (DateOfBirth = ? OR ? IS NULL AND Date" & _
        "OfBirth IS NULL) AND (Director = ?) AND (Email = ? OR ? IS NULL AND Email IS NU" & _
        "LL) AND (Fax = ? OR ? IS NULL AND Fax IS NULL) AND (Female = ? OR ? IS NULL AND" & _
        " Female IS NULL) AND (FirstName = ? OR ? IS NULL AND FirstName IS NULL) AND (Ini" & _
        "tal = ? OR ? IS NULL AND Inital IS NULL) AND (Male = ? OR ? IS NULL AND Male IS " & _
        "NULL) AND ([Memo] = ? OR ? IS NULL AND [Memo] IS NULL) AND (NINO = ? OR ? IS NU" & _
        "LL AND NINO IS NULL) AND (PAYEReference = ? OR ? IS NULL AND PAYEReference IS NU" & _
        "LL) AND (Postcode = ? OR ? IS NULL AND Postcode IS NULL) AND (Surname = ? OR ? " & _
        "IS NULL AND Surname IS NULL) AND (TaxCode = ? OR ? IS NULL AND TaxCode IS NULL)" & _
        " AND (TaxDistrict = ? OR ? IS NULL AND TaxDistrict IS NULL) AND (TaxReference = " & _
        "? OR ? IS NULL AND TaxReference IS NULL) AND (Telephone = ? OR ? IS NULL AND Tel" & _
        "ephone IS NULL) AND (Title = ? OR ? IS NULL AND Title IS NULL)"
        Me.OleDbDeleteCommand2.Connection = Me.OleDbConnection
        Me.OleDbDeleteCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_ClientId", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "ClientId", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_AccountsOffice", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AccountsOffice", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_AccountsOffice1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AccountsOffice", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Address", System.Data.OleDb.OleDbType.VarWChar, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Address", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Address1", System.Data.OleDb.OleDbType.VarWChar, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Address", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_BusCustomer", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BusCustomer", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_BusCustomer1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BusCustomer", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_BusName", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BusName", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_BusName1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BusName", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_BusSupplier", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BusSupplier", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_BusSupplier1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BusSupplier", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_ClientType", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ClientType", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_ClientType1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ClientType", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Contact", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Contact", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Contact1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Contact", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_DateOfBirth", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateOfBirth", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_DateOfBirth1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateOfBirth", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Director", System.Data.OleDb.OleDbType.[Boolean], 2, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Director", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Email", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Email", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Email1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Email", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Fax", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Fax", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Fax1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Fax", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Female", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Female", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Female1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Female", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_FirstName", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "FirstName", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_FirstName1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "FirstName", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Inital", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Inital", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Inital1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Inital", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Male", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Male", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Male1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Male", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Memo", System.Data.OleDb.OleDbType.VarWChar, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Memo", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Memo1", System.Data.OleDb.OleDbType.VarWChar, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Memo", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_NINO", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "NINO", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_NINO1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "NINO", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_PAYEReference", System.Data.OleDb.OleDbType.VarWChar, 20, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PAYEReference", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_PAYEReference1", System.Data.OleDb.OleDbType.VarWChar, 20, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PAYEReference", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Postcode", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Postcode", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Postcode1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Postcode", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Surname", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Surname", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Surname1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Surname", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_TaxCode", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TaxCode", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_TaxCode1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TaxCode", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_TaxDistrict", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TaxDistrict", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_TaxDistrict1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TaxDistrict", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_TaxReference", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TaxReference", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_TaxReference1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TaxReference", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Telephone", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Telephone", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Telephone1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Telephone", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Title", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Title", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Title1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Title", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbInsertCommand2.CommandText = "INSERT INTO ClientData(Address, BusCustomer, BusName, BusSupplier, ClientType, Con" & _
        "tact, DateOfBirth, Email, EmployerId, Fax, Female, FirstName, Inital, Male, [Me" & _
        "mo], Postcode, Surname, Telephone, Title, Director, PAYEReference, WorkNumber, " & _
        "NINO, PMWClientId, TaxCode, TaxDistrict, TaxReference, AccountsOffice) VALUES (?," & _
        " ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?," & _
        " ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?)"
        Me.OleDbInsertCommand2.Connection = Me.OleDbConnection
        Me.OleDbInsertCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Address", System.Data.OleDb.OleDbType.VarWChar, 0, "Address"))
        Me.OleDbInsertCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("BusCustomer", System.Data.OleDb.OleDbType.VarWChar, 50, "BusCustomer"))
        Me.OleDbInsertCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("BusName", System.Data.OleDb.OleDbType.VarWChar, 50, "BusName"))
        Me.OleDbInsertCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("BusSupplier", System.Data.OleDb.OleDbType.VarWChar, 50, "BusSupplier"))
        Me.OleDbInsertCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("ClientType", System.Data.OleDb.OleDbType.VarWChar, 50, "ClientType"))
        Me.OleDbInsertCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Contact", System.Data.OleDb.OleDbType.VarWChar, 50, "Contact"))
        Me.OleDbInsertCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("DateOfBirth", System.Data.OleDb.OleDbType.VarWChar, 50, "DateOfBirth"))
        Me.OleDbInsertCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Email", System.Data.OleDb.OleDbType.VarWChar, 50, "Email"))
        Me.OleDbInsertCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("EmployerId", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "EmployerId", System.Data.DataRowVersion.Current, Nothing))
        Me.OleDbInsertCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Fax", System.Data.OleDb.OleDbType.VarWChar, 50, "Fax"))
        Me.OleDbInsertCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Female", System.Data.OleDb.OleDbType.VarWChar, 50, "Female"))
        Me.OleDbInsertCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("FirstName", System.Data.OleDb.OleDbType.VarWChar, 50, "FirstName"))
        Me.OleDbInsertCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Inital", System.Data.OleDb.OleDbType.VarWChar, 50, "Inital"))
        Me.OleDbInsertCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Male", System.Data.OleDb.OleDbType.VarWChar, 50, "Male"))
        Me.OleDbInsertCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Memo", System.Data.OleDb.OleDbType.VarWChar, 0, "Memo"))
        Me.OleDbInsertCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Postcode", System.Data.OleDb.OleDbType.VarWChar, 50, "Postcode"))
        Me.OleDbInsertCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Surname", System.Data.OleDb.OleDbType.VarWChar, 50, "Surname"))
        Me.OleDbInsertCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Telephone", System.Data.OleDb.OleDbType.VarWChar, 50, "Telephone"))
        Me.OleDbInsertCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Title", System.Data.OleDb.OleDbType.VarWChar, 50, "Title"))
        Me.OleDbInsertCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Director", System.Data.OleDb.OleDbType.[Boolean], 2, "Director"))
        Me.OleDbInsertCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("PAYEReference", System.Data.OleDb.OleDbType.VarWChar, 20, "PAYEReference"))
        Me.OleDbInsertCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("WorkNumber", System.Data.OleDb.OleDbType.VarWChar, 50, "WorkNumber"))
        Me.OleDbInsertCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("NINO", System.Data.OleDb.OleDbType.VarWChar, 50, "NINO"))
        Me.OleDbInsertCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("PMWClientId", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "PMWClientId", System.Data.DataRowVersion.Current, Nothing))

    End Sub

#End Region
End Class
