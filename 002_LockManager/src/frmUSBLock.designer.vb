Partial Class frmUSBLock
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmUSBLock))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.btnConnect = New System.Windows.Forms.Button()
        Me.tabMain = New System.Windows.Forms.TabControl()
        Me.tabGetConfig = New System.Windows.Forms.TabPage()
        Me.gbAutoOpen = New System.Windows.Forms.GroupBox()
        Me.dgvAutoOpen = New System.Windows.Forms.DataGridView()
        Me.colAction = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.colM = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.colTu = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.colW = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.colTh = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.colF = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.colSa = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.colSu = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.colHol = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.gbInitLock = New System.Windows.Forms.GroupBox()
        Me.cboLock = New System.Windows.Forms.ComboBox()
        Me.lblSelectLock = New System.Windows.Forms.Label()
        Me.btnInit = New System.Windows.Forms.Button()
        Me.gbBattery = New System.Windows.Forms.GroupBox()
        Me.lblBatteryLow = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.lblBattery = New System.Windows.Forms.Label()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.lblNoOpenings = New System.Windows.Forms.Label()
        Me.gbLockConfig = New System.Windows.Forms.GroupBox()
        Me.txtHolidays = New System.Windows.Forms.TextBox()
        Me.lblHolidays = New System.Windows.Forms.Label()
        Me.lblLockRelay = New System.Windows.Forms.Label()
        Me.txtCreditStatus = New System.Windows.Forms.TextBox()
        Me.txtLTO = New System.Windows.Forms.TextBox()
        Me.txtSector = New System.Windows.Forms.TextBox()
        Me.txtWD = New System.Windows.Forms.TextBox()
        Me.txtConfigDate = New System.Windows.Forms.TextBox()
        Me.lblSectorNo = New System.Windows.Forms.Label()
        Me.lblWeekday = New System.Windows.Forms.Label()
        Me.lblTime = New System.Windows.Forms.Label()
        Me.lblCredit = New System.Windows.Forms.Label()
        Me.gbValidity = New System.Windows.Forms.GroupBox()
        Me.lblValidityDays = New System.Windows.Forms.Label()
        Me.lblPRVD = New System.Windows.Forms.Label()
        Me.lblValidityHours = New System.Windows.Forms.Label()
        Me.lblPRVH = New System.Windows.Forms.Label()
        Me.gbDST = New System.Windows.Forms.GroupBox()
        Me.lblWinter = New System.Windows.Forms.Label()
        Me.cbDST = New System.Windows.Forms.CheckBox()
        Me.lblSummer = New System.Windows.Forms.Label()
        Me.lblDSTWinter = New System.Windows.Forms.Label()
        Me.lblDSTSummer = New System.Windows.Forms.Label()
        Me.gbUSBCommands = New System.Windows.Forms.GroupBox()
        Me.btnGetDateTime = New System.Windows.Forms.Button()
        Me.gbReadEvents = New System.Windows.Forms.GroupBox()
        Me.pbReadEvents = New System.Windows.Forms.ProgressBar()
        Me.btnGetEvents = New System.Windows.Forms.Button()
        Me.btnSetDateTime = New System.Windows.Forms.Button()
        Me.txtLock = New System.Windows.Forms.TextBox()
        Me.tabBlacklist = New System.Windows.Forms.TabPage()
        Me.gbCardsBL = New System.Windows.Forms.GroupBox()
        Me.dgvCards = New System.Windows.Forms.DataGridView()
        Me.colUser = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colCardType = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colIssueDate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colValidFrom = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colValidTo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colBlUntil = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colCardID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colBlacklisted = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.dtpToD = New System.Windows.Forms.DateTimePicker()
        Me.btnUploadBL = New System.Windows.Forms.Button()
        Me.lblBLAccess = New System.Windows.Forms.Label()
        Me.btnRemoveAllBL = New System.Windows.Forms.Button()
        Me.btnRemoveBL = New System.Windows.Forms.Button()
        Me.gbReadBlacklist = New System.Windows.Forms.GroupBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.lblBlacklistTotal = New System.Windows.Forms.Label()
        Me.btnPrintBLEvents = New System.Windows.Forms.Button()
        Me.dgvBLEvents = New System.Windows.Forms.DataGridView()
        Me.colStatus = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colCard_ID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colBlacklistDate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colBlacklistedUntil = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btnGetBL = New System.Windows.Forms.Button()
        Me.gbReadBL = New System.Windows.Forms.GroupBox()
        Me.pbReadBL = New System.Windows.Forms.ProgressBar()
        Me.btnAddBL = New System.Windows.Forms.Button()
        Me.dgvAutoOpenINIT = New System.Windows.Forms.DataGridView()
        Me.colAction1 = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.colM1 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.colTu1 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.colW1 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.colTh1 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.colF1 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.colSa1 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.colSu1 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.ColHolInit = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.btnClear = New System.Windows.Forms.Button()
        Me.btnGetConfig = New System.Windows.Forms.Button()
        Me.btnBattery = New System.Windows.Forms.Button()
        Me.ofFirmware = New System.Windows.Forms.OpenFileDialog()
        Me.btnFirmwareUpdate = New System.Windows.Forms.Button()
        Me.picHelp = New System.Windows.Forms.PictureBox()
        Me.btnUploadConfig = New System.Windows.Forms.Button()
        Me.lblReaderType = New System.Windows.Forms.Label()
        Me.lblProductTypeName = New System.Windows.Forms.Label()
        Me.lblFirmwareVer = New System.Windows.Forms.Label()
        Me.lblFWVer = New System.Windows.Forms.Label()
        Me.lblDoor = New System.Windows.Forms.Label()
        Me.lblLockName = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.btnFirmwareInfo = New System.Windows.Forms.Button()
        Me.tabMain.SuspendLayout()
        Me.tabGetConfig.SuspendLayout()
        Me.gbAutoOpen.SuspendLayout()
        CType(Me.dgvAutoOpen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbInitLock.SuspendLayout()
        Me.gbBattery.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbLockConfig.SuspendLayout()
        Me.gbValidity.SuspendLayout()
        Me.gbDST.SuspendLayout()
        Me.gbUSBCommands.SuspendLayout()
        Me.gbReadEvents.SuspendLayout()
        Me.tabBlacklist.SuspendLayout()
        Me.gbCardsBL.SuspendLayout()
        CType(Me.dgvCards, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbReadBlacklist.SuspendLayout()
        CType(Me.dgvBLEvents, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbReadBL.SuspendLayout()
        CType(Me.dgvAutoOpenINIT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picHelp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnExit
        '
        Me.btnExit.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExit.Image = CType(resources.GetObject("btnExit.Image"), System.Drawing.Image)
        Me.btnExit.Location = New System.Drawing.Point(638, 564)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(112, 38)
        Me.btnExit.TabIndex = 47
        Me.btnExit.Text = "Exit"
        Me.btnExit.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnExit.UseVisualStyleBackColor = True
        '
        'btnConnect
        '
        Me.btnConnect.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnConnect.Image = My.Resources.Resources.connecttolock
        Me.btnConnect.Location = New System.Drawing.Point(9, 7)
        Me.btnConnect.Name = "btnConnect"
        Me.btnConnect.Size = New System.Drawing.Size(163, 50)
        Me.btnConnect.TabIndex = 42
        Me.btnConnect.Text = "Connect"
        Me.btnConnect.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnConnect.UseVisualStyleBackColor = True
        '
        'tabMain
        '
        Me.tabMain.Controls.Add(Me.tabGetConfig)
        Me.tabMain.Controls.Add(Me.tabBlacklist)
        Me.tabMain.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabMain.Location = New System.Drawing.Point(5, 74)
        Me.tabMain.Name = "tabMain"
        Me.tabMain.SelectedIndex = 0
        Me.tabMain.Size = New System.Drawing.Size(778, 484)
        Me.tabMain.TabIndex = 41
        '
        'tabGetConfig
        '
        Me.tabGetConfig.Controls.Add(Me.gbAutoOpen)
        Me.tabGetConfig.Controls.Add(Me.gbInitLock)
        Me.tabGetConfig.Controls.Add(Me.gbBattery)
        Me.tabGetConfig.Controls.Add(Me.gbLockConfig)
        Me.tabGetConfig.Controls.Add(Me.gbValidity)
        Me.tabGetConfig.Controls.Add(Me.gbDST)
        Me.tabGetConfig.Controls.Add(Me.gbUSBCommands)
        Me.tabGetConfig.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabGetConfig.Location = New System.Drawing.Point(4, 25)
        Me.tabGetConfig.Name = "tabGetConfig"
        Me.tabGetConfig.Size = New System.Drawing.Size(770, 455)
        Me.tabGetConfig.TabIndex = 4
        Me.tabGetConfig.Text = "Get config"
        Me.tabGetConfig.UseVisualStyleBackColor = True
        '
        'gbAutoOpen
        '
        Me.gbAutoOpen.Controls.Add(Me.dgvAutoOpen)
        Me.gbAutoOpen.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbAutoOpen.Location = New System.Drawing.Point(6, 258)
        Me.gbAutoOpen.Name = "gbAutoOpen"
        Me.gbAutoOpen.Size = New System.Drawing.Size(761, 98)
        Me.gbAutoOpen.TabIndex = 134
        Me.gbAutoOpen.TabStop = False
        Me.gbAutoOpen.Text = "Automatic openings"
        '
        'dgvAutoOpen
        '
        Me.dgvAutoOpen.AllowUserToAddRows = False
        Me.dgvAutoOpen.AllowUserToDeleteRows = False
        Me.dgvAutoOpen.BackgroundColor = System.Drawing.Color.White
        Me.dgvAutoOpen.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvAutoOpen.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colAction, Me.colM, Me.colTu, Me.colW, Me.colTh, Me.colF, Me.colSa, Me.colSu, Me.colHol})
        Me.dgvAutoOpen.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvAutoOpen.Location = New System.Drawing.Point(3, 18)
        Me.dgvAutoOpen.Name = "dgvAutoOpen"
        Me.dgvAutoOpen.ReadOnly = True
        Me.dgvAutoOpen.RowHeadersVisible = False
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgvAutoOpen.RowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvAutoOpen.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvAutoOpen.Size = New System.Drawing.Size(755, 77)
        Me.dgvAutoOpen.TabIndex = 45
        '
        'colAction
        '
        Me.colAction.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colAction.HeaderText = "Action"
        Me.colAction.Name = "colAction"
        Me.colAction.ReadOnly = True
        '
        'colM
        '
        Me.colM.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.colM.HeaderText = "M"
        Me.colM.Name = "colM"
        Me.colM.ReadOnly = True
        Me.colM.Width = 25
        '
        'colTu
        '
        Me.colTu.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.colTu.HeaderText = "Tu"
        Me.colTu.Name = "colTu"
        Me.colTu.ReadOnly = True
        Me.colTu.Width = 28
        '
        'colW
        '
        Me.colW.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.colW.HeaderText = "W"
        Me.colW.Name = "colW"
        Me.colW.ReadOnly = True
        Me.colW.Width = 27
        '
        'colTh
        '
        Me.colTh.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.colTh.HeaderText = "Th"
        Me.colTh.Name = "colTh"
        Me.colTh.ReadOnly = True
        Me.colTh.Width = 28
        '
        'colF
        '
        Me.colF.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.colF.HeaderText = "F"
        Me.colF.Name = "colF"
        Me.colF.ReadOnly = True
        Me.colF.Width = 22
        '
        'colSa
        '
        Me.colSa.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.colSa.HeaderText = "Sa"
        Me.colSa.Name = "colSa"
        Me.colSa.ReadOnly = True
        Me.colSa.Width = 30
        '
        'colSu
        '
        Me.colSu.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.colSu.HeaderText = "Su"
        Me.colSu.Name = "colSu"
        Me.colSu.ReadOnly = True
        Me.colSu.Width = 30
        '
        'colHol
        '
        Me.colHol.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.colHol.HeaderText = "colHol"
        Me.colHol.Name = "colHol"
        Me.colHol.ReadOnly = True
        Me.colHol.Width = 50
        '
        'gbInitLock
        '
        Me.gbInitLock.Controls.Add(Me.cboLock)
        Me.gbInitLock.Controls.Add(Me.lblSelectLock)
        Me.gbInitLock.Controls.Add(Me.btnInit)
        Me.gbInitLock.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbInitLock.Location = New System.Drawing.Point(476, 151)
        Me.gbInitLock.Name = "gbInitLock"
        Me.gbInitLock.Size = New System.Drawing.Size(287, 107)
        Me.gbInitLock.TabIndex = 51
        Me.gbInitLock.TabStop = False
        Me.gbInitLock.Text = "Initialize lock"
        '
        'cboLock
        '
        Me.cboLock.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cboLock.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboLock.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboLock.FormattingEnabled = True
        Me.cboLock.Location = New System.Drawing.Point(44, 35)
        Me.cboLock.Name = "cboLock"
        Me.cboLock.Size = New System.Drawing.Size(210, 26)
        Me.cboLock.TabIndex = 107
        '
        'lblSelectLock
        '
        Me.lblSelectLock.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSelectLock.Location = New System.Drawing.Point(98, 14)
        Me.lblSelectLock.Name = "lblSelectLock"
        Me.lblSelectLock.Size = New System.Drawing.Size(80, 20)
        Me.lblSelectLock.TabIndex = 106
        Me.lblSelectLock.Text = "Select lock"
        Me.lblSelectLock.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnInit
        '
        Me.btnInit.Image = CType(resources.GetObject("btnInit.Image"), System.Drawing.Image)
        Me.btnInit.Location = New System.Drawing.Point(60, 65)
        Me.btnInit.Name = "btnInit"
        Me.btnInit.Size = New System.Drawing.Size(182, 36)
        Me.btnInit.TabIndex = 8
        Me.btnInit.Text = "Init lock"
        Me.btnInit.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnInit.UseVisualStyleBackColor = True
        '
        'gbBattery
        '
        Me.gbBattery.Controls.Add(Me.lblBatteryLow)
        Me.gbBattery.Controls.Add(Me.PictureBox1)
        Me.gbBattery.Controls.Add(Me.lblBattery)
        Me.gbBattery.Controls.Add(Me.ProgressBar1)
        Me.gbBattery.Controls.Add(Me.lblNoOpenings)
        Me.gbBattery.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbBattery.Location = New System.Drawing.Point(250, 172)
        Me.gbBattery.Name = "gbBattery"
        Me.gbBattery.Size = New System.Drawing.Size(220, 86)
        Me.gbBattery.TabIndex = 48
        Me.gbBattery.TabStop = False
        Me.gbBattery.Text = "Battery status"
        '
        'lblBatteryLow
        '
        Me.lblBatteryLow.AutoSize = True
        Me.lblBatteryLow.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBatteryLow.ForeColor = System.Drawing.Color.Red
        Me.lblBatteryLow.Location = New System.Drawing.Point(111, 82)
        Me.lblBatteryLow.Name = "lblBatteryLow"
        Me.lblBatteryLow.Size = New System.Drawing.Size(76, 16)
        Me.lblBatteryLow.TabIndex = 41
        Me.lblBatteryLow.Text = "Low battery"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.battery
        Me.PictureBox1.Location = New System.Drawing.Point(6, 48)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(33, 31)
        Me.PictureBox1.TabIndex = 40
        Me.PictureBox1.TabStop = False
        '
        'lblBattery
        '
        Me.lblBattery.BackColor = System.Drawing.Color.Transparent
        Me.lblBattery.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBattery.ForeColor = System.Drawing.Color.Red
        Me.lblBattery.Location = New System.Drawing.Point(45, 52)
        Me.lblBattery.Name = "lblBattery"
        Me.lblBattery.Size = New System.Drawing.Size(48, 23)
        Me.lblBattery.TabIndex = 39
        Me.lblBattery.Text = "a"
        Me.lblBattery.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ProgressBar1
        '
        Me.ProgressBar1.BackColor = System.Drawing.Color.Red
        Me.ProgressBar1.ForeColor = System.Drawing.Color.RoyalBlue
        Me.ProgressBar1.Location = New System.Drawing.Point(93, 52)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(121, 23)
        Me.ProgressBar1.Step = 1
        Me.ProgressBar1.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.ProgressBar1.TabIndex = 20
        Me.ProgressBar1.Value = 77
        '
        'lblNoOpenings
        '
        Me.lblNoOpenings.Location = New System.Drawing.Point(45, 18)
        Me.lblNoOpenings.Name = "lblNoOpenings"
        Me.lblNoOpenings.Size = New System.Drawing.Size(169, 33)
        Me.lblNoOpenings.TabIndex = 42
        Me.lblNoOpenings.Text = "Number of openings"
        '
        'gbLockConfig
        '
        Me.gbLockConfig.Controls.Add(Me.txtHolidays)
        Me.gbLockConfig.Controls.Add(Me.lblHolidays)
        Me.gbLockConfig.Controls.Add(Me.lblLockRelay)
        Me.gbLockConfig.Controls.Add(Me.txtCreditStatus)
        Me.gbLockConfig.Controls.Add(Me.txtLTO)
        Me.gbLockConfig.Controls.Add(Me.txtSector)
        Me.gbLockConfig.Controls.Add(Me.txtWD)
        Me.gbLockConfig.Controls.Add(Me.txtConfigDate)
        Me.gbLockConfig.Controls.Add(Me.lblSectorNo)
        Me.gbLockConfig.Controls.Add(Me.lblWeekday)
        Me.gbLockConfig.Controls.Add(Me.lblTime)
        Me.gbLockConfig.Controls.Add(Me.lblCredit)
        Me.gbLockConfig.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbLockConfig.Location = New System.Drawing.Point(6, 13)
        Me.gbLockConfig.Name = "gbLockConfig"
        Me.gbLockConfig.Size = New System.Drawing.Size(299, 153)
        Me.gbLockConfig.TabIndex = 42
        Me.gbLockConfig.TabStop = False
        Me.gbLockConfig.Text = "Lock configuration"
        '
        'txtHolidays
        '
        Me.txtHolidays.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtHolidays.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHolidays.ForeColor = System.Drawing.Color.Red
        Me.txtHolidays.Location = New System.Drawing.Point(139, 131)
        Me.txtHolidays.Name = "txtHolidays"
        Me.txtHolidays.Size = New System.Drawing.Size(162, 15)
        Me.txtHolidays.TabIndex = 77
        '
        'lblHolidays
        '
        Me.lblHolidays.Location = New System.Drawing.Point(3, 131)
        Me.lblHolidays.Name = "lblHolidays"
        Me.lblHolidays.Size = New System.Drawing.Size(128, 16)
        Me.lblHolidays.TabIndex = 76
        Me.lblHolidays.Text = "Holidays:"
        Me.lblHolidays.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblLockRelay
        '
        Me.lblLockRelay.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLockRelay.Location = New System.Drawing.Point(3, 83)
        Me.lblLockRelay.Name = "lblLockRelay"
        Me.lblLockRelay.Size = New System.Drawing.Size(131, 30)
        Me.lblLockRelay.TabIndex = 55
        Me.lblLockRelay.Text = "Lock relay:"
        Me.lblLockRelay.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtCreditStatus
        '
        Me.txtCreditStatus.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtCreditStatus.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCreditStatus.ForeColor = System.Drawing.Color.Red
        Me.txtCreditStatus.Location = New System.Drawing.Point(137, 113)
        Me.txtCreditStatus.Name = "txtCreditStatus"
        Me.txtCreditStatus.Size = New System.Drawing.Size(146, 14)
        Me.txtCreditStatus.TabIndex = 75
        '
        'txtLTO
        '
        Me.txtLTO.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtLTO.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLTO.ForeColor = System.Drawing.Color.Red
        Me.txtLTO.Location = New System.Drawing.Point(137, 84)
        Me.txtLTO.Name = "txtLTO"
        Me.txtLTO.Size = New System.Drawing.Size(69, 14)
        Me.txtLTO.TabIndex = 73
        '
        'txtSector
        '
        Me.txtSector.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtSector.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSector.ForeColor = System.Drawing.Color.Red
        Me.txtSector.Location = New System.Drawing.Point(140, 62)
        Me.txtSector.Name = "txtSector"
        Me.txtSector.Size = New System.Drawing.Size(146, 14)
        Me.txtSector.TabIndex = 72
        '
        'txtWD
        '
        Me.txtWD.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtWD.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWD.ForeColor = System.Drawing.Color.Red
        Me.txtWD.Location = New System.Drawing.Point(140, 43)
        Me.txtWD.Name = "txtWD"
        Me.txtWD.Size = New System.Drawing.Size(146, 14)
        Me.txtWD.TabIndex = 71
        '
        'txtConfigDate
        '
        Me.txtConfigDate.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtConfigDate.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtConfigDate.ForeColor = System.Drawing.Color.Red
        Me.txtConfigDate.Location = New System.Drawing.Point(140, 24)
        Me.txtConfigDate.Name = "txtConfigDate"
        Me.txtConfigDate.Size = New System.Drawing.Size(146, 14)
        Me.txtConfigDate.TabIndex = 70
        '
        'lblSectorNo
        '
        Me.lblSectorNo.Location = New System.Drawing.Point(6, 62)
        Me.lblSectorNo.Name = "lblSectorNo"
        Me.lblSectorNo.Size = New System.Drawing.Size(128, 15)
        Me.lblSectorNo.TabIndex = 51
        Me.lblSectorNo.Text = "Sector No.:"
        Me.lblSectorNo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblWeekday
        '
        Me.lblWeekday.Location = New System.Drawing.Point(6, 42)
        Me.lblWeekday.Name = "lblWeekday"
        Me.lblWeekday.Size = New System.Drawing.Size(128, 16)
        Me.lblWeekday.TabIndex = 44
        Me.lblWeekday.Text = "Weekday:"
        Me.lblWeekday.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTime
        '
        Me.lblTime.Location = New System.Drawing.Point(6, 22)
        Me.lblTime.Name = "lblTime"
        Me.lblTime.Size = New System.Drawing.Size(128, 16)
        Me.lblTime.TabIndex = 35
        Me.lblTime.Text = "Time:"
        Me.lblTime.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCredit
        '
        Me.lblCredit.Location = New System.Drawing.Point(0, 113)
        Me.lblCredit.Name = "lblCredit"
        Me.lblCredit.Size = New System.Drawing.Size(128, 16)
        Me.lblCredit.TabIndex = 59
        Me.lblCredit.Text = "Credit:"
        Me.lblCredit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'gbValidity
        '
        Me.gbValidity.Controls.Add(Me.lblValidityDays)
        Me.gbValidity.Controls.Add(Me.lblPRVD)
        Me.gbValidity.Controls.Add(Me.lblValidityHours)
        Me.gbValidity.Controls.Add(Me.lblPRVH)
        Me.gbValidity.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbValidity.Location = New System.Drawing.Point(311, 13)
        Me.gbValidity.Name = "gbValidity"
        Me.gbValidity.Size = New System.Drawing.Size(452, 132)
        Me.gbValidity.TabIndex = 50
        Me.gbValidity.TabStop = False
        Me.gbValidity.Text = "Validity hours / days"
        '
        'lblValidityDays
        '
        Me.lblValidityDays.Location = New System.Drawing.Point(17, 75)
        Me.lblValidityDays.Name = "lblValidityDays"
        Me.lblValidityDays.Size = New System.Drawing.Size(114, 30)
        Me.lblValidityDays.TabIndex = 48
        Me.lblValidityDays.Text = "Validity days:"
        Me.lblValidityDays.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPRVD
        '
        Me.lblPRVD.ForeColor = System.Drawing.Color.Red
        Me.lblPRVD.Location = New System.Drawing.Point(137, 83)
        Me.lblPRVD.Name = "lblPRVD"
        Me.lblPRVD.Size = New System.Drawing.Size(307, 38)
        Me.lblPRVD.TabIndex = 49
        Me.lblPRVD.Text = "a"
        '
        'lblValidityHours
        '
        Me.lblValidityHours.Location = New System.Drawing.Point(11, 29)
        Me.lblValidityHours.Name = "lblValidityHours"
        Me.lblValidityHours.Size = New System.Drawing.Size(120, 28)
        Me.lblValidityHours.TabIndex = 46
        Me.lblValidityHours.Text = "Validity hours:"
        Me.lblValidityHours.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPRVH
        '
        Me.lblPRVH.ForeColor = System.Drawing.Color.Red
        Me.lblPRVH.Location = New System.Drawing.Point(137, 32)
        Me.lblPRVH.Name = "lblPRVH"
        Me.lblPRVH.Size = New System.Drawing.Size(307, 36)
        Me.lblPRVH.TabIndex = 47
        Me.lblPRVH.Text = "a"
        '
        'gbDST
        '
        Me.gbDST.Controls.Add(Me.lblWinter)
        Me.gbDST.Controls.Add(Me.cbDST)
        Me.gbDST.Controls.Add(Me.lblSummer)
        Me.gbDST.Controls.Add(Me.lblDSTWinter)
        Me.gbDST.Controls.Add(Me.lblDSTSummer)
        Me.gbDST.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbDST.Location = New System.Drawing.Point(6, 172)
        Me.gbDST.Name = "gbDST"
        Me.gbDST.Size = New System.Drawing.Size(238, 85)
        Me.gbDST.TabIndex = 46
        Me.gbDST.TabStop = False
        Me.gbDST.Text = "DST"
        '
        'lblWinter
        '
        Me.lblWinter.Location = New System.Drawing.Point(4, 66)
        Me.lblWinter.Name = "lblWinter"
        Me.lblWinter.Size = New System.Drawing.Size(72, 15)
        Me.lblWinter.TabIndex = 43
        Me.lblWinter.Text = "Winter"
        Me.lblWinter.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbDST
        '
        Me.cbDST.AutoSize = True
        Me.cbDST.Enabled = False
        Me.cbDST.Location = New System.Drawing.Point(6, 14)
        Me.cbDST.Name = "cbDST"
        Me.cbDST.Size = New System.Drawing.Size(52, 20)
        Me.cbDST.TabIndex = 42
        Me.cbDST.Text = "DST"
        Me.cbDST.UseVisualStyleBackColor = True
        '
        'lblSummer
        '
        Me.lblSummer.Location = New System.Drawing.Point(4, 42)
        Me.lblSummer.Name = "lblSummer"
        Me.lblSummer.Size = New System.Drawing.Size(72, 15)
        Me.lblSummer.TabIndex = 38
        Me.lblSummer.Text = "Summer"
        Me.lblSummer.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDSTWinter
        '
        Me.lblDSTWinter.BackColor = System.Drawing.Color.Transparent
        Me.lblDSTWinter.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblDSTWinter.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDSTWinter.ForeColor = System.Drawing.Color.Red
        Me.lblDSTWinter.Location = New System.Drawing.Point(85, 65)
        Me.lblDSTWinter.Name = "lblDSTWinter"
        Me.lblDSTWinter.Size = New System.Drawing.Size(121, 16)
        Me.lblDSTWinter.TabIndex = 41
        '
        'lblDSTSummer
        '
        Me.lblDSTSummer.BackColor = System.Drawing.Color.Transparent
        Me.lblDSTSummer.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblDSTSummer.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDSTSummer.ForeColor = System.Drawing.Color.Red
        Me.lblDSTSummer.Location = New System.Drawing.Point(85, 38)
        Me.lblDSTSummer.Name = "lblDSTSummer"
        Me.lblDSTSummer.Size = New System.Drawing.Size(121, 16)
        Me.lblDSTSummer.TabIndex = 37
        '
        'gbUSBCommands
        '
        Me.gbUSBCommands.Controls.Add(Me.btnGetDateTime)
        Me.gbUSBCommands.Controls.Add(Me.gbReadEvents)
        Me.gbUSBCommands.Controls.Add(Me.btnGetEvents)
        Me.gbUSBCommands.Controls.Add(Me.btnSetDateTime)
        Me.gbUSBCommands.Controls.Add(Me.txtLock)
        Me.gbUSBCommands.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbUSBCommands.Location = New System.Drawing.Point(9, 359)
        Me.gbUSBCommands.Name = "gbUSBCommands"
        Me.gbUSBCommands.Size = New System.Drawing.Size(754, 95)
        Me.gbUSBCommands.TabIndex = 17
        Me.gbUSBCommands.TabStop = False
        Me.gbUSBCommands.Text = "Lock commands"
        '
        'btnGetDateTime
        '
        Me.btnGetDateTime.Image = CType(resources.GetObject("btnGetDateTime.Image"), System.Drawing.Image)
        Me.btnGetDateTime.Location = New System.Drawing.Point(11, 56)
        Me.btnGetDateTime.Name = "btnGetDateTime"
        Me.btnGetDateTime.Size = New System.Drawing.Size(224, 35)
        Me.btnGetDateTime.TabIndex = 9
        Me.btnGetDateTime.Text = "Get time and date"
        Me.btnGetDateTime.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnGetDateTime.UseVisualStyleBackColor = True
        '
        'gbReadEvents
        '
        Me.gbReadEvents.BackColor = System.Drawing.Color.Transparent
        Me.gbReadEvents.Controls.Add(Me.pbReadEvents)
        Me.gbReadEvents.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbReadEvents.Location = New System.Drawing.Point(467, 45)
        Me.gbReadEvents.Name = "gbReadEvents"
        Me.gbReadEvents.Size = New System.Drawing.Size(256, 45)
        Me.gbReadEvents.TabIndex = 44
        Me.gbReadEvents.TabStop = False
        Me.gbReadEvents.Text = "Reading events, please wait"
        Me.gbReadEvents.Visible = False
        '
        'pbReadEvents
        '
        Me.pbReadEvents.BackColor = System.Drawing.Color.SpringGreen
        Me.pbReadEvents.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pbReadEvents.Location = New System.Drawing.Point(3, 19)
        Me.pbReadEvents.Name = "pbReadEvents"
        Me.pbReadEvents.Size = New System.Drawing.Size(250, 23)
        Me.pbReadEvents.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.pbReadEvents.TabIndex = 1
        Me.pbReadEvents.UseWaitCursor = True
        '
        'btnGetEvents
        '
        Me.btnGetEvents.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnGetEvents.Location = New System.Drawing.Point(467, 16)
        Me.btnGetEvents.Name = "btnGetEvents"
        Me.btnGetEvents.Size = New System.Drawing.Size(231, 28)
        Me.btnGetEvents.TabIndex = 0
        Me.btnGetEvents.Text = "Get events"
        Me.btnGetEvents.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnGetEvents.UseVisualStyleBackColor = True
        '
        'btnSetDateTime
        '
        Me.btnSetDateTime.Image = CType(resources.GetObject("btnSetDateTime.Image"), System.Drawing.Image)
        Me.btnSetDateTime.Location = New System.Drawing.Point(11, 20)
        Me.btnSetDateTime.Name = "btnSetDateTime"
        Me.btnSetDateTime.Size = New System.Drawing.Size(224, 35)
        Me.btnSetDateTime.TabIndex = 7
        Me.btnSetDateTime.Text = "Set time and date"
        Me.btnSetDateTime.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnSetDateTime.UseVisualStyleBackColor = True
        '
        'txtLock
        '
        Me.txtLock.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLock.Location = New System.Drawing.Point(247, 20)
        Me.txtLock.Multiline = True
        Me.txtLock.Name = "txtLock"
        Me.txtLock.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtLock.Size = New System.Drawing.Size(186, 69)
        Me.txtLock.TabIndex = 3
        '
        'tabBlacklist
        '
        Me.tabBlacklist.Controls.Add(Me.gbCardsBL)
        Me.tabBlacklist.Location = New System.Drawing.Point(4, 25)
        Me.tabBlacklist.Name = "tabBlacklist"
        Me.tabBlacklist.Padding = New System.Windows.Forms.Padding(3)
        Me.tabBlacklist.Size = New System.Drawing.Size(770, 455)
        Me.tabBlacklist.TabIndex = 1
        Me.tabBlacklist.Text = "Blacklist"
        Me.tabBlacklist.UseVisualStyleBackColor = True
        '
        'gbCardsBL
        '
        Me.gbCardsBL.Controls.Add(Me.dgvCards)
        Me.gbCardsBL.Controls.Add(Me.dtpToD)
        Me.gbCardsBL.Controls.Add(Me.btnUploadBL)
        Me.gbCardsBL.Controls.Add(Me.lblBLAccess)
        Me.gbCardsBL.Controls.Add(Me.btnRemoveAllBL)
        Me.gbCardsBL.Controls.Add(Me.btnRemoveBL)
        Me.gbCardsBL.Controls.Add(Me.gbReadBlacklist)
        Me.gbCardsBL.Controls.Add(Me.btnAddBL)
        Me.gbCardsBL.Location = New System.Drawing.Point(8, 6)
        Me.gbCardsBL.Name = "gbCardsBL"
        Me.gbCardsBL.Size = New System.Drawing.Size(780, 486)
        Me.gbCardsBL.TabIndex = 22
        Me.gbCardsBL.TabStop = False
        Me.gbCardsBL.Text = "List of all issued cards in the hotel"
        '
        'dgvCards
        '
        Me.dgvCards.AllowUserToAddRows = False
        Me.dgvCards.AllowUserToDeleteRows = False
        Me.dgvCards.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.dgvCards.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.dgvCards.BackgroundColor = System.Drawing.Color.White
        Me.dgvCards.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvCards.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colUser, Me.colCardType, Me.colIssueDate, Me.colValidFrom, Me.colValidTo, Me.colBlUntil, Me.colCardID, Me.colBlacklisted})
        Me.dgvCards.Location = New System.Drawing.Point(166, 21)
        Me.dgvCards.Name = "dgvCards"
        Me.dgvCards.ReadOnly = True
        Me.dgvCards.RowHeadersVisible = False
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgvCards.RowsDefaultCellStyle = DataGridViewCellStyle2
        Me.dgvCards.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvCards.Size = New System.Drawing.Size(615, 231)
        Me.dgvCards.TabIndex = 153
        '
        'colUser
        '
        Me.colUser.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colUser.HeaderText = "User"
        Me.colUser.Name = "colUser"
        Me.colUser.ReadOnly = True
        Me.colUser.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'colCardType
        '
        Me.colCardType.HeaderText = "Card type"
        Me.colCardType.Name = "colCardType"
        Me.colCardType.ReadOnly = True
        Me.colCardType.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colCardType.Width = 41
        '
        'colIssueDate
        '
        Me.colIssueDate.HeaderText = "Issue date"
        Me.colIssueDate.Name = "colIssueDate"
        Me.colIssueDate.ReadOnly = True
        Me.colIssueDate.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colIssueDate.Visible = False
        Me.colIssueDate.Width = 68
        '
        'colValidFrom
        '
        Me.colValidFrom.HeaderText = "Valid from"
        Me.colValidFrom.Name = "colValidFrom"
        Me.colValidFrom.ReadOnly = True
        Me.colValidFrom.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colValidFrom.Visible = False
        Me.colValidFrom.Width = 68
        '
        'colValidTo
        '
        Me.colValidTo.HeaderText = "Valid to"
        Me.colValidTo.Name = "colValidTo"
        Me.colValidTo.ReadOnly = True
        Me.colValidTo.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colValidTo.Visible = False
        Me.colValidTo.Width = 55
        '
        'colBlUntil
        '
        Me.colBlUntil.HeaderText = "Blacklisted until"
        Me.colBlUntil.Name = "colBlUntil"
        Me.colBlUntil.ReadOnly = True
        Me.colBlUntil.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colBlUntil.Width = 95
        '
        'colCardID
        '
        Me.colCardID.HeaderText = "CardID"
        Me.colCardID.Name = "colCardID"
        Me.colCardID.ReadOnly = True
        Me.colCardID.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colCardID.Visible = False
        Me.colCardID.Width = 50
        '
        'colBlacklisted
        '
        Me.colBlacklisted.HeaderText = "Blacklisted"
        Me.colBlacklisted.Name = "colBlacklisted"
        Me.colBlacklisted.ReadOnly = True
        Me.colBlacklisted.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colBlacklisted.Width = 78
        '
        'dtpToD
        '
        Me.dtpToD.CalendarFont = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpToD.CustomFormat = "dd/MM/yyyy"
        Me.dtpToD.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpToD.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpToD.Location = New System.Drawing.Point(32, 102)
        Me.dtpToD.Name = "dtpToD"
        Me.dtpToD.Size = New System.Drawing.Size(108, 21)
        Me.dtpToD.TabIndex = 77
        '
        'btnUploadBL
        '
        Me.btnUploadBL.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUploadBL.Location = New System.Drawing.Point(6, 136)
        Me.btnUploadBL.Name = "btnUploadBL"
        Me.btnUploadBL.Size = New System.Drawing.Size(155, 28)
        Me.btnUploadBL.TabIndex = 152
        Me.btnUploadBL.Text = "Upload blacklist"
        Me.btnUploadBL.UseVisualStyleBackColor = True
        '
        'lblBLAccess
        '
        Me.lblBLAccess.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBLAccess.Location = New System.Drawing.Point(6, 69)
        Me.lblBLAccess.Name = "lblBLAccess"
        Me.lblBLAccess.Size = New System.Drawing.Size(152, 32)
        Me.lblBLAccess.TabIndex = 78
        Me.lblBLAccess.Text = "Blacklist until:"
        Me.lblBLAccess.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'btnRemoveAllBL
        '
        Me.btnRemoveAllBL.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRemoveAllBL.Location = New System.Drawing.Point(6, 203)
        Me.btnRemoveAllBL.Name = "btnRemoveAllBL"
        Me.btnRemoveAllBL.Size = New System.Drawing.Size(155, 28)
        Me.btnRemoveAllBL.TabIndex = 13
        Me.btnRemoveAllBL.Text = "Remove all"
        Me.btnRemoveAllBL.UseVisualStyleBackColor = True
        '
        'btnRemoveBL
        '
        Me.btnRemoveBL.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRemoveBL.Location = New System.Drawing.Point(6, 169)
        Me.btnRemoveBL.Name = "btnRemoveBL"
        Me.btnRemoveBL.Size = New System.Drawing.Size(155, 28)
        Me.btnRemoveBL.TabIndex = 14
        Me.btnRemoveBL.Text = "Remove"
        Me.btnRemoveBL.UseVisualStyleBackColor = True
        '
        'gbReadBlacklist
        '
        Me.gbReadBlacklist.Controls.Add(Me.Button2)
        Me.gbReadBlacklist.Controls.Add(Me.Button1)
        Me.gbReadBlacklist.Controls.Add(Me.lblBlacklistTotal)
        Me.gbReadBlacklist.Controls.Add(Me.btnPrintBLEvents)
        Me.gbReadBlacklist.Controls.Add(Me.dgvBLEvents)
        Me.gbReadBlacklist.Controls.Add(Me.btnGetBL)
        Me.gbReadBlacklist.Controls.Add(Me.gbReadBL)
        Me.gbReadBlacklist.Location = New System.Drawing.Point(6, 258)
        Me.gbReadBlacklist.Name = "gbReadBlacklist"
        Me.gbReadBlacklist.Size = New System.Drawing.Size(768, 222)
        Me.gbReadBlacklist.TabIndex = 140
        Me.gbReadBlacklist.TabStop = False
        Me.gbReadBlacklist.Text = "gbReadBlacklist"
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(6, 164)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(296, 23)
        Me.Button2.TabIndex = 143
        Me.Button2.Text = "(DEV) Remove card from memory"
        Me.Button2.UseVisualStyleBackColor = True
        Me.Button2.Visible = False
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(6, 193)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(296, 23)
        Me.Button1.TabIndex = 142
        Me.Button1.Text = "(DEV) Fill memory with blacklist"
        Me.Button1.UseVisualStyleBackColor = True
        Me.Button1.Visible = False
        '
        'lblBlacklistTotal
        '
        Me.lblBlacklistTotal.Location = New System.Drawing.Point(332, 196)
        Me.lblBlacklistTotal.Name = "lblBlacklistTotal"
        Me.lblBlacklistTotal.Size = New System.Drawing.Size(363, 25)
        Me.lblBlacklistTotal.TabIndex = 141
        '
        'btnPrintBLEvents
        '
        Me.btnPrintBLEvents.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrintBLEvents.Location = New System.Drawing.Point(9, 130)
        Me.btnPrintBLEvents.Name = "btnPrintBLEvents"
        Me.btnPrintBLEvents.Size = New System.Drawing.Size(149, 28)
        Me.btnPrintBLEvents.TabIndex = 140
        Me.btnPrintBLEvents.Text = "Print BL events"
        Me.btnPrintBLEvents.UseVisualStyleBackColor = True
        '
        'dgvBLEvents
        '
        Me.dgvBLEvents.AllowUserToAddRows = False
        Me.dgvBLEvents.AllowUserToDeleteRows = False
        Me.dgvBLEvents.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.dgvBLEvents.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.dgvBLEvents.BackgroundColor = System.Drawing.Color.White
        Me.dgvBLEvents.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvBLEvents.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colStatus, Me.colCard_ID, Me.colBlacklistDate, Me.colBlacklistedUntil})
        Me.dgvBLEvents.Location = New System.Drawing.Point(161, 32)
        Me.dgvBLEvents.Name = "dgvBLEvents"
        Me.dgvBLEvents.ReadOnly = True
        Me.dgvBLEvents.RowHeadersVisible = False
        Me.dgvBLEvents.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvBLEvents.Size = New System.Drawing.Size(607, 161)
        Me.dgvBLEvents.TabIndex = 139
        '
        'colStatus
        '
        Me.colStatus.HeaderText = "Status"
        Me.colStatus.Name = "colStatus"
        Me.colStatus.ReadOnly = True
        Me.colStatus.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colStatus.Visible = False
        Me.colStatus.Width = 52
        '
        'colCard_ID
        '
        Me.colCard_ID.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.colCard_ID.HeaderText = "colCard_ID"
        Me.colCard_ID.Name = "colCard_ID"
        Me.colCard_ID.ReadOnly = True
        Me.colCard_ID.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colCard_ID.Width = 120
        '
        'colBlacklistDate
        '
        Me.colBlacklistDate.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colBlacklistDate.HeaderText = "colBlacklistDate"
        Me.colBlacklistDate.Name = "colBlacklistDate"
        Me.colBlacklistDate.ReadOnly = True
        Me.colBlacklistDate.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'colBlacklistedUntil
        '
        Me.colBlacklistedUntil.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colBlacklistedUntil.HeaderText = "colBlacklistedUntil"
        Me.colBlacklistedUntil.Name = "colBlacklistedUntil"
        Me.colBlacklistedUntil.ReadOnly = True
        Me.colBlacklistedUntil.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'btnGetBL
        '
        Me.btnGetBL.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGetBL.Location = New System.Drawing.Point(6, 32)
        Me.btnGetBL.Name = "btnGetBL"
        Me.btnGetBL.Size = New System.Drawing.Size(149, 28)
        Me.btnGetBL.TabIndex = 138
        Me.btnGetBL.Text = "Get Blacklist"
        Me.btnGetBL.UseVisualStyleBackColor = True
        '
        'gbReadBL
        '
        Me.gbReadBL.BackColor = System.Drawing.Color.Transparent
        Me.gbReadBL.Controls.Add(Me.pbReadBL)
        Me.gbReadBL.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbReadBL.Location = New System.Drawing.Point(6, 66)
        Me.gbReadBL.Name = "gbReadBL"
        Me.gbReadBL.Size = New System.Drawing.Size(149, 58)
        Me.gbReadBL.TabIndex = 137
        Me.gbReadBL.TabStop = False
        Me.gbReadBL.Text = "Reading events, please wait"
        Me.gbReadBL.Visible = False
        '
        'pbReadBL
        '
        Me.pbReadBL.BackColor = System.Drawing.Color.SpringGreen
        Me.pbReadBL.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pbReadBL.Location = New System.Drawing.Point(3, 36)
        Me.pbReadBL.Name = "pbReadBL"
        Me.pbReadBL.Size = New System.Drawing.Size(143, 19)
        Me.pbReadBL.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.pbReadBL.TabIndex = 1
        Me.pbReadBL.UseWaitCursor = True
        '
        'btnAddBL
        '
        Me.btnAddBL.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAddBL.Location = New System.Drawing.Point(6, 38)
        Me.btnAddBL.Name = "btnAddBL"
        Me.btnAddBL.Size = New System.Drawing.Size(155, 28)
        Me.btnAddBL.TabIndex = 12
        Me.btnAddBL.Text = "Add"
        Me.btnAddBL.UseVisualStyleBackColor = True
        '
        'dgvAutoOpenINIT
        '
        Me.dgvAutoOpenINIT.AllowUserToAddRows = False
        Me.dgvAutoOpenINIT.AllowUserToDeleteRows = False
        Me.dgvAutoOpenINIT.BackgroundColor = System.Drawing.Color.White
        Me.dgvAutoOpenINIT.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvAutoOpenINIT.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colAction1, Me.colM1, Me.colTu1, Me.colW1, Me.colTh1, Me.colF1, Me.colSa1, Me.colSu1, Me.ColHolInit})
        Me.dgvAutoOpenINIT.Enabled = False
        Me.dgvAutoOpenINIT.Location = New System.Drawing.Point(373, 52)
        Me.dgvAutoOpenINIT.Name = "dgvAutoOpenINIT"
        Me.dgvAutoOpenINIT.RowHeadersVisible = False
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgvAutoOpenINIT.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.dgvAutoOpenINIT.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvAutoOpenINIT.Size = New System.Drawing.Size(49, 41)
        Me.dgvAutoOpenINIT.TabIndex = 46
        Me.dgvAutoOpenINIT.Visible = False
        '
        'colAction1
        '
        Me.colAction1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colAction1.HeaderText = "Action"
        Me.colAction1.Name = "colAction1"
        '
        'colM1
        '
        Me.colM1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.colM1.HeaderText = "M"
        Me.colM1.Name = "colM1"
        Me.colM1.Width = 22
        '
        'colTu1
        '
        Me.colTu1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.colTu1.HeaderText = "Tu"
        Me.colTu1.Name = "colTu1"
        Me.colTu1.Width = 26
        '
        'colW1
        '
        Me.colW1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.colW1.HeaderText = "W"
        Me.colW1.Name = "colW1"
        Me.colW1.Width = 24
        '
        'colTh1
        '
        Me.colTh1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.colTh1.HeaderText = "Th"
        Me.colTh1.Name = "colTh1"
        Me.colTh1.Width = 26
        '
        'colF1
        '
        Me.colF1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.colF1.HeaderText = "F"
        Me.colF1.Name = "colF1"
        Me.colF1.Width = 19
        '
        'colSa1
        '
        Me.colSa1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.colSa1.HeaderText = "Sa"
        Me.colSa1.Name = "colSa1"
        Me.colSa1.Width = 26
        '
        'colSu1
        '
        Me.colSu1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.colSu1.HeaderText = "Su"
        Me.colSu1.Name = "colSu1"
        Me.colSu1.Width = 26
        '
        'ColHolInit
        '
        Me.ColHolInit.HeaderText = "Hol"
        Me.ColHolInit.Name = "ColHolInit"
        '
        'btnClear
        '
        Me.btnClear.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClear.Location = New System.Drawing.Point(627, 43)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(57, 28)
        Me.btnClear.TabIndex = 8
        Me.btnClear.Text = "Clear lock"
        Me.btnClear.UseVisualStyleBackColor = True
        Me.btnClear.Visible = False
        '
        'btnGetConfig
        '
        Me.btnGetConfig.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGetConfig.Location = New System.Drawing.Point(694, 43)
        Me.btnGetConfig.Name = "btnGetConfig"
        Me.btnGetConfig.Size = New System.Drawing.Size(70, 28)
        Me.btnGetConfig.TabIndex = 9
        Me.btnGetConfig.Text = "Get config"
        Me.btnGetConfig.UseVisualStyleBackColor = True
        Me.btnGetConfig.Visible = False
        '
        'btnBattery
        '
        Me.btnBattery.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBattery.Location = New System.Drawing.Point(560, 43)
        Me.btnBattery.Name = "btnBattery"
        Me.btnBattery.Size = New System.Drawing.Size(57, 28)
        Me.btnBattery.TabIndex = 47
        Me.btnBattery.Text = "Check battery"
        Me.btnBattery.UseVisualStyleBackColor = True
        Me.btnBattery.Visible = False
        '
        'ofFirmware
        '
        Me.ofFirmware.CheckFileExists = False
        Me.ofFirmware.CheckPathExists = False
        Me.ofFirmware.DefaultExt = "xhc"
        Me.ofFirmware.Filter = "Firmware|*.hexb;*.hexe"
        Me.ofFirmware.InitialDirectory = "Firmwares"
        Me.ofFirmware.RestoreDirectory = True
        Me.ofFirmware.SupportMultiDottedExtensions = True
        '
        'btnFirmwareUpdate
        '
        Me.btnFirmwareUpdate.Enabled = False
        Me.btnFirmwareUpdate.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFirmwareUpdate.Image = CType(resources.GetObject("btnFirmwareUpdate.Image"), System.Drawing.Image)
        Me.btnFirmwareUpdate.Location = New System.Drawing.Point(50, 564)
        Me.btnFirmwareUpdate.Name = "btnFirmwareUpdate"
        Me.btnFirmwareUpdate.Size = New System.Drawing.Size(173, 39)
        Me.btnFirmwareUpdate.TabIndex = 117
        Me.btnFirmwareUpdate.Text = "Firmware update"
        Me.btnFirmwareUpdate.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnFirmwareUpdate.UseVisualStyleBackColor = True
        '
        'picHelp
        '
        Me.picHelp.Image = CType(resources.GetObject("picHelp.Image"), System.Drawing.Image)
        Me.picHelp.Location = New System.Drawing.Point(12, 570)
        Me.picHelp.Name = "picHelp"
        Me.picHelp.Size = New System.Drawing.Size(32, 32)
        Me.picHelp.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picHelp.TabIndex = 182
        Me.picHelp.TabStop = False
        '
        'btnUploadConfig
        '
        Me.btnUploadConfig.Enabled = False
        Me.btnUploadConfig.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUploadConfig.Image = CType(resources.GetObject("btnUploadConfig.Image"), System.Drawing.Image)
        Me.btnUploadConfig.Location = New System.Drawing.Point(432, 563)
        Me.btnUploadConfig.Name = "btnUploadConfig"
        Me.btnUploadConfig.Size = New System.Drawing.Size(168, 39)
        Me.btnUploadConfig.TabIndex = 45
        Me.btnUploadConfig.Text = "Upload config"
        Me.btnUploadConfig.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnUploadConfig.UseVisualStyleBackColor = True
        '
        'lblReaderType
        '
        Me.lblReaderType.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblReaderType.Location = New System.Drawing.Point(169, 8)
        Me.lblReaderType.Name = "lblReaderType"
        Me.lblReaderType.Size = New System.Drawing.Size(109, 21)
        Me.lblReaderType.TabIndex = 189
        Me.lblReaderType.Text = "Reader type:"
        Me.lblReaderType.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblProductTypeName
        '
        Me.lblProductTypeName.BackColor = System.Drawing.Color.Transparent
        Me.lblProductTypeName.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProductTypeName.ForeColor = System.Drawing.Color.Red
        Me.lblProductTypeName.Location = New System.Drawing.Point(289, 11)
        Me.lblProductTypeName.Name = "lblProductTypeName"
        Me.lblProductTypeName.Size = New System.Drawing.Size(238, 31)
        Me.lblProductTypeName.TabIndex = 190
        '
        'lblFirmwareVer
        '
        Me.lblFirmwareVer.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFirmwareVer.Location = New System.Drawing.Point(498, 1)
        Me.lblFirmwareVer.Name = "lblFirmwareVer"
        Me.lblFirmwareVer.Size = New System.Drawing.Size(209, 32)
        Me.lblFirmwareVer.TabIndex = 185
        Me.lblFirmwareVer.Text = "Firmware version:"
        Me.lblFirmwareVer.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFWVer
        '
        Me.lblFWVer.BackColor = System.Drawing.Color.White
        Me.lblFWVer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblFWVer.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFWVer.Location = New System.Drawing.Point(713, 8)
        Me.lblFWVer.Name = "lblFWVer"
        Me.lblFWVer.Size = New System.Drawing.Size(59, 20)
        Me.lblFWVer.TabIndex = 186
        Me.lblFWVer.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDoor
        '
        Me.lblDoor.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDoor.Location = New System.Drawing.Point(171, 35)
        Me.lblDoor.Name = "lblDoor"
        Me.lblDoor.Size = New System.Drawing.Size(106, 27)
        Me.lblDoor.TabIndex = 187
        Me.lblDoor.Text = "Lock:"
        Me.lblDoor.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblLockName
        '
        Me.lblLockName.BackColor = System.Drawing.Color.Transparent
        Me.lblLockName.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLockName.ForeColor = System.Drawing.Color.Red
        Me.lblLockName.Location = New System.Drawing.Point(290, 42)
        Me.lblLockName.Name = "lblLockName"
        Me.lblLockName.Size = New System.Drawing.Size(259, 31)
        Me.lblLockName.TabIndex = 188
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(280, 42)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(12, 16)
        Me.Label3.TabIndex = 191
        Me.Label3.Text = ":"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(278, 12)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(12, 16)
        Me.Label7.TabIndex = 192
        Me.Label7.Text = ":"
        '
        'btnFirmwareInfo
        '
        Me.btnFirmwareInfo.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFirmwareInfo.Image = My.Resources.Resources.firmware_update
        Me.btnFirmwareInfo.Location = New System.Drawing.Point(229, 563)
        Me.btnFirmwareInfo.Name = "btnFirmwareInfo"
        Me.btnFirmwareInfo.Size = New System.Drawing.Size(168, 39)
        Me.btnFirmwareInfo.TabIndex = 193
        Me.btnFirmwareInfo.Text = "btnFirmwareInfo"
        Me.btnFirmwareInfo.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnFirmwareInfo.UseVisualStyleBackColor = True
        '
        'frmUSBLock
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(784, 610)
        Me.Controls.Add(Me.btnFirmwareInfo)
        Me.Controls.Add(Me.btnConnect)
        Me.Controls.Add(Me.lblProductTypeName)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lblFirmwareVer)
        Me.Controls.Add(Me.lblReaderType)
        Me.Controls.Add(Me.lblFWVer)
        Me.Controls.Add(Me.lblDoor)
        Me.Controls.Add(Me.lblLockName)
        Me.Controls.Add(Me.btnUploadConfig)
        Me.Controls.Add(Me.picHelp)
        Me.Controls.Add(Me.dgvAutoOpenINIT)
        Me.Controls.Add(Me.btnFirmwareUpdate)
        Me.Controls.Add(Me.btnClear)
        Me.Controls.Add(Me.btnGetConfig)
        Me.Controls.Add(Me.btnBattery)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.tabMain)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmUSBLock"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmUSBLock"
        Me.tabMain.ResumeLayout(False)
        Me.tabGetConfig.ResumeLayout(False)
        Me.gbAutoOpen.ResumeLayout(False)
        CType(Me.dgvAutoOpen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbInitLock.ResumeLayout(False)
        Me.gbBattery.ResumeLayout(False)
        Me.gbBattery.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbLockConfig.ResumeLayout(False)
        Me.gbLockConfig.PerformLayout()
        Me.gbValidity.ResumeLayout(False)
        Me.gbDST.ResumeLayout(False)
        Me.gbDST.PerformLayout()
        Me.gbUSBCommands.ResumeLayout(False)
        Me.gbUSBCommands.PerformLayout()
        Me.gbReadEvents.ResumeLayout(False)
        Me.tabBlacklist.ResumeLayout(False)
        Me.gbCardsBL.ResumeLayout(False)
        CType(Me.dgvCards, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbReadBlacklist.ResumeLayout(False)
        CType(Me.dgvBLEvents, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbReadBL.ResumeLayout(False)
        CType(Me.dgvAutoOpenINIT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picHelp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
