<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmUsers
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmUsers))
        Me.gbUsersList = New System.Windows.Forms.GroupBox()
        Me.lblNoUsers = New System.Windows.Forms.Label()
        Me.dgvUsers = New System.Windows.Forms.DataGridView()
        Me.colID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colCardID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btnCard = New System.Windows.Forms.Button()
        Me.txtCardID = New System.Windows.Forms.TextBox()
        Me.lblCardID = New System.Windows.Forms.Label()
        Me.lblDepartment = New System.Windows.Forms.Label()
        Me.cboDepartment = New System.Windows.Forms.ComboBox()
        Me.lblName = New System.Windows.Forms.Label()
        Me.txtName = New System.Windows.Forms.TextBox()
        Me.btnAdd = New System.Windows.Forms.Button()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.btnEdit = New System.Windows.Forms.Button()
        Me.gbSearchUser = New System.Windows.Forms.GroupBox()
        Me.cboSearchUser = New System.Windows.Forms.ComboBox()
        Me.TabUsers = New System.Windows.Forms.TabControl()
        Me.tabAccess = New System.Windows.Forms.TabPage()
        Me.lblSelectedColor = New System.Windows.Forms.Label()
        Me.cbTokenType = New System.Windows.Forms.ComboBox()
        Me.lblColor = New System.Windows.Forms.Label()
        Me.lblType = New System.Windows.Forms.Label()
        Me.cbCredit = New System.Windows.Forms.CheckBox()
        Me.lblValidity = New System.Windows.Forms.Label()
        Me.dtpToT = New System.Windows.Forms.DateTimePicker()
        Me.dtpFromT = New System.Windows.Forms.DateTimePicker()
        Me.lblValidTo = New System.Windows.Forms.Label()
        Me.btnCamera1 = New System.Windows.Forms.Button()
        Me.lblValidFrom = New System.Windows.Forms.Label()
        Me.lblAccessLevel = New System.Windows.Forms.Label()
        Me.cboAL = New System.Windows.Forms.ComboBox()
        Me.dtpToD = New System.Windows.Forms.DateTimePicker()
        Me.PicFoto = New System.Windows.Forms.PictureBox()
        Me.cmsImage = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmiCopyImage = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiPasteImage = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiSaveImageToFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.chkPrivacyOverride = New System.Windows.Forms.CheckBox()
        Me.dtpFromD = New System.Windows.Forms.DateTimePicker()
        Me.cbToggle = New System.Windows.Forms.CheckBox()
        Me.btnRemovePicture1 = New System.Windows.Forms.Button()
        Me.btnAddPicture1 = New System.Windows.Forms.Button()
        Me.tabUser = New System.Windows.Forms.TabPage()
        Me.btnRename = New System.Windows.Forms.Button()
        Me.txtDetails3 = New System.Windows.Forms.TextBox()
        Me.lblDetails3 = New System.Windows.Forms.Label()
        Me.txtDetails2 = New System.Windows.Forms.TextBox()
        Me.lblDetails2 = New System.Windows.Forms.Label()
        Me.txtDetails1 = New System.Windows.Forms.TextBox()
        Me.lblDetails1 = New System.Windows.Forms.Label()
        Me.lblEmail = New System.Windows.Forms.Label()
        Me.txtDetails = New System.Windows.Forms.TextBox()
        Me.txtEmail = New System.Windows.Forms.TextBox()
        Me.lblDetails = New System.Windows.Forms.Label()
        Me.lblJob = New System.Windows.Forms.Label()
        Me.txtTel = New System.Windows.Forms.TextBox()
        Me.lblTel = New System.Windows.Forms.Label()
        Me.txtJobTitle = New System.Windows.Forms.TextBox()
        Me.txtAddress = New System.Windows.Forms.TextBox()
        Me.lblAddress = New System.Windows.Forms.Label()
        Me.lblEmployeeID = New System.Windows.Forms.Label()
        Me.txtEmployeeID = New System.Windows.Forms.TextBox()
        Me.gbCredit = New System.Windows.Forms.GroupBox()
        Me.lblCreditAmount1 = New System.Windows.Forms.Label()
        Me.lblCreditAmount = New System.Windows.Forms.Label()
        Me.btnManageCredit = New System.Windows.Forms.Button()
        Me.btnCreditHistory = New System.Windows.Forms.Button()
        Me.sfdSaveImage = New System.Windows.Forms.SaveFileDialog()
        Me.ofdFoto = New System.Windows.Forms.OpenFileDialog()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnFilter = New System.Windows.Forms.Button()
        Me.btnReset = New System.Windows.Forms.Button()
        Me.btnReplace = New System.Windows.Forms.Button()
        Me.picHelp = New System.Windows.Forms.PictureBox()
        Me.lblSearchFilter = New System.Windows.Forms.Label()
        Me.gbSearchCardID = New System.Windows.Forms.GroupBox()
        Me.cboSearchCardID = New System.Windows.Forms.ComboBox()
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog()
        Me.gbUsersList.SuspendLayout()
        CType(Me.dgvUsers, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbSearchUser.SuspendLayout()
        Me.TabUsers.SuspendLayout()
        Me.tabAccess.SuspendLayout()
        CType(Me.PicFoto, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmsImage.SuspendLayout()
        Me.tabUser.SuspendLayout()
        Me.gbCredit.SuspendLayout()
        CType(Me.picHelp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbSearchCardID.SuspendLayout()
        Me.SuspendLayout()
        '
        'gbUsersList
        '
        Me.gbUsersList.Controls.Add(Me.lblNoUsers)
        Me.gbUsersList.Controls.Add(Me.dgvUsers)
        Me.gbUsersList.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbUsersList.Location = New System.Drawing.Point(9, 102)
        Me.gbUsersList.Name = "gbUsersList"
        Me.gbUsersList.Size = New System.Drawing.Size(206, 351)
        Me.gbUsersList.TabIndex = 0
        Me.gbUsersList.TabStop = False
        Me.gbUsersList.Text = "Users"
        '
        'lblNoUsers
        '
        Me.lblNoUsers.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNoUsers.Location = New System.Drawing.Point(81, -35)
        Me.lblNoUsers.Name = "lblNoUsers"
        Me.lblNoUsers.Size = New System.Drawing.Size(75, 13)
        Me.lblNoUsers.TabIndex = 184
        Me.lblNoUsers.Text = "Total users:"
        '
        'dgvUsers
        '
        Me.dgvUsers.AllowUserToAddRows = False
        Me.dgvUsers.AllowUserToDeleteRows = False
        Me.dgvUsers.AllowUserToResizeColumns = False
        Me.dgvUsers.AllowUserToResizeRows = False
        Me.dgvUsers.BackgroundColor = System.Drawing.Color.White
        Me.dgvUsers.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvUsers.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colID, Me.colName, Me.colCardID})
        Me.dgvUsers.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvUsers.Location = New System.Drawing.Point(3, 18)
        Me.dgvUsers.Name = "dgvUsers"
        Me.dgvUsers.ReadOnly = True
        Me.dgvUsers.RowHeadersVisible = False
        Me.dgvUsers.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvUsers.Size = New System.Drawing.Size(200, 330)
        Me.dgvUsers.TabIndex = 1
        '
        'colID
        '
        Me.colID.HeaderText = "ID"
        Me.colID.Name = "colID"
        Me.colID.ReadOnly = True
        Me.colID.Width = 46
        '
        'colName
        '
        Me.colName.HeaderText = "User"
        Me.colName.Name = "colName"
        Me.colName.ReadOnly = True
        Me.colName.Width = 62
        '
        'colCardID
        '
        Me.colCardID.HeaderText = "Card ID"
        Me.colCardID.Name = "colCardID"
        Me.colCardID.ReadOnly = True
        Me.colCardID.Visible = False
        '
        'btnCard
        '
        Me.btnCard.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCard.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCard.Image = CType(resources.GetObject("btnCard.Image"), System.Drawing.Image)
        Me.btnCard.Location = New System.Drawing.Point(39, 517)
        Me.btnCard.Name = "btnCard"
        Me.btnCard.Size = New System.Drawing.Size(115, 62)
        Me.btnCard.TabIndex = 14
        Me.btnCard.Text = "User card"
        Me.btnCard.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnCard.UseVisualStyleBackColor = True
        '
        'txtCardID
        '
        Me.txtCardID.Enabled = False
        Me.txtCardID.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCardID.ForeColor = System.Drawing.Color.Red
        Me.txtCardID.Location = New System.Drawing.Point(15, 261)
        Me.txtCardID.Name = "txtCardID"
        Me.txtCardID.Size = New System.Drawing.Size(170, 22)
        Me.txtCardID.TabIndex = 3
        '
        'lblCardID
        '
        Me.lblCardID.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCardID.Location = New System.Drawing.Point(16, 239)
        Me.lblCardID.Name = "lblCardID"
        Me.lblCardID.Size = New System.Drawing.Size(169, 19)
        Me.lblCardID.TabIndex = 147
        Me.lblCardID.Text = "Card ID"
        Me.lblCardID.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDepartment
        '
        Me.lblDepartment.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDepartment.Location = New System.Drawing.Point(6, 67)
        Me.lblDepartment.Name = "lblDepartment"
        Me.lblDepartment.Size = New System.Drawing.Size(119, 19)
        Me.lblDepartment.TabIndex = 134
        Me.lblDepartment.Text = "Department"
        Me.lblDepartment.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboDepartment
        '
        Me.cboDepartment.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDepartment.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboDepartment.FormattingEnabled = True
        Me.cboDepartment.Location = New System.Drawing.Point(131, 64)
        Me.cboDepartment.Name = "cboDepartment"
        Me.cboDepartment.Size = New System.Drawing.Size(246, 24)
        Me.cboDepartment.TabIndex = 2
        '
        'lblName
        '
        Me.lblName.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblName.Location = New System.Drawing.Point(6, 9)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(119, 19)
        Me.lblName.TabIndex = 129
        Me.lblName.Text = "User"
        Me.lblName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtName
        '
        Me.txtName.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtName.Location = New System.Drawing.Point(131, 6)
        Me.txtName.MaxLength = 50
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(246, 22)
        Me.txtName.TabIndex = 0
        '
        'btnAdd
        '
        Me.btnAdd.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAdd.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAdd.Image = CType(resources.GetObject("btnAdd.Image"), System.Drawing.Image)
        Me.btnAdd.Location = New System.Drawing.Point(317, 517)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(80, 62)
        Me.btnAdd.TabIndex = 1
        Me.btnAdd.Text = "Add"
        Me.btnAdd.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnAdd.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnAdd.UseVisualStyleBackColor = True
        '
        'btnDelete
        '
        Me.btnDelete.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnDelete.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDelete.Image = CType(resources.GetObject("btnDelete.Image"), System.Drawing.Image)
        Me.btnDelete.Location = New System.Drawing.Point(477, 517)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(80, 62)
        Me.btnDelete.TabIndex = 2
        Me.btnDelete.Text = "Delete"
        Me.btnDelete.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnDelete.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnDelete.UseVisualStyleBackColor = True
        '
        'btnExit
        '
        Me.btnExit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnExit.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExit.Image = CType(resources.GetObject("btnExit.Image"), System.Drawing.Image)
        Me.btnExit.Location = New System.Drawing.Point(557, 517)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(80, 62)
        Me.btnExit.TabIndex = 3
        Me.btnExit.Text = "Exit"
        Me.btnExit.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnExit.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnExit.UseVisualStyleBackColor = True
        '
        'btnEdit
        '
        Me.btnEdit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnEdit.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEdit.Image = CType(resources.GetObject("btnEdit.Image"), System.Drawing.Image)
        Me.btnEdit.Location = New System.Drawing.Point(397, 517)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.Size = New System.Drawing.Size(80, 62)
        Me.btnEdit.TabIndex = 0
        Me.btnEdit.Text = "Edit"
        Me.btnEdit.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnEdit.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnEdit.UseVisualStyleBackColor = True
        '
        'gbSearchUser
        '
        Me.gbSearchUser.Controls.Add(Me.cboSearchUser)
        Me.gbSearchUser.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbSearchUser.Location = New System.Drawing.Point(9, 3)
        Me.gbSearchUser.Name = "gbSearchUser"
        Me.gbSearchUser.Size = New System.Drawing.Size(206, 48)
        Me.gbSearchUser.TabIndex = 144
        Me.gbSearchUser.TabStop = False
        Me.gbSearchUser.Text = "Find user"
        '
        'cboSearchUser
        '
        Me.cboSearchUser.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cboSearchUser.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboSearchUser.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cboSearchUser.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSearchUser.FormattingEnabled = True
        Me.cboSearchUser.Location = New System.Drawing.Point(3, 18)
        Me.cboSearchUser.Name = "cboSearchUser"
        Me.cboSearchUser.Size = New System.Drawing.Size(200, 24)
        Me.cboSearchUser.TabIndex = 0
        '
        'TabUsers
        '
        Me.TabUsers.Appearance = System.Windows.Forms.TabAppearance.Buttons
        Me.TabUsers.Controls.Add(Me.tabAccess)
        Me.TabUsers.Controls.Add(Me.tabUser)
        Me.TabUsers.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabUsers.Location = New System.Drawing.Point(218, 4)
        Me.TabUsers.Name = "TabUsers"
        Me.TabUsers.SelectedIndex = 0
        Me.TabUsers.Size = New System.Drawing.Size(426, 410)
        Me.TabUsers.TabIndex = 154
        '
        'tabAccess
        '
        Me.tabAccess.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tabAccess.Controls.Add(Me.lblSelectedColor)
        Me.tabAccess.Controls.Add(Me.cbTokenType)
        Me.tabAccess.Controls.Add(Me.lblColor)
        Me.tabAccess.Controls.Add(Me.lblType)
        Me.tabAccess.Controls.Add(Me.cbCredit)
        Me.tabAccess.Controls.Add(Me.lblValidity)
        Me.tabAccess.Controls.Add(Me.dtpToT)
        Me.tabAccess.Controls.Add(Me.dtpFromT)
        Me.tabAccess.Controls.Add(Me.lblValidTo)
        Me.tabAccess.Controls.Add(Me.btnCamera1)
        Me.tabAccess.Controls.Add(Me.lblValidFrom)
        Me.tabAccess.Controls.Add(Me.lblAccessLevel)
        Me.tabAccess.Controls.Add(Me.cboAL)
        Me.tabAccess.Controls.Add(Me.dtpToD)
        Me.tabAccess.Controls.Add(Me.PicFoto)
        Me.tabAccess.Controls.Add(Me.chkPrivacyOverride)
        Me.tabAccess.Controls.Add(Me.dtpFromD)
        Me.tabAccess.Controls.Add(Me.cbToggle)
        Me.tabAccess.Controls.Add(Me.lblName)
        Me.tabAccess.Controls.Add(Me.btnRemovePicture1)
        Me.tabAccess.Controls.Add(Me.txtName)
        Me.tabAccess.Controls.Add(Me.cboDepartment)
        Me.tabAccess.Controls.Add(Me.btnAddPicture1)
        Me.tabAccess.Controls.Add(Me.lblDepartment)
        Me.tabAccess.Controls.Add(Me.txtCardID)
        Me.tabAccess.Controls.Add(Me.lblCardID)
        Me.tabAccess.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabAccess.Location = New System.Drawing.Point(4, 28)
        Me.tabAccess.Name = "tabAccess"
        Me.tabAccess.Padding = New System.Windows.Forms.Padding(3)
        Me.tabAccess.Size = New System.Drawing.Size(418, 378)
        Me.tabAccess.TabIndex = 0
        Me.tabAccess.Text = "Access details"
        Me.tabAccess.UseVisualStyleBackColor = True
        '
        'lblSelectedColor
        '
        Me.lblSelectedColor.BackColor = System.Drawing.Color.White
        Me.lblSelectedColor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSelectedColor.Location = New System.Drawing.Point(131, 129)
        Me.lblSelectedColor.Name = "lblSelectedColor"
        Me.lblSelectedColor.Size = New System.Drawing.Size(139, 19)
        Me.lblSelectedColor.TabIndex = 186
        Me.lblSelectedColor.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cbTokenType
        '
        Me.cbTokenType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbTokenType.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbTokenType.FormattingEnabled = True
        Me.cbTokenType.Location = New System.Drawing.Point(131, 94)
        Me.cbTokenType.Name = "cbTokenType"
        Me.cbTokenType.Size = New System.Drawing.Size(139, 24)
        Me.cbTokenType.TabIndex = 185
        '
        'lblColor
        '
        Me.lblColor.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblColor.Location = New System.Drawing.Point(9, 129)
        Me.lblColor.Name = "lblColor"
        Me.lblColor.Size = New System.Drawing.Size(116, 19)
        Me.lblColor.TabIndex = 184
        Me.lblColor.Text = "lblColor"
        Me.lblColor.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblType
        '
        Me.lblType.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblType.Location = New System.Drawing.Point(6, 99)
        Me.lblType.Name = "lblType"
        Me.lblType.Size = New System.Drawing.Size(119, 19)
        Me.lblType.TabIndex = 183
        Me.lblType.Text = "Type"
        Me.lblType.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbCredit
        '
        Me.cbCredit.AutoSize = True
        Me.cbCredit.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbCredit.Location = New System.Drawing.Point(9, 216)
        Me.cbCredit.Name = "cbCredit"
        Me.cbCredit.Size = New System.Drawing.Size(73, 20)
        Me.cbCredit.TabIndex = 179
        Me.cbCredit.Text = "Use credit"
        Me.cbCredit.UseVisualStyleBackColor = True
        '
        'lblValidity
        '
        Me.lblValidity.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblValidity.Location = New System.Drawing.Point(7, 295)
        Me.lblValidity.Name = "lblValidity"
        Me.lblValidity.Size = New System.Drawing.Size(119, 19)
        Me.lblValidity.TabIndex = 178
        Me.lblValidity.Text = "Card validity"
        Me.lblValidity.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dtpToT
        '
        Me.dtpToT.CalendarFont = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpToT.CustomFormat = "HH:59:59"
        Me.dtpToT.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpToT.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpToT.Location = New System.Drawing.Point(241, 342)
        Me.dtpToT.Name = "dtpToT"
        Me.dtpToT.ShowUpDown = True
        Me.dtpToT.Size = New System.Drawing.Size(83, 22)
        Me.dtpToT.TabIndex = 176
        Me.dtpToT.Value = New Date(2013, 2, 27, 12, 0, 0, 0)
        '
        'dtpFromT
        '
        Me.dtpFromT.CalendarFont = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpFromT.CustomFormat = "HH:00:00"
        Me.dtpFromT.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpFromT.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpFromT.Location = New System.Drawing.Point(241, 316)
        Me.dtpFromT.Name = "dtpFromT"
        Me.dtpFromT.ShowUpDown = True
        Me.dtpFromT.Size = New System.Drawing.Size(83, 22)
        Me.dtpFromT.TabIndex = 175
        Me.dtpFromT.Value = New Date(2013, 2, 27, 12, 0, 0, 0)
        '
        'lblValidTo
        '
        Me.lblValidTo.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblValidTo.Location = New System.Drawing.Point(26, 343)
        Me.lblValidTo.Name = "lblValidTo"
        Me.lblValidTo.Size = New System.Drawing.Size(100, 19)
        Me.lblValidTo.TabIndex = 172
        Me.lblValidTo.Text = "To"
        Me.lblValidTo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnCamera1
        '
        Me.btnCamera1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCamera1.Image = CType(resources.GetObject("btnCamera1.Image"), System.Drawing.Image)
        Me.btnCamera1.Location = New System.Drawing.Point(348, 222)
        Me.btnCamera1.Name = "btnCamera1"
        Me.btnCamera1.Size = New System.Drawing.Size(43, 43)
        Me.btnCamera1.TabIndex = 174
        Me.btnCamera1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnCamera1.UseVisualStyleBackColor = True
        '
        'lblValidFrom
        '
        Me.lblValidFrom.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblValidFrom.Location = New System.Drawing.Point(26, 319)
        Me.lblValidFrom.Name = "lblValidFrom"
        Me.lblValidFrom.Size = New System.Drawing.Size(100, 19)
        Me.lblValidFrom.TabIndex = 171
        Me.lblValidFrom.Text = "From"
        Me.lblValidFrom.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAccessLevel
        '
        Me.lblAccessLevel.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAccessLevel.Location = New System.Drawing.Point(6, 38)
        Me.lblAccessLevel.Name = "lblAccessLevel"
        Me.lblAccessLevel.Size = New System.Drawing.Size(119, 19)
        Me.lblAccessLevel.TabIndex = 170
        Me.lblAccessLevel.Text = "Access level"
        Me.lblAccessLevel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboAL
        '
        Me.cboAL.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAL.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboAL.FormattingEnabled = True
        Me.cboAL.Location = New System.Drawing.Point(131, 34)
        Me.cboAL.Name = "cboAL"
        Me.cboAL.Size = New System.Drawing.Size(246, 24)
        Me.cboAL.TabIndex = 1
        '
        'dtpToD
        '
        Me.dtpToD.CalendarFont = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpToD.CustomFormat = "dd/MM/yyyy"
        Me.dtpToD.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpToD.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpToD.Location = New System.Drawing.Point(132, 342)
        Me.dtpToD.Name = "dtpToD"
        Me.dtpToD.Size = New System.Drawing.Size(103, 22)
        Me.dtpToD.TabIndex = 12
        '
        'PicFoto
        '
        Me.PicFoto.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PicFoto.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PicFoto.ContextMenuStrip = Me.cmsImage
        Me.PicFoto.ImageLocation = ""
        Me.PicFoto.Location = New System.Drawing.Point(218, 175)
        Me.PicFoto.Name = "PicFoto"
        Me.PicFoto.Size = New System.Drawing.Size(123, 136)
        Me.PicFoto.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PicFoto.TabIndex = 167
        Me.PicFoto.TabStop = False
        '
        'cmsImage
        '
        Me.cmsImage.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiCopyImage, Me.tsmiPasteImage, Me.tsmiSaveImageToFile})
        Me.cmsImage.Name = "cmsImage"
        Me.cmsImage.Size = New System.Drawing.Size(132, 70)
        '
        'tsmiCopyImage
        '
        Me.tsmiCopyImage.Name = "tsmiCopyImage"
        Me.tsmiCopyImage.Size = New System.Drawing.Size(131, 22)
        Me.tsmiCopyImage.Text = "Copy"
        '
        'tsmiPasteImage
        '
        Me.tsmiPasteImage.Name = "tsmiPasteImage"
        Me.tsmiPasteImage.Size = New System.Drawing.Size(131, 22)
        Me.tsmiPasteImage.Text = "Paste"
        '
        'tsmiSaveImageToFile
        '
        Me.tsmiSaveImageToFile.Name = "tsmiSaveImageToFile"
        Me.tsmiSaveImageToFile.Size = New System.Drawing.Size(131, 22)
        Me.tsmiSaveImageToFile.Text = "Save to file"
        '
        'chkPrivacyOverride
        '
        Me.chkPrivacyOverride.AutoSize = True
        Me.chkPrivacyOverride.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chkPrivacyOverride.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPrivacyOverride.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chkPrivacyOverride.Location = New System.Drawing.Point(10, 179)
        Me.chkPrivacyOverride.Name = "chkPrivacyOverride"
        Me.chkPrivacyOverride.Size = New System.Drawing.Size(116, 20)
        Me.chkPrivacyOverride.TabIndex = 7
        Me.chkPrivacyOverride.Text = "Privacy override"
        Me.chkPrivacyOverride.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chkPrivacyOverride.UseVisualStyleBackColor = True
        '
        'dtpFromD
        '
        Me.dtpFromD.CalendarFont = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpFromD.CustomFormat = "dd/MM/yyyy"
        Me.dtpFromD.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpFromD.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpFromD.Location = New System.Drawing.Point(132, 316)
        Me.dtpFromD.Name = "dtpFromD"
        Me.dtpFromD.Size = New System.Drawing.Size(103, 22)
        Me.dtpFromD.TabIndex = 10
        '
        'cbToggle
        '
        Me.cbToggle.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbToggle.Location = New System.Drawing.Point(10, 154)
        Me.cbToggle.Name = "cbToggle"
        Me.cbToggle.Size = New System.Drawing.Size(400, 20)
        Me.cbToggle.TabIndex = 6
        Me.cbToggle.Text = "Toggle lock"
        Me.cbToggle.UseVisualStyleBackColor = True
        '
        'btnRemovePicture1
        '
        Me.btnRemovePicture1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnRemovePicture1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRemovePicture1.Image = CType(resources.GetObject("btnRemovePicture1.Image"), System.Drawing.Image)
        Me.btnRemovePicture1.Location = New System.Drawing.Point(348, 267)
        Me.btnRemovePicture1.Name = "btnRemovePicture1"
        Me.btnRemovePicture1.Size = New System.Drawing.Size(43, 43)
        Me.btnRemovePicture1.TabIndex = 9
        Me.btnRemovePicture1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnRemovePicture1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnRemovePicture1.UseVisualStyleBackColor = True
        '
        'btnAddPicture1
        '
        Me.btnAddPicture1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAddPicture1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAddPicture1.Image = CType(resources.GetObject("btnAddPicture1.Image"), System.Drawing.Image)
        Me.btnAddPicture1.Location = New System.Drawing.Point(348, 177)
        Me.btnAddPicture1.Name = "btnAddPicture1"
        Me.btnAddPicture1.Size = New System.Drawing.Size(43, 43)
        Me.btnAddPicture1.TabIndex = 8
        Me.btnAddPicture1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnAddPicture1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnAddPicture1.UseVisualStyleBackColor = True
        '
        'tabUser
        '
        Me.tabUser.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tabUser.Controls.Add(Me.btnRename)
        Me.tabUser.Controls.Add(Me.txtDetails3)
        Me.tabUser.Controls.Add(Me.lblDetails3)
        Me.tabUser.Controls.Add(Me.txtDetails2)
        Me.tabUser.Controls.Add(Me.lblDetails2)
        Me.tabUser.Controls.Add(Me.txtDetails1)
        Me.tabUser.Controls.Add(Me.lblDetails1)
        Me.tabUser.Controls.Add(Me.lblEmail)
        Me.tabUser.Controls.Add(Me.txtDetails)
        Me.tabUser.Controls.Add(Me.txtEmail)
        Me.tabUser.Controls.Add(Me.lblDetails)
        Me.tabUser.Controls.Add(Me.lblJob)
        Me.tabUser.Controls.Add(Me.txtTel)
        Me.tabUser.Controls.Add(Me.lblTel)
        Me.tabUser.Controls.Add(Me.txtJobTitle)
        Me.tabUser.Controls.Add(Me.txtAddress)
        Me.tabUser.Controls.Add(Me.lblAddress)
        Me.tabUser.Controls.Add(Me.lblEmployeeID)
        Me.tabUser.Controls.Add(Me.txtEmployeeID)
        Me.tabUser.Location = New System.Drawing.Point(4, 28)
        Me.tabUser.Name = "tabUser"
        Me.tabUser.Padding = New System.Windows.Forms.Padding(3)
        Me.tabUser.Size = New System.Drawing.Size(418, 378)
        Me.tabUser.TabIndex = 1
        Me.tabUser.Text = "User details"
        Me.tabUser.UseVisualStyleBackColor = True
        '
        'btnRename
        '
        Me.btnRename.Location = New System.Drawing.Point(71, 414)
        Me.btnRename.Name = "btnRename"
        Me.btnRename.Size = New System.Drawing.Size(98, 45)
        Me.btnRename.TabIndex = 175
        Me.btnRename.Text = "Rename details"
        Me.btnRename.UseVisualStyleBackColor = True
        Me.btnRename.Visible = False
        '
        'txtDetails3
        '
        Me.txtDetails3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDetails3.Location = New System.Drawing.Point(169, 302)
        Me.txtDetails3.MaxLength = 255
        Me.txtDetails3.Multiline = True
        Me.txtDetails3.Name = "txtDetails3"
        Me.txtDetails3.Size = New System.Drawing.Size(238, 51)
        Me.txtDetails3.TabIndex = 173
        '
        'lblDetails3
        '
        Me.lblDetails3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDetails3.Location = New System.Drawing.Point(28, 305)
        Me.lblDetails3.Name = "lblDetails3"
        Me.lblDetails3.Size = New System.Drawing.Size(135, 19)
        Me.lblDetails3.TabIndex = 174
        Me.lblDetails3.Text = "Details 3"
        Me.lblDetails3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDetails2
        '
        Me.txtDetails2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDetails2.Location = New System.Drawing.Point(170, 244)
        Me.txtDetails2.MaxLength = 255
        Me.txtDetails2.Multiline = True
        Me.txtDetails2.Name = "txtDetails2"
        Me.txtDetails2.Size = New System.Drawing.Size(238, 51)
        Me.txtDetails2.TabIndex = 171
        '
        'lblDetails2
        '
        Me.lblDetails2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDetails2.Location = New System.Drawing.Point(28, 247)
        Me.lblDetails2.Name = "lblDetails2"
        Me.lblDetails2.Size = New System.Drawing.Size(135, 19)
        Me.lblDetails2.TabIndex = 172
        Me.lblDetails2.Text = "Details 2"
        Me.lblDetails2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDetails1
        '
        Me.txtDetails1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDetails1.Location = New System.Drawing.Point(169, 186)
        Me.txtDetails1.MaxLength = 255
        Me.txtDetails1.Multiline = True
        Me.txtDetails1.Name = "txtDetails1"
        Me.txtDetails1.Size = New System.Drawing.Size(238, 51)
        Me.txtDetails1.TabIndex = 169
        '
        'lblDetails1
        '
        Me.lblDetails1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDetails1.Location = New System.Drawing.Point(28, 189)
        Me.lblDetails1.Name = "lblDetails1"
        Me.lblDetails1.Size = New System.Drawing.Size(135, 19)
        Me.lblDetails1.TabIndex = 170
        Me.lblDetails1.Text = "Details 1"
        Me.lblDetails1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblEmail
        '
        Me.lblEmail.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEmail.Location = New System.Drawing.Point(28, 160)
        Me.lblEmail.Name = "lblEmail"
        Me.lblEmail.Size = New System.Drawing.Size(135, 19)
        Me.lblEmail.TabIndex = 168
        Me.lblEmail.Text = "Email"
        Me.lblEmail.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDetails
        '
        Me.txtDetails.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDetails.Location = New System.Drawing.Point(169, 42)
        Me.txtDetails.MaxLength = 255
        Me.txtDetails.Name = "txtDetails"
        Me.txtDetails.Size = New System.Drawing.Size(238, 22)
        Me.txtDetails.TabIndex = 12
        '
        'txtEmail
        '
        Me.txtEmail.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmail.Location = New System.Drawing.Point(169, 159)
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(238, 22)
        Me.txtEmail.TabIndex = 16
        '
        'lblDetails
        '
        Me.lblDetails.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDetails.Location = New System.Drawing.Point(28, 45)
        Me.lblDetails.Name = "lblDetails"
        Me.lblDetails.Size = New System.Drawing.Size(135, 19)
        Me.lblDetails.TabIndex = 158
        Me.lblDetails.Text = "Details"
        Me.lblDetails.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblJob
        '
        Me.lblJob.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblJob.Location = New System.Drawing.Point(28, 131)
        Me.lblJob.Name = "lblJob"
        Me.lblJob.Size = New System.Drawing.Size(135, 19)
        Me.lblJob.TabIndex = 166
        Me.lblJob.Text = "Job title"
        Me.lblJob.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtTel
        '
        Me.txtTel.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTel.Location = New System.Drawing.Point(169, 70)
        Me.txtTel.Name = "txtTel"
        Me.txtTel.Size = New System.Drawing.Size(238, 22)
        Me.txtTel.TabIndex = 13
        '
        'lblTel
        '
        Me.lblTel.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTel.Location = New System.Drawing.Point(28, 71)
        Me.lblTel.Name = "lblTel"
        Me.lblTel.Size = New System.Drawing.Size(135, 19)
        Me.lblTel.TabIndex = 160
        Me.lblTel.Text = "Tel."
        Me.lblTel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtJobTitle
        '
        Me.txtJobTitle.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtJobTitle.Location = New System.Drawing.Point(169, 130)
        Me.txtJobTitle.Name = "txtJobTitle"
        Me.txtJobTitle.Size = New System.Drawing.Size(238, 22)
        Me.txtJobTitle.TabIndex = 15
        '
        'txtAddress
        '
        Me.txtAddress.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAddress.Location = New System.Drawing.Point(169, 99)
        Me.txtAddress.Name = "txtAddress"
        Me.txtAddress.Size = New System.Drawing.Size(238, 22)
        Me.txtAddress.TabIndex = 14
        '
        'lblAddress
        '
        Me.lblAddress.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAddress.Location = New System.Drawing.Point(28, 100)
        Me.lblAddress.Name = "lblAddress"
        Me.lblAddress.Size = New System.Drawing.Size(135, 19)
        Me.lblAddress.TabIndex = 162
        Me.lblAddress.Text = "Address"
        Me.lblAddress.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblEmployeeID
        '
        Me.lblEmployeeID.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEmployeeID.Location = New System.Drawing.Point(28, 15)
        Me.lblEmployeeID.Name = "lblEmployeeID"
        Me.lblEmployeeID.Size = New System.Drawing.Size(135, 19)
        Me.lblEmployeeID.TabIndex = 164
        Me.lblEmployeeID.Text = "Employee ID"
        Me.lblEmployeeID.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtEmployeeID
        '
        Me.txtEmployeeID.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmployeeID.Location = New System.Drawing.Point(169, 14)
        Me.txtEmployeeID.Name = "txtEmployeeID"
        Me.txtEmployeeID.Size = New System.Drawing.Size(238, 22)
        Me.txtEmployeeID.TabIndex = 11
        '
        'gbCredit
        '
        Me.gbCredit.Controls.Add(Me.lblCreditAmount1)
        Me.gbCredit.Controls.Add(Me.lblCreditAmount)
        Me.gbCredit.Controls.Add(Me.btnManageCredit)
        Me.gbCredit.Controls.Add(Me.btnCreditHistory)
        Me.gbCredit.Enabled = False
        Me.gbCredit.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbCredit.Location = New System.Drawing.Point(221, 416)
        Me.gbCredit.Name = "gbCredit"
        Me.gbCredit.Size = New System.Drawing.Size(419, 88)
        Me.gbCredit.TabIndex = 180
        Me.gbCredit.TabStop = False
        Me.gbCredit.Text = "Credit details"
        '
        'lblCreditAmount1
        '
        Me.lblCreditAmount1.Location = New System.Drawing.Point(279, 14)
        Me.lblCreditAmount1.Name = "lblCreditAmount1"
        Me.lblCreditAmount1.Size = New System.Drawing.Size(100, 23)
        Me.lblCreditAmount1.TabIndex = 160
        Me.lblCreditAmount1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCreditAmount
        '
        Me.lblCreditAmount.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCreditAmount.Location = New System.Drawing.Point(9, 14)
        Me.lblCreditAmount.Name = "lblCreditAmount"
        Me.lblCreditAmount.Size = New System.Drawing.Size(263, 23)
        Me.lblCreditAmount.TabIndex = 135
        Me.lblCreditAmount.Text = "Credit amount (total)"
        Me.lblCreditAmount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnManageCredit
        '
        Me.btnManageCredit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnManageCredit.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnManageCredit.Location = New System.Drawing.Point(54, 42)
        Me.btnManageCredit.Name = "btnManageCredit"
        Me.btnManageCredit.Size = New System.Drawing.Size(133, 34)
        Me.btnManageCredit.TabIndex = 158
        Me.btnManageCredit.Text = "Manage"
        Me.btnManageCredit.UseVisualStyleBackColor = True
        '
        'btnCreditHistory
        '
        Me.btnCreditHistory.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCreditHistory.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCreditHistory.Location = New System.Drawing.Point(210, 42)
        Me.btnCreditHistory.Name = "btnCreditHistory"
        Me.btnCreditHistory.Size = New System.Drawing.Size(133, 34)
        Me.btnCreditHistory.TabIndex = 159
        Me.btnCreditHistory.Text = "History"
        Me.btnCreditHistory.UseVisualStyleBackColor = True
        '
        'sfdSaveImage
        '
        Me.sfdSaveImage.DefaultExt = "jpg"
        Me.sfdSaveImage.Filter = "Image Files (*.JPG)|*.jpg;*"
        Me.sfdSaveImage.SupportMultiDottedExtensions = True
        '
        'ofdFoto
        '
        Me.ofdFoto.Filter = "Image Files (*.JPG, *.PNG, *.WMF, *.GIF, *.ICO, *.BMP)|*.jpg;*.png;*.wmf;*.gif;*." & _
    "ico;*.bmp"
        Me.ofdFoto.InitialDirectory = "Images"
        Me.ofdFoto.RestoreDirectory = True
        Me.ofdFoto.SupportMultiDottedExtensions = True
        '
        'btnFilter
        '
        Me.btnFilter.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFilter.Location = New System.Drawing.Point(15, 470)
        Me.btnFilter.Name = "btnFilter"
        Me.btnFilter.Size = New System.Drawing.Size(98, 42)
        Me.btnFilter.TabIndex = 156
        Me.btnFilter.Text = "Filter"
        Me.btnFilter.UseVisualStyleBackColor = True
        '
        'btnReset
        '
        Me.btnReset.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnReset.Location = New System.Drawing.Point(114, 470)
        Me.btnReset.Name = "btnReset"
        Me.btnReset.Size = New System.Drawing.Size(98, 42)
        Me.btnReset.TabIndex = 157
        Me.btnReset.Text = "Reset"
        Me.btnReset.UseVisualStyleBackColor = True
        '
        'btnReplace
        '
        Me.btnReplace.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnReplace.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnReplace.Image = CType(resources.GetObject("btnReplace.Image"), System.Drawing.Image)
        Me.btnReplace.Location = New System.Drawing.Point(155, 517)
        Me.btnReplace.Name = "btnReplace"
        Me.btnReplace.Size = New System.Drawing.Size(130, 62)
        Me.btnReplace.TabIndex = 159
        Me.btnReplace.Text = "Replacement card"
        Me.btnReplace.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnReplace.UseVisualStyleBackColor = True
        '
        'picHelp
        '
        Me.picHelp.Image = CType(resources.GetObject("picHelp.Image"), System.Drawing.Image)
        Me.picHelp.Location = New System.Drawing.Point(1, 547)
        Me.picHelp.Name = "picHelp"
        Me.picHelp.Size = New System.Drawing.Size(32, 32)
        Me.picHelp.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picHelp.TabIndex = 181
        Me.picHelp.TabStop = False
        '
        'lblSearchFilter
        '
        Me.lblSearchFilter.AutoSize = True
        Me.lblSearchFilter.ForeColor = System.Drawing.Color.Red
        Me.lblSearchFilter.Location = New System.Drawing.Point(65, 454)
        Me.lblSearchFilter.Name = "lblSearchFilter"
        Me.lblSearchFilter.Size = New System.Drawing.Size(105, 13)
        Me.lblSearchFilter.TabIndex = 182
        Me.lblSearchFilter.Text = "Search filter is active"
        Me.lblSearchFilter.Visible = False
        '
        'gbSearchCardID
        '
        Me.gbSearchCardID.Controls.Add(Me.cboSearchCardID)
        Me.gbSearchCardID.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbSearchCardID.Location = New System.Drawing.Point(9, 51)
        Me.gbSearchCardID.Name = "gbSearchCardID"
        Me.gbSearchCardID.Size = New System.Drawing.Size(206, 48)
        Me.gbSearchCardID.TabIndex = 183
        Me.gbSearchCardID.TabStop = False
        Me.gbSearchCardID.Text = "Search"
        '
        'cboSearchCardID
        '
        Me.cboSearchCardID.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cboSearchCardID.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboSearchCardID.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cboSearchCardID.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSearchCardID.FormattingEnabled = True
        Me.cboSearchCardID.Location = New System.Drawing.Point(3, 18)
        Me.cboSearchCardID.Name = "cboSearchCardID"
        Me.cboSearchCardID.Size = New System.Drawing.Size(200, 24)
        Me.cboSearchCardID.TabIndex = 0
        '
        'frmUsers
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(654, 582)
        Me.Controls.Add(Me.gbSearchCardID)
        Me.Controls.Add(Me.lblSearchFilter)
        Me.Controls.Add(Me.picHelp)
        Me.Controls.Add(Me.gbCredit)
        Me.Controls.Add(Me.btnReplace)
        Me.Controls.Add(Me.btnReset)
        Me.Controls.Add(Me.btnFilter)
        Me.Controls.Add(Me.TabUsers)
        Me.Controls.Add(Me.gbSearchUser)
        Me.Controls.Add(Me.btnEdit)
        Me.Controls.Add(Me.btnCard)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.gbUsersList)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmUsers"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = " "
        Me.gbUsersList.ResumeLayout(False)
        CType(Me.dgvUsers, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbSearchUser.ResumeLayout(False)
        Me.TabUsers.ResumeLayout(False)
        Me.tabAccess.ResumeLayout(False)
        Me.tabAccess.PerformLayout()
        CType(Me.PicFoto, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmsImage.ResumeLayout(False)
        Me.tabUser.ResumeLayout(False)
        Me.tabUser.PerformLayout()
        Me.gbCredit.ResumeLayout(False)
        CType(Me.picHelp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbSearchCardID.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents gbUsersList As System.Windows.Forms.GroupBox
    Friend WithEvents dgvUsers As System.Windows.Forms.DataGridView
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents lblDepartment As System.Windows.Forms.Label
    Friend WithEvents cboDepartment As System.Windows.Forms.ComboBox
    Friend WithEvents lblCardID As System.Windows.Forms.Label
    Friend WithEvents txtCardID As System.Windows.Forms.TextBox
    Friend WithEvents btnEdit As System.Windows.Forms.Button
    Friend WithEvents gbSearchUser As System.Windows.Forms.GroupBox
    Friend WithEvents cboSearchUser As System.Windows.Forms.ComboBox
    Friend WithEvents btnCard As System.Windows.Forms.Button
    Friend WithEvents TabUsers As System.Windows.Forms.TabControl
    Friend WithEvents tabAccess As System.Windows.Forms.TabPage
    Friend WithEvents tabUser As System.Windows.Forms.TabPage
    Friend WithEvents chkPrivacyOverride As System.Windows.Forms.CheckBox
    Friend WithEvents cbToggle As System.Windows.Forms.CheckBox
    Friend WithEvents dtpToD As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpFromD As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblEmail As System.Windows.Forms.Label
    Friend WithEvents txtDetails As System.Windows.Forms.TextBox
    Friend WithEvents txtEmail As System.Windows.Forms.TextBox
    Friend WithEvents lblDetails As System.Windows.Forms.Label
    Friend WithEvents lblJob As System.Windows.Forms.Label
    Friend WithEvents txtTel As System.Windows.Forms.TextBox
    Friend WithEvents lblTel As System.Windows.Forms.Label
    Friend WithEvents txtJobTitle As System.Windows.Forms.TextBox
    Friend WithEvents txtAddress As System.Windows.Forms.TextBox
    Friend WithEvents lblAddress As System.Windows.Forms.Label
    Friend WithEvents lblEmployeeID As System.Windows.Forms.Label
    Friend WithEvents txtEmployeeID As System.Windows.Forms.TextBox
    Friend WithEvents lblAccessLevel As System.Windows.Forms.Label
    Friend WithEvents cboAL As System.Windows.Forms.ComboBox
    Friend WithEvents lblValidTo As System.Windows.Forms.Label
    Friend WithEvents lblValidFrom As System.Windows.Forms.Label
    Friend WithEvents cmsImage As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmiCopyImage As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiPasteImage As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiSaveImageToFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents sfdSaveImage As System.Windows.Forms.SaveFileDialog
    Friend WithEvents ofdFoto As System.Windows.Forms.OpenFileDialog
    Friend WithEvents dtpToT As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpFromT As System.Windows.Forms.DateTimePicker
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents btnCamera1 As System.Windows.Forms.Button
    Friend WithEvents PicFoto As System.Windows.Forms.PictureBox
    Friend WithEvents btnRemovePicture1 As System.Windows.Forms.Button
    Friend WithEvents btnAddPicture1 As System.Windows.Forms.Button
    Friend WithEvents lblValidity As System.Windows.Forms.Label
    Friend WithEvents txtDetails3 As System.Windows.Forms.TextBox
    Friend WithEvents lblDetails3 As System.Windows.Forms.Label
    Friend WithEvents txtDetails2 As System.Windows.Forms.TextBox
    Friend WithEvents lblDetails2 As System.Windows.Forms.Label
    Friend WithEvents txtDetails1 As System.Windows.Forms.TextBox
    Friend WithEvents lblDetails1 As System.Windows.Forms.Label
    Friend WithEvents btnFilter As System.Windows.Forms.Button
    Friend WithEvents btnReset As System.Windows.Forms.Button
    Friend WithEvents btnRename As System.Windows.Forms.Button
    Friend WithEvents lblCreditAmount As System.Windows.Forms.Label
    Friend WithEvents cbCredit As System.Windows.Forms.CheckBox
    Friend WithEvents btnManageCredit As System.Windows.Forms.Button
    Friend WithEvents btnReplace As System.Windows.Forms.Button
    Friend WithEvents gbCredit As System.Windows.Forms.GroupBox
    Friend WithEvents btnCreditHistory As System.Windows.Forms.Button
    Friend WithEvents lblCreditAmount1 As System.Windows.Forms.Label
    Friend WithEvents picHelp As System.Windows.Forms.PictureBox
    Friend WithEvents lblSearchFilter As System.Windows.Forms.Label
    Friend WithEvents lblNoUsers As System.Windows.Forms.Label
    Friend WithEvents gbSearchCardID As System.Windows.Forms.GroupBox
    Friend WithEvents cboSearchCardID As System.Windows.Forms.ComboBox
    Friend WithEvents colID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colCardID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cbTokenType As System.Windows.Forms.ComboBox
    Friend WithEvents lblColor As System.Windows.Forms.Label
    Friend WithEvents lblType As System.Windows.Forms.Label
    Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog
    Friend WithEvents lblSelectedColor As System.Windows.Forms.Label

End Class
