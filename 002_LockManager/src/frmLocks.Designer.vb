Partial Public Class frmLocks
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLocks))
        Me.dgvLocks = New System.Windows.Forms.DataGridView()
        Me.LockID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LockName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colActive = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Desc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cbHolidays = New System.Windows.Forms.CheckBox()
        Me.txtCreditReduce = New System.Windows.Forms.TextBox()
        Me.lblCreditReduce = New System.Windows.Forms.Label()
        Me.lblLockRelay = New System.Windows.Forms.Label()
        Me.lblToggle = New System.Windows.Forms.Label()
        Me.txtLockRelay = New System.Windows.Forms.TextBox()
        Me.cbTimeAlarm = New System.Windows.Forms.CheckBox()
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
        Me.cbCredit = New System.Windows.Forms.CheckBox()
        Me.gbEvents = New System.Windows.Forms.GroupBox()
        Me.flpEventType = New System.Windows.Forms.FlowLayoutPanel()
        Me.cbRelayActivated = New System.Windows.Forms.CheckBox()
        Me.cbPushButton = New System.Windows.Forms.CheckBox()
        Me.cbDND = New System.Windows.Forms.CheckBox()
        Me.cbSchedule = New System.Windows.Forms.CheckBox()
        Me.cbPowerCard = New System.Windows.Forms.CheckBox()
        Me.cbCleanRoomInput = New System.Windows.Forms.CheckBox()
        Me.cbKeyLock = New System.Windows.Forms.CheckBox()
        Me.cbHandleLock = New System.Windows.Forms.CheckBox()
        Me.btnCheckEvents = New System.Windows.Forms.Button()
        Me.btnUncheckEvents = New System.Windows.Forms.Button()
        Me.cbBacklight = New System.Windows.Forms.CheckBox()
        Me.gbDays = New System.Windows.Forms.GroupBox()
        Me.flpDays = New System.Windows.Forms.FlowLayoutPanel()
        Me.cbMonday = New System.Windows.Forms.CheckBox()
        Me.cbTuesday = New System.Windows.Forms.CheckBox()
        Me.cbWednesday = New System.Windows.Forms.CheckBox()
        Me.cbThursday = New System.Windows.Forms.CheckBox()
        Me.cbFriday = New System.Windows.Forms.CheckBox()
        Me.cbSaturday = New System.Windows.Forms.CheckBox()
        Me.cbSunday = New System.Windows.Forms.CheckBox()
        Me.btnCheckDays = New System.Windows.Forms.Button()
        Me.btnUncheckDays = New System.Windows.Forms.Button()
        Me.gbHours = New System.Windows.Forms.GroupBox()
        Me.flpHours = New System.Windows.Forms.FlowLayoutPanel()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.CheckBox4 = New System.Windows.Forms.CheckBox()
        Me.CheckBox5 = New System.Windows.Forms.CheckBox()
        Me.CheckBox6 = New System.Windows.Forms.CheckBox()
        Me.CheckBox12 = New System.Windows.Forms.CheckBox()
        Me.CheckBox11 = New System.Windows.Forms.CheckBox()
        Me.CheckBox10 = New System.Windows.Forms.CheckBox()
        Me.CheckBox9 = New System.Windows.Forms.CheckBox()
        Me.CheckBox7 = New System.Windows.Forms.CheckBox()
        Me.CheckBox8 = New System.Windows.Forms.CheckBox()
        Me.CheckBox18 = New System.Windows.Forms.CheckBox()
        Me.CheckBox17 = New System.Windows.Forms.CheckBox()
        Me.CheckBox16 = New System.Windows.Forms.CheckBox()
        Me.CheckBox15 = New System.Windows.Forms.CheckBox()
        Me.CheckBox13 = New System.Windows.Forms.CheckBox()
        Me.CheckBox14 = New System.Windows.Forms.CheckBox()
        Me.CheckBox24 = New System.Windows.Forms.CheckBox()
        Me.CheckBox23 = New System.Windows.Forms.CheckBox()
        Me.CheckBox22 = New System.Windows.Forms.CheckBox()
        Me.CheckBox21 = New System.Windows.Forms.CheckBox()
        Me.CheckBox19 = New System.Windows.Forms.CheckBox()
        Me.CheckBox20 = New System.Windows.Forms.CheckBox()
        Me.btnCheckHours = New System.Windows.Forms.Button()
        Me.btnUncheckHours = New System.Windows.Forms.Button()
        Me.lblDescription = New System.Windows.Forms.Label()
        Me.txtDescription = New System.Windows.Forms.TextBox()
        Me.txtLockName = New System.Windows.Forms.TextBox()
        Me.lblLockName = New System.Windows.Forms.Label()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.btnEdit = New System.Windows.Forms.Button()
        Me.picHelp = New System.Windows.Forms.PictureBox()
        Me.btnConfigCard = New System.Windows.Forms.Button()
        Me.dtpDate = New System.Windows.Forms.DateTimePicker()
        Me.dtpTime = New System.Windows.Forms.DateTimePicker()
        Me.cbUpdateTime = New System.Windows.Forms.CheckBox()
        Me.btnInitCard = New System.Windows.Forms.Button()
        Me.rbAddMinutes = New System.Windows.Forms.RadioButton()
        Me.rbSpecificTime = New System.Windows.Forms.RadioButton()
        Me.nudAddMin = New System.Windows.Forms.NumericUpDown()
        Me.gbInit = New System.Windows.Forms.GroupBox()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.FlowLayoutPanelCardButtons = New System.Windows.Forms.FlowLayoutPanel()
        Me.FlowLayoutPanel3 = New System.Windows.Forms.FlowLayoutPanel()
        Me.flpLockInfo = New System.Windows.Forms.FlowLayoutPanel()
        Me.flpBasicOptions = New System.Windows.Forms.FlowLayoutPanel()
        Me.flpRelay = New System.Windows.Forms.FlowLayoutPanel()
        Me.flpCredit = New System.Windows.Forms.FlowLayoutPanel()
        CType(Me.dgvLocks, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbAutoOpen.SuspendLayout()
        CType(Me.dgvAutoOpen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbEvents.SuspendLayout()
        Me.flpEventType.SuspendLayout()
        Me.gbDays.SuspendLayout()
        Me.flpDays.SuspendLayout()
        Me.gbHours.SuspendLayout()
        Me.flpHours.SuspendLayout()
        CType(Me.picHelp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudAddMin, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbInit.SuspendLayout()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.FlowLayoutPanelCardButtons.SuspendLayout()
        Me.FlowLayoutPanel3.SuspendLayout()
        Me.flpLockInfo.SuspendLayout()
        Me.flpBasicOptions.SuspendLayout()
        Me.flpRelay.SuspendLayout()
        Me.flpCredit.SuspendLayout()
        Me.SuspendLayout()
        '
        'dgvLocks
        '
        Me.dgvLocks.AllowUserToAddRows = False
        Me.dgvLocks.AllowUserToDeleteRows = False
        Me.dgvLocks.AllowUserToResizeColumns = False
        Me.dgvLocks.AllowUserToResizeRows = False
        Me.dgvLocks.BackgroundColor = System.Drawing.Color.White
        Me.dgvLocks.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvLocks.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.LockID, Me.LockName, Me.colActive, Me.Desc})
        Me.dgvLocks.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvLocks.Location = New System.Drawing.Point(3, 3)
        Me.dgvLocks.Name = "dgvLocks"
        Me.dgvLocks.ReadOnly = True
        Me.dgvLocks.RowHeadersVisible = False
        Me.TableLayoutPanel1.SetRowSpan(Me.dgvLocks, 3)
        Me.dgvLocks.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvLocks.Size = New System.Drawing.Size(285, 457)
        Me.dgvLocks.TabIndex = 0
        '
        'LockID
        '
        Me.LockID.HeaderText = "ID"
        Me.LockID.Name = "LockID"
        Me.LockID.ReadOnly = True
        Me.LockID.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.LockID.Width = 46
        '
        'LockName
        '
        Me.LockName.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.LockName.HeaderText = "Name"
        Me.LockName.Name = "LockName"
        Me.LockName.ReadOnly = True
        '
        'colActive
        '
        Me.colActive.HeaderText = "Active"
        Me.colActive.Name = "colActive"
        Me.colActive.ReadOnly = True
        Me.colActive.Visible = False
        Me.colActive.Width = 51
        '
        'Desc
        '
        Me.Desc.HeaderText = "Description"
        Me.Desc.Name = "Desc"
        Me.Desc.ReadOnly = True
        Me.Desc.Visible = False
        Me.Desc.Width = 101
        '
        'cbHolidays
        '
        Me.cbHolidays.AutoSize = True
        Me.flpDays.SetFlowBreak(Me.cbHolidays, True)
        Me.cbHolidays.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbHolidays.Location = New System.Drawing.Point(3, 140)
        Me.cbHolidays.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.cbHolidays.Name = "cbHolidays"
        Me.cbHolidays.Size = New System.Drawing.Size(77, 20)
        Me.cbHolidays.TabIndex = 136
        Me.cbHolidays.Text = "Holidays"
        Me.cbHolidays.UseVisualStyleBackColor = True
        '
        'txtCreditReduce
        '
        Me.txtCreditReduce.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCreditReduce.Location = New System.Drawing.Point(170, 20)
        Me.txtCreditReduce.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.txtCreditReduce.MaxLength = 5
        Me.txtCreditReduce.Name = "txtCreditReduce"
        Me.txtCreditReduce.Size = New System.Drawing.Size(56, 22)
        Me.txtCreditReduce.TabIndex = 131
        '
        'lblCreditReduce
        '
        Me.lblCreditReduce.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblCreditReduce.AutoSize = True
        Me.lblCreditReduce.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCreditReduce.Location = New System.Drawing.Point(3, 23)
        Me.lblCreditReduce.Name = "lblCreditReduce"
        Me.lblCreditReduce.Size = New System.Drawing.Size(161, 16)
        Me.lblCreditReduce.TabIndex = 132
        Me.lblCreditReduce.Text = "Reduce credit on entry by:"
        Me.lblCreditReduce.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblLockRelay
        '
        Me.lblLockRelay.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblLockRelay.AutoSize = True
        Me.lblLockRelay.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLockRelay.Location = New System.Drawing.Point(3, 3)
        Me.lblLockRelay.Name = "lblLockRelay"
        Me.lblLockRelay.Size = New System.Drawing.Size(68, 16)
        Me.lblLockRelay.TabIndex = 127
        Me.lblLockRelay.Text = "Lock relay"
        Me.lblLockRelay.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblToggle
        '
        Me.lblToggle.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblToggle.AutoSize = True
        Me.lblToggle.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblToggle.Location = New System.Drawing.Point(3, 22)
        Me.lblToggle.Name = "lblToggle"
        Me.lblToggle.Size = New System.Drawing.Size(58, 16)
        Me.lblToggle.TabIndex = 129
        Me.lblToggle.Text = "lblToggle"
        Me.lblToggle.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtLockRelay
        '
        Me.flpRelay.SetFlowBreak(Me.txtLockRelay, True)
        Me.txtLockRelay.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLockRelay.Location = New System.Drawing.Point(77, 0)
        Me.txtLockRelay.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.txtLockRelay.MaxLength = 3
        Me.txtLockRelay.Name = "txtLockRelay"
        Me.txtLockRelay.Size = New System.Drawing.Size(56, 22)
        Me.txtLockRelay.TabIndex = 130
        '
        'cbTimeAlarm
        '
        Me.cbTimeAlarm.AutoSize = True
        Me.flpBasicOptions.SetFlowBreak(Me.cbTimeAlarm, True)
        Me.cbTimeAlarm.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbTimeAlarm.Location = New System.Drawing.Point(3, 20)
        Me.cbTimeAlarm.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.cbTimeAlarm.Name = "cbTimeAlarm"
        Me.cbTimeAlarm.Size = New System.Drawing.Size(91, 20)
        Me.cbTimeAlarm.TabIndex = 134
        Me.cbTimeAlarm.Text = "Time alarm"
        Me.cbTimeAlarm.UseVisualStyleBackColor = True
        '
        'gbAutoOpen
        '
        Me.TableLayoutPanel1.SetColumnSpan(Me.gbAutoOpen, 3)
        Me.gbAutoOpen.Controls.Add(Me.dgvAutoOpen)
        Me.gbAutoOpen.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbAutoOpen.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbAutoOpen.Location = New System.Drawing.Point(294, 466)
        Me.gbAutoOpen.Name = "gbAutoOpen"
        Me.gbAutoOpen.Padding = New System.Windows.Forms.Padding(3, 3, 3, 4)
        Me.gbAutoOpen.Size = New System.Drawing.Size(587, 134)
        Me.gbAutoOpen.TabIndex = 124
        Me.gbAutoOpen.TabStop = False
        Me.gbAutoOpen.Text = "Automatic opening"
        '
        'dgvAutoOpen
        '
        Me.dgvAutoOpen.AllowUserToAddRows = False
        Me.dgvAutoOpen.AllowUserToDeleteRows = False
        Me.dgvAutoOpen.AllowUserToResizeRows = False
        Me.dgvAutoOpen.BackgroundColor = System.Drawing.Color.White
        Me.dgvAutoOpen.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvAutoOpen.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colAction, Me.colM, Me.colTu, Me.colW, Me.colTh, Me.colF, Me.colSa, Me.colSu, Me.colHol})
        Me.dgvAutoOpen.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvAutoOpen.Location = New System.Drawing.Point(3, 18)
        Me.dgvAutoOpen.MultiSelect = False
        Me.dgvAutoOpen.Name = "dgvAutoOpen"
        Me.dgvAutoOpen.RowHeadersVisible = False
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgvAutoOpen.RowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvAutoOpen.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvAutoOpen.Size = New System.Drawing.Size(581, 112)
        Me.dgvAutoOpen.TabIndex = 45
        '
        'colAction
        '
        Me.colAction.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colAction.DropDownWidth = 500
        Me.colAction.HeaderText = "Action"
        Me.colAction.Name = "colAction"
        '
        'colM
        '
        Me.colM.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.colM.HeaderText = "M"
        Me.colM.Name = "colM"
        Me.colM.Width = 25
        '
        'colTu
        '
        Me.colTu.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.colTu.HeaderText = "Tu"
        Me.colTu.Name = "colTu"
        Me.colTu.Width = 28
        '
        'colW
        '
        Me.colW.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.colW.HeaderText = "W"
        Me.colW.Name = "colW"
        Me.colW.Width = 27
        '
        'colTh
        '
        Me.colTh.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.colTh.HeaderText = "Th"
        Me.colTh.Name = "colTh"
        Me.colTh.Width = 28
        '
        'colF
        '
        Me.colF.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.colF.HeaderText = "F"
        Me.colF.Name = "colF"
        Me.colF.Width = 22
        '
        'colSa
        '
        Me.colSa.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.colSa.HeaderText = "Sa"
        Me.colSa.Name = "colSa"
        Me.colSa.Width = 30
        '
        'colSu
        '
        Me.colSu.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.colSu.HeaderText = "Su"
        Me.colSu.Name = "colSu"
        Me.colSu.Width = 30
        '
        'colHol
        '
        Me.colHol.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.colHol.HeaderText = "colHol"
        Me.colHol.Name = "colHol"
        Me.colHol.Width = 50
        '
        'cbCredit
        '
        Me.cbCredit.AutoSize = True
        Me.flpCredit.SetFlowBreak(Me.cbCredit, True)
        Me.cbCredit.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbCredit.Location = New System.Drawing.Point(3, 0)
        Me.cbCredit.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.cbCredit.Name = "cbCredit"
        Me.cbCredit.Size = New System.Drawing.Size(86, 20)
        Me.cbCredit.TabIndex = 128
        Me.cbCredit.Text = "Use credit"
        Me.cbCredit.UseVisualStyleBackColor = True
        '
        'gbEvents
        '
        Me.gbEvents.Controls.Add(Me.flpEventType)
        Me.gbEvents.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbEvents.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbEvents.Location = New System.Drawing.Point(620, 100)
        Me.gbEvents.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.gbEvents.Name = "gbEvents"
        Me.gbEvents.Size = New System.Drawing.Size(261, 363)
        Me.gbEvents.TabIndex = 134
        Me.gbEvents.TabStop = False
        Me.gbEvents.Text = "Event type"
        '
        'flpEventType
        '
        Me.flpEventType.AutoScroll = True
        Me.flpEventType.Controls.Add(Me.cbRelayActivated)
        Me.flpEventType.Controls.Add(Me.cbPushButton)
        Me.flpEventType.Controls.Add(Me.cbDND)
        Me.flpEventType.Controls.Add(Me.cbSchedule)
        Me.flpEventType.Controls.Add(Me.cbPowerCard)
        Me.flpEventType.Controls.Add(Me.cbCleanRoomInput)
        Me.flpEventType.Controls.Add(Me.cbKeyLock)
        Me.flpEventType.Controls.Add(Me.cbHandleLock)
        Me.flpEventType.Controls.Add(Me.btnCheckEvents)
        Me.flpEventType.Controls.Add(Me.btnUncheckEvents)
        Me.flpEventType.Dock = System.Windows.Forms.DockStyle.Fill
        Me.flpEventType.Location = New System.Drawing.Point(3, 18)
        Me.flpEventType.Name = "flpEventType"
        Me.flpEventType.Size = New System.Drawing.Size(255, 342)
        Me.flpEventType.TabIndex = 100
        '
        'cbRelayActivated
        '
        Me.cbRelayActivated.AutoSize = True
        Me.flpEventType.SetFlowBreak(Me.cbRelayActivated, True)
        Me.cbRelayActivated.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbRelayActivated.Location = New System.Drawing.Point(3, 0)
        Me.cbRelayActivated.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.cbRelayActivated.Name = "cbRelayActivated"
        Me.cbRelayActivated.Size = New System.Drawing.Size(115, 20)
        Me.cbRelayActivated.TabIndex = 0
        Me.cbRelayActivated.Tag = "1"
        Me.cbRelayActivated.Text = "Relay activated"
        Me.cbRelayActivated.UseVisualStyleBackColor = True
        '
        'cbPushButton
        '
        Me.cbPushButton.AutoSize = True
        Me.flpEventType.SetFlowBreak(Me.cbPushButton, True)
        Me.cbPushButton.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbPushButton.Location = New System.Drawing.Point(3, 20)
        Me.cbPushButton.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.cbPushButton.Name = "cbPushButton"
        Me.cbPushButton.Size = New System.Drawing.Size(109, 20)
        Me.cbPushButton.TabIndex = 1
        Me.cbPushButton.Tag = "2"
        Me.cbPushButton.Text = "cbPushButton"
        Me.cbPushButton.UseVisualStyleBackColor = True
        '
        'cbDND
        '
        Me.cbDND.AutoSize = True
        Me.flpEventType.SetFlowBreak(Me.cbDND, True)
        Me.cbDND.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbDND.Location = New System.Drawing.Point(3, 40)
        Me.cbDND.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.cbDND.Name = "cbDND"
        Me.cbDND.Size = New System.Drawing.Size(54, 20)
        Me.cbDND.TabIndex = 2
        Me.cbDND.Tag = "4"
        Me.cbDND.Text = "DND"
        Me.cbDND.UseVisualStyleBackColor = True
        '
        'cbSchedule
        '
        Me.cbSchedule.AutoSize = True
        Me.flpEventType.SetFlowBreak(Me.cbSchedule, True)
        Me.cbSchedule.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbSchedule.Location = New System.Drawing.Point(3, 60)
        Me.cbSchedule.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.cbSchedule.Name = "cbSchedule"
        Me.cbSchedule.Size = New System.Drawing.Size(146, 20)
        Me.cbSchedule.TabIndex = 3
        Me.cbSchedule.Tag = "8"
        Me.cbSchedule.Text = "Automated openings"
        Me.cbSchedule.UseVisualStyleBackColor = True
        '
        'cbPowerCard
        '
        Me.cbPowerCard.AutoSize = True
        Me.flpEventType.SetFlowBreak(Me.cbPowerCard, True)
        Me.cbPowerCard.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbPowerCard.Location = New System.Drawing.Point(3, 80)
        Me.cbPowerCard.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.cbPowerCard.Name = "cbPowerCard"
        Me.cbPowerCard.Size = New System.Drawing.Size(135, 20)
        Me.cbPowerCard.TabIndex = 4
        Me.cbPowerCard.Tag = "16"
        Me.cbPowerCard.Text = "Powercard present"
        Me.cbPowerCard.UseVisualStyleBackColor = True
        '
        'cbCleanRoomInput
        '
        Me.cbCleanRoomInput.AutoSize = True
        Me.flpEventType.SetFlowBreak(Me.cbCleanRoomInput, True)
        Me.cbCleanRoomInput.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbCleanRoomInput.Location = New System.Drawing.Point(3, 100)
        Me.cbCleanRoomInput.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.cbCleanRoomInput.Name = "cbCleanRoomInput"
        Me.cbCleanRoomInput.Size = New System.Drawing.Size(93, 20)
        Me.cbCleanRoomInput.TabIndex = 5
        Me.cbCleanRoomInput.Tag = "32"
        Me.cbCleanRoomInput.Text = "Clean room"
        Me.cbCleanRoomInput.UseVisualStyleBackColor = True
        '
        'cbKeyLock
        '
        Me.cbKeyLock.AutoSize = True
        Me.flpEventType.SetFlowBreak(Me.cbKeyLock, True)
        Me.cbKeyLock.Location = New System.Drawing.Point(3, 120)
        Me.cbKeyLock.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.cbKeyLock.Name = "cbKeyLock"
        Me.cbKeyLock.Size = New System.Drawing.Size(50, 20)
        Me.cbKeyLock.TabIndex = 6
        Me.cbKeyLock.Tag = "64"
        Me.cbKeyLock.Text = "Key"
        Me.cbKeyLock.UseVisualStyleBackColor = True
        '
        'cbHandleLock
        '
        Me.cbHandleLock.AutoSize = True
        Me.flpEventType.SetFlowBreak(Me.cbHandleLock, True)
        Me.cbHandleLock.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbHandleLock.Location = New System.Drawing.Point(3, 140)
        Me.cbHandleLock.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.cbHandleLock.Name = "cbHandleLock"
        Me.cbHandleLock.Size = New System.Drawing.Size(95, 20)
        Me.cbHandleLock.TabIndex = 7
        Me.cbHandleLock.Tag = "128"
        Me.cbHandleLock.Text = "Handle lock"
        Me.cbHandleLock.UseVisualStyleBackColor = True
        '
        'btnCheckEvents
        '
        Me.btnCheckEvents.AutoSize = True
        Me.btnCheckEvents.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.flpEventType.SetFlowBreak(Me.btnCheckEvents, True)
        Me.btnCheckEvents.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCheckEvents.Location = New System.Drawing.Point(0, 164)
        Me.btnCheckEvents.Margin = New System.Windows.Forms.Padding(0)
        Me.btnCheckEvents.Name = "btnCheckEvents"
        Me.btnCheckEvents.Size = New System.Drawing.Size(60, 24)
        Me.btnCheckEvents.TabIndex = 98
        Me.btnCheckEvents.Text = "Check all"
        Me.btnCheckEvents.UseVisualStyleBackColor = True
        '
        'btnUncheckEvents
        '
        Me.btnUncheckEvents.AutoSize = True
        Me.btnUncheckEvents.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnUncheckEvents.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUncheckEvents.Location = New System.Drawing.Point(0, 188)
        Me.btnUncheckEvents.Margin = New System.Windows.Forms.Padding(0)
        Me.btnUncheckEvents.Name = "btnUncheckEvents"
        Me.btnUncheckEvents.Size = New System.Drawing.Size(72, 24)
        Me.btnUncheckEvents.TabIndex = 99
        Me.btnUncheckEvents.Text = "Uncheck all"
        Me.btnUncheckEvents.UseVisualStyleBackColor = True
        '
        'cbBacklight
        '
        Me.cbBacklight.AutoSize = True
        Me.flpBasicOptions.SetFlowBreak(Me.cbBacklight, True)
        Me.cbBacklight.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbBacklight.Location = New System.Drawing.Point(3, 0)
        Me.cbBacklight.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.cbBacklight.Name = "cbBacklight"
        Me.cbBacklight.Size = New System.Drawing.Size(81, 20)
        Me.cbBacklight.TabIndex = 133
        Me.cbBacklight.Text = "Backlight"
        Me.cbBacklight.UseVisualStyleBackColor = True
        '
        'gbDays
        '
        Me.gbDays.AutoSize = True
        Me.gbDays.Controls.Add(Me.flpDays)
        Me.gbDays.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbDays.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbDays.Location = New System.Drawing.Point(294, 100)
        Me.gbDays.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.gbDays.Name = "gbDays"
        Me.gbDays.Size = New System.Drawing.Size(144, 363)
        Me.gbDays.TabIndex = 126
        Me.gbDays.TabStop = False
        Me.gbDays.Text = "Working days"
        '
        'flpDays
        '
        Me.flpDays.AutoScroll = True
        Me.flpDays.AutoSize = True
        Me.flpDays.Controls.Add(Me.cbMonday)
        Me.flpDays.Controls.Add(Me.cbTuesday)
        Me.flpDays.Controls.Add(Me.cbWednesday)
        Me.flpDays.Controls.Add(Me.cbThursday)
        Me.flpDays.Controls.Add(Me.cbFriday)
        Me.flpDays.Controls.Add(Me.cbSaturday)
        Me.flpDays.Controls.Add(Me.cbSunday)
        Me.flpDays.Controls.Add(Me.cbHolidays)
        Me.flpDays.Controls.Add(Me.btnCheckDays)
        Me.flpDays.Controls.Add(Me.btnUncheckDays)
        Me.flpDays.Dock = System.Windows.Forms.DockStyle.Fill
        Me.flpDays.Location = New System.Drawing.Point(3, 18)
        Me.flpDays.Name = "flpDays"
        Me.flpDays.Size = New System.Drawing.Size(138, 342)
        Me.flpDays.TabIndex = 9
        '
        'cbMonday
        '
        Me.cbMonday.AutoSize = True
        Me.cbMonday.Checked = True
        Me.cbMonday.CheckState = System.Windows.Forms.CheckState.Checked
        Me.flpDays.SetFlowBreak(Me.cbMonday, True)
        Me.cbMonday.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbMonday.Location = New System.Drawing.Point(3, 0)
        Me.cbMonday.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.cbMonday.Name = "cbMonday"
        Me.cbMonday.Size = New System.Drawing.Size(73, 20)
        Me.cbMonday.TabIndex = 0
        Me.cbMonday.Tag = "6"
        Me.cbMonday.Text = "Monday"
        Me.cbMonday.UseVisualStyleBackColor = True
        '
        'cbTuesday
        '
        Me.cbTuesday.AutoSize = True
        Me.cbTuesday.Checked = True
        Me.cbTuesday.CheckState = System.Windows.Forms.CheckState.Checked
        Me.flpDays.SetFlowBreak(Me.cbTuesday, True)
        Me.cbTuesday.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbTuesday.Location = New System.Drawing.Point(3, 20)
        Me.cbTuesday.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.cbTuesday.Name = "cbTuesday"
        Me.cbTuesday.Size = New System.Drawing.Size(76, 20)
        Me.cbTuesday.TabIndex = 1
        Me.cbTuesday.Tag = "5"
        Me.cbTuesday.Text = "Tuesday"
        Me.cbTuesday.UseVisualStyleBackColor = True
        '
        'cbWednesday
        '
        Me.cbWednesday.AutoSize = True
        Me.cbWednesday.Checked = True
        Me.cbWednesday.CheckState = System.Windows.Forms.CheckState.Checked
        Me.flpDays.SetFlowBreak(Me.cbWednesday, True)
        Me.cbWednesday.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbWednesday.Location = New System.Drawing.Point(3, 40)
        Me.cbWednesday.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.cbWednesday.Name = "cbWednesday"
        Me.cbWednesday.Size = New System.Drawing.Size(96, 20)
        Me.cbWednesday.TabIndex = 2
        Me.cbWednesday.Tag = "4"
        Me.cbWednesday.Text = "Wednesday"
        Me.cbWednesday.UseVisualStyleBackColor = True
        '
        'cbThursday
        '
        Me.cbThursday.AutoSize = True
        Me.cbThursday.Checked = True
        Me.cbThursday.CheckState = System.Windows.Forms.CheckState.Checked
        Me.flpDays.SetFlowBreak(Me.cbThursday, True)
        Me.cbThursday.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbThursday.Location = New System.Drawing.Point(3, 60)
        Me.cbThursday.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.cbThursday.Name = "cbThursday"
        Me.cbThursday.Size = New System.Drawing.Size(80, 20)
        Me.cbThursday.TabIndex = 3
        Me.cbThursday.Tag = "3"
        Me.cbThursday.Text = "Thursday"
        Me.cbThursday.UseVisualStyleBackColor = True
        '
        'cbFriday
        '
        Me.cbFriday.AutoSize = True
        Me.cbFriday.Checked = True
        Me.cbFriday.CheckState = System.Windows.Forms.CheckState.Checked
        Me.flpDays.SetFlowBreak(Me.cbFriday, True)
        Me.cbFriday.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbFriday.Location = New System.Drawing.Point(3, 80)
        Me.cbFriday.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.cbFriday.Name = "cbFriday"
        Me.cbFriday.Size = New System.Drawing.Size(63, 20)
        Me.cbFriday.TabIndex = 4
        Me.cbFriday.Tag = "2"
        Me.cbFriday.Text = "Friday"
        Me.cbFriday.UseVisualStyleBackColor = True
        '
        'cbSaturday
        '
        Me.cbSaturday.AutoSize = True
        Me.cbSaturday.Checked = True
        Me.cbSaturday.CheckState = System.Windows.Forms.CheckState.Checked
        Me.flpDays.SetFlowBreak(Me.cbSaturday, True)
        Me.cbSaturday.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbSaturday.Location = New System.Drawing.Point(3, 100)
        Me.cbSaturday.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.cbSaturday.Name = "cbSaturday"
        Me.cbSaturday.Size = New System.Drawing.Size(79, 20)
        Me.cbSaturday.TabIndex = 5
        Me.cbSaturday.Tag = "1"
        Me.cbSaturday.Text = "Saturday"
        Me.cbSaturday.UseVisualStyleBackColor = True
        '
        'cbSunday
        '
        Me.cbSunday.AutoSize = True
        Me.cbSunday.Checked = True
        Me.cbSunday.CheckState = System.Windows.Forms.CheckState.Checked
        Me.flpDays.SetFlowBreak(Me.cbSunday, True)
        Me.cbSunday.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbSunday.Location = New System.Drawing.Point(3, 120)
        Me.cbSunday.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.cbSunday.Name = "cbSunday"
        Me.cbSunday.Size = New System.Drawing.Size(71, 20)
        Me.cbSunday.TabIndex = 6
        Me.cbSunday.Tag = "0"
        Me.cbSunday.Text = "Sunday"
        Me.cbSunday.UseVisualStyleBackColor = True
        '
        'btnCheckDays
        '
        Me.btnCheckDays.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.btnCheckDays.AutoSize = True
        Me.btnCheckDays.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.flpDays.SetFlowBreak(Me.btnCheckDays, True)
        Me.btnCheckDays.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCheckDays.Location = New System.Drawing.Point(0, 160)
        Me.btnCheckDays.Margin = New System.Windows.Forms.Padding(0)
        Me.btnCheckDays.Name = "btnCheckDays"
        Me.btnCheckDays.Size = New System.Drawing.Size(60, 24)
        Me.btnCheckDays.TabIndex = 7
        Me.btnCheckDays.Text = "Check all"
        Me.btnCheckDays.UseVisualStyleBackColor = True
        '
        'btnUncheckDays
        '
        Me.btnUncheckDays.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.btnUncheckDays.AutoSize = True
        Me.btnUncheckDays.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnUncheckDays.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUncheckDays.Location = New System.Drawing.Point(0, 184)
        Me.btnUncheckDays.Margin = New System.Windows.Forms.Padding(0)
        Me.btnUncheckDays.Name = "btnUncheckDays"
        Me.btnUncheckDays.Size = New System.Drawing.Size(72, 24)
        Me.btnUncheckDays.TabIndex = 8
        Me.btnUncheckDays.Text = "Uncheck all"
        Me.btnUncheckDays.UseVisualStyleBackColor = True
        '
        'gbHours
        '
        Me.gbHours.AutoSize = True
        Me.gbHours.Controls.Add(Me.flpHours)
        Me.gbHours.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbHours.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbHours.Location = New System.Drawing.Point(444, 100)
        Me.gbHours.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.gbHours.Name = "gbHours"
        Me.gbHours.Size = New System.Drawing.Size(170, 363)
        Me.gbHours.TabIndex = 125
        Me.gbHours.TabStop = False
        Me.gbHours.Text = "Working hours"
        '
        'flpHours
        '
        Me.flpHours.AutoScroll = True
        Me.flpHours.AutoSize = True
        Me.flpHours.Controls.Add(Me.CheckBox1)
        Me.flpHours.Controls.Add(Me.CheckBox2)
        Me.flpHours.Controls.Add(Me.CheckBox3)
        Me.flpHours.Controls.Add(Me.CheckBox4)
        Me.flpHours.Controls.Add(Me.CheckBox5)
        Me.flpHours.Controls.Add(Me.CheckBox6)
        Me.flpHours.Controls.Add(Me.CheckBox12)
        Me.flpHours.Controls.Add(Me.CheckBox11)
        Me.flpHours.Controls.Add(Me.CheckBox10)
        Me.flpHours.Controls.Add(Me.CheckBox9)
        Me.flpHours.Controls.Add(Me.CheckBox7)
        Me.flpHours.Controls.Add(Me.CheckBox8)
        Me.flpHours.Controls.Add(Me.CheckBox18)
        Me.flpHours.Controls.Add(Me.CheckBox17)
        Me.flpHours.Controls.Add(Me.CheckBox16)
        Me.flpHours.Controls.Add(Me.CheckBox15)
        Me.flpHours.Controls.Add(Me.CheckBox13)
        Me.flpHours.Controls.Add(Me.CheckBox14)
        Me.flpHours.Controls.Add(Me.CheckBox24)
        Me.flpHours.Controls.Add(Me.CheckBox23)
        Me.flpHours.Controls.Add(Me.CheckBox22)
        Me.flpHours.Controls.Add(Me.CheckBox21)
        Me.flpHours.Controls.Add(Me.CheckBox19)
        Me.flpHours.Controls.Add(Me.CheckBox20)
        Me.flpHours.Controls.Add(Me.btnCheckHours)
        Me.flpHours.Controls.Add(Me.btnUncheckHours)
        Me.flpHours.Dock = System.Windows.Forms.DockStyle.Fill
        Me.flpHours.Location = New System.Drawing.Point(3, 18)
        Me.flpHours.Name = "flpHours"
        Me.flpHours.Size = New System.Drawing.Size(164, 342)
        Me.flpHours.TabIndex = 98
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Checked = True
        Me.CheckBox1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox1.Location = New System.Drawing.Point(3, 0)
        Me.CheckBox1.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(41, 20)
        Me.CheckBox1.TabIndex = 0
        Me.CheckBox1.Tag = "0"
        Me.CheckBox1.Text = "00"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Checked = True
        Me.CheckBox2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox2.Location = New System.Drawing.Point(50, 0)
        Me.CheckBox2.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(41, 20)
        Me.CheckBox2.TabIndex = 1
        Me.CheckBox2.Tag = "1"
        Me.CheckBox2.Text = "01"
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'CheckBox3
        '
        Me.CheckBox3.AutoSize = True
        Me.CheckBox3.Checked = True
        Me.CheckBox3.CheckState = System.Windows.Forms.CheckState.Checked
        Me.flpHours.SetFlowBreak(Me.CheckBox3, True)
        Me.CheckBox3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox3.Location = New System.Drawing.Point(97, 0)
        Me.CheckBox3.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(41, 20)
        Me.CheckBox3.TabIndex = 2
        Me.CheckBox3.Tag = "2"
        Me.CheckBox3.Text = "02"
        Me.CheckBox3.UseVisualStyleBackColor = True
        '
        'CheckBox4
        '
        Me.CheckBox4.AutoSize = True
        Me.CheckBox4.Checked = True
        Me.CheckBox4.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox4.Location = New System.Drawing.Point(3, 20)
        Me.CheckBox4.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Size = New System.Drawing.Size(41, 20)
        Me.CheckBox4.TabIndex = 3
        Me.CheckBox4.Tag = "3"
        Me.CheckBox4.Text = "03"
        Me.CheckBox4.UseVisualStyleBackColor = True
        '
        'CheckBox5
        '
        Me.CheckBox5.AutoSize = True
        Me.CheckBox5.Checked = True
        Me.CheckBox5.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox5.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox5.Location = New System.Drawing.Point(50, 20)
        Me.CheckBox5.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.CheckBox5.Name = "CheckBox5"
        Me.CheckBox5.Size = New System.Drawing.Size(41, 20)
        Me.CheckBox5.TabIndex = 5
        Me.CheckBox5.Tag = "5"
        Me.CheckBox5.Text = "05"
        Me.CheckBox5.UseVisualStyleBackColor = True
        '
        'CheckBox6
        '
        Me.CheckBox6.AutoSize = True
        Me.CheckBox6.Checked = True
        Me.CheckBox6.CheckState = System.Windows.Forms.CheckState.Checked
        Me.flpHours.SetFlowBreak(Me.CheckBox6, True)
        Me.CheckBox6.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox6.Location = New System.Drawing.Point(97, 20)
        Me.CheckBox6.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.CheckBox6.Name = "CheckBox6"
        Me.CheckBox6.Size = New System.Drawing.Size(41, 20)
        Me.CheckBox6.TabIndex = 4
        Me.CheckBox6.Tag = "4"
        Me.CheckBox6.Text = "04"
        Me.CheckBox6.UseVisualStyleBackColor = True
        '
        'CheckBox12
        '
        Me.CheckBox12.AutoSize = True
        Me.CheckBox12.Checked = True
        Me.CheckBox12.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox12.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox12.Location = New System.Drawing.Point(3, 40)
        Me.CheckBox12.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.CheckBox12.Name = "CheckBox12"
        Me.CheckBox12.Size = New System.Drawing.Size(41, 20)
        Me.CheckBox12.TabIndex = 6
        Me.CheckBox12.Tag = "6"
        Me.CheckBox12.Text = "06"
        Me.CheckBox12.UseVisualStyleBackColor = True
        '
        'CheckBox11
        '
        Me.CheckBox11.AutoSize = True
        Me.CheckBox11.Checked = True
        Me.CheckBox11.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox11.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox11.Location = New System.Drawing.Point(50, 40)
        Me.CheckBox11.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.CheckBox11.Name = "CheckBox11"
        Me.CheckBox11.Size = New System.Drawing.Size(41, 20)
        Me.CheckBox11.TabIndex = 7
        Me.CheckBox11.Tag = "7"
        Me.CheckBox11.Text = "07"
        Me.CheckBox11.UseVisualStyleBackColor = True
        '
        'CheckBox10
        '
        Me.CheckBox10.AutoSize = True
        Me.CheckBox10.Checked = True
        Me.CheckBox10.CheckState = System.Windows.Forms.CheckState.Checked
        Me.flpHours.SetFlowBreak(Me.CheckBox10, True)
        Me.CheckBox10.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox10.Location = New System.Drawing.Point(97, 40)
        Me.CheckBox10.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.CheckBox10.Name = "CheckBox10"
        Me.CheckBox10.Size = New System.Drawing.Size(41, 20)
        Me.CheckBox10.TabIndex = 8
        Me.CheckBox10.Tag = "8"
        Me.CheckBox10.Text = "08"
        Me.CheckBox10.UseVisualStyleBackColor = True
        '
        'CheckBox9
        '
        Me.CheckBox9.AutoSize = True
        Me.CheckBox9.Checked = True
        Me.CheckBox9.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox9.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox9.Location = New System.Drawing.Point(3, 60)
        Me.CheckBox9.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.CheckBox9.Name = "CheckBox9"
        Me.CheckBox9.Size = New System.Drawing.Size(41, 20)
        Me.CheckBox9.TabIndex = 9
        Me.CheckBox9.Tag = "9"
        Me.CheckBox9.Text = "09"
        Me.CheckBox9.UseVisualStyleBackColor = True
        '
        'CheckBox7
        '
        Me.CheckBox7.AutoSize = True
        Me.CheckBox7.Checked = True
        Me.CheckBox7.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox7.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox7.Location = New System.Drawing.Point(50, 60)
        Me.CheckBox7.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.CheckBox7.Name = "CheckBox7"
        Me.CheckBox7.Size = New System.Drawing.Size(41, 20)
        Me.CheckBox7.TabIndex = 10
        Me.CheckBox7.Tag = "10"
        Me.CheckBox7.Text = "10"
        Me.CheckBox7.UseVisualStyleBackColor = True
        '
        'CheckBox8
        '
        Me.CheckBox8.AutoSize = True
        Me.CheckBox8.Checked = True
        Me.CheckBox8.CheckState = System.Windows.Forms.CheckState.Checked
        Me.flpHours.SetFlowBreak(Me.CheckBox8, True)
        Me.CheckBox8.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox8.Location = New System.Drawing.Point(97, 60)
        Me.CheckBox8.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.CheckBox8.Name = "CheckBox8"
        Me.CheckBox8.Size = New System.Drawing.Size(40, 20)
        Me.CheckBox8.TabIndex = 11
        Me.CheckBox8.Tag = "11"
        Me.CheckBox8.Text = "11"
        Me.CheckBox8.UseVisualStyleBackColor = True
        '
        'CheckBox18
        '
        Me.CheckBox18.AutoSize = True
        Me.CheckBox18.Checked = True
        Me.CheckBox18.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox18.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox18.Location = New System.Drawing.Point(3, 80)
        Me.CheckBox18.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.CheckBox18.Name = "CheckBox18"
        Me.CheckBox18.Size = New System.Drawing.Size(41, 20)
        Me.CheckBox18.TabIndex = 12
        Me.CheckBox18.Tag = "12"
        Me.CheckBox18.Text = "12"
        Me.CheckBox18.UseVisualStyleBackColor = True
        '
        'CheckBox17
        '
        Me.CheckBox17.AutoSize = True
        Me.CheckBox17.Checked = True
        Me.CheckBox17.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox17.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox17.Location = New System.Drawing.Point(50, 80)
        Me.CheckBox17.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.CheckBox17.Name = "CheckBox17"
        Me.CheckBox17.Size = New System.Drawing.Size(41, 20)
        Me.CheckBox17.TabIndex = 13
        Me.CheckBox17.Tag = "13"
        Me.CheckBox17.Text = "13"
        Me.CheckBox17.UseVisualStyleBackColor = True
        '
        'CheckBox16
        '
        Me.CheckBox16.AutoSize = True
        Me.CheckBox16.Checked = True
        Me.CheckBox16.CheckState = System.Windows.Forms.CheckState.Checked
        Me.flpHours.SetFlowBreak(Me.CheckBox16, True)
        Me.CheckBox16.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox16.Location = New System.Drawing.Point(97, 80)
        Me.CheckBox16.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.CheckBox16.Name = "CheckBox16"
        Me.CheckBox16.Size = New System.Drawing.Size(41, 20)
        Me.CheckBox16.TabIndex = 14
        Me.CheckBox16.Tag = "14"
        Me.CheckBox16.Text = "14"
        Me.CheckBox16.UseVisualStyleBackColor = True
        '
        'CheckBox15
        '
        Me.CheckBox15.AutoSize = True
        Me.CheckBox15.Checked = True
        Me.CheckBox15.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox15.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox15.Location = New System.Drawing.Point(3, 100)
        Me.CheckBox15.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.CheckBox15.Name = "CheckBox15"
        Me.CheckBox15.Size = New System.Drawing.Size(41, 20)
        Me.CheckBox15.TabIndex = 15
        Me.CheckBox15.Tag = "15"
        Me.CheckBox15.Text = "15"
        Me.CheckBox15.UseVisualStyleBackColor = True
        '
        'CheckBox13
        '
        Me.CheckBox13.AutoSize = True
        Me.CheckBox13.Checked = True
        Me.CheckBox13.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox13.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox13.Location = New System.Drawing.Point(50, 100)
        Me.CheckBox13.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.CheckBox13.Name = "CheckBox13"
        Me.CheckBox13.Size = New System.Drawing.Size(41, 20)
        Me.CheckBox13.TabIndex = 16
        Me.CheckBox13.Tag = "16"
        Me.CheckBox13.Text = "16"
        Me.CheckBox13.UseVisualStyleBackColor = True
        '
        'CheckBox14
        '
        Me.CheckBox14.AutoSize = True
        Me.CheckBox14.Checked = True
        Me.CheckBox14.CheckState = System.Windows.Forms.CheckState.Checked
        Me.flpHours.SetFlowBreak(Me.CheckBox14, True)
        Me.CheckBox14.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox14.Location = New System.Drawing.Point(97, 100)
        Me.CheckBox14.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.CheckBox14.Name = "CheckBox14"
        Me.CheckBox14.Size = New System.Drawing.Size(41, 20)
        Me.CheckBox14.TabIndex = 17
        Me.CheckBox14.Tag = "17"
        Me.CheckBox14.Text = "17"
        Me.CheckBox14.UseVisualStyleBackColor = True
        '
        'CheckBox24
        '
        Me.CheckBox24.AutoSize = True
        Me.CheckBox24.Checked = True
        Me.CheckBox24.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox24.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox24.Location = New System.Drawing.Point(3, 120)
        Me.CheckBox24.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.CheckBox24.Name = "CheckBox24"
        Me.CheckBox24.Size = New System.Drawing.Size(41, 20)
        Me.CheckBox24.TabIndex = 18
        Me.CheckBox24.Tag = "18"
        Me.CheckBox24.Text = "18"
        Me.CheckBox24.UseVisualStyleBackColor = True
        '
        'CheckBox23
        '
        Me.CheckBox23.AutoSize = True
        Me.CheckBox23.Checked = True
        Me.CheckBox23.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox23.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox23.Location = New System.Drawing.Point(50, 120)
        Me.CheckBox23.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.CheckBox23.Name = "CheckBox23"
        Me.CheckBox23.Size = New System.Drawing.Size(41, 20)
        Me.CheckBox23.TabIndex = 19
        Me.CheckBox23.Tag = "19"
        Me.CheckBox23.Text = "19"
        Me.CheckBox23.UseVisualStyleBackColor = True
        '
        'CheckBox22
        '
        Me.CheckBox22.AutoSize = True
        Me.CheckBox22.Checked = True
        Me.CheckBox22.CheckState = System.Windows.Forms.CheckState.Checked
        Me.flpHours.SetFlowBreak(Me.CheckBox22, True)
        Me.CheckBox22.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox22.Location = New System.Drawing.Point(97, 120)
        Me.CheckBox22.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.CheckBox22.Name = "CheckBox22"
        Me.CheckBox22.Size = New System.Drawing.Size(41, 20)
        Me.CheckBox22.TabIndex = 20
        Me.CheckBox22.Tag = "20"
        Me.CheckBox22.Text = "20"
        Me.CheckBox22.UseVisualStyleBackColor = True
        '
        'CheckBox21
        '
        Me.CheckBox21.AutoSize = True
        Me.CheckBox21.Checked = True
        Me.CheckBox21.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox21.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox21.Location = New System.Drawing.Point(3, 140)
        Me.CheckBox21.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.CheckBox21.Name = "CheckBox21"
        Me.CheckBox21.Size = New System.Drawing.Size(41, 20)
        Me.CheckBox21.TabIndex = 21
        Me.CheckBox21.Tag = "21"
        Me.CheckBox21.Text = "21"
        Me.CheckBox21.UseVisualStyleBackColor = True
        '
        'CheckBox19
        '
        Me.CheckBox19.AutoSize = True
        Me.CheckBox19.Checked = True
        Me.CheckBox19.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox19.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox19.Location = New System.Drawing.Point(50, 140)
        Me.CheckBox19.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.CheckBox19.Name = "CheckBox19"
        Me.CheckBox19.Size = New System.Drawing.Size(41, 20)
        Me.CheckBox19.TabIndex = 22
        Me.CheckBox19.Tag = "22"
        Me.CheckBox19.Text = "22"
        Me.CheckBox19.UseVisualStyleBackColor = True
        '
        'CheckBox20
        '
        Me.CheckBox20.AutoSize = True
        Me.CheckBox20.Checked = True
        Me.CheckBox20.CheckState = System.Windows.Forms.CheckState.Checked
        Me.flpHours.SetFlowBreak(Me.CheckBox20, True)
        Me.CheckBox20.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox20.Location = New System.Drawing.Point(97, 140)
        Me.CheckBox20.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.CheckBox20.Name = "CheckBox20"
        Me.CheckBox20.Size = New System.Drawing.Size(41, 20)
        Me.CheckBox20.TabIndex = 23
        Me.CheckBox20.Tag = "23"
        Me.CheckBox20.Text = "23"
        Me.CheckBox20.UseVisualStyleBackColor = True
        '
        'btnCheckHours
        '
        Me.btnCheckHours.AutoSize = True
        Me.btnCheckHours.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.flpHours.SetFlowBreak(Me.btnCheckHours, True)
        Me.btnCheckHours.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCheckHours.Location = New System.Drawing.Point(0, 160)
        Me.btnCheckHours.Margin = New System.Windows.Forms.Padding(0)
        Me.btnCheckHours.Name = "btnCheckHours"
        Me.btnCheckHours.Size = New System.Drawing.Size(60, 24)
        Me.btnCheckHours.TabIndex = 96
        Me.btnCheckHours.Text = "Check all"
        Me.btnCheckHours.UseVisualStyleBackColor = True
        '
        'btnUncheckHours
        '
        Me.btnUncheckHours.AutoSize = True
        Me.btnUncheckHours.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnUncheckHours.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUncheckHours.Location = New System.Drawing.Point(0, 184)
        Me.btnUncheckHours.Margin = New System.Windows.Forms.Padding(0)
        Me.btnUncheckHours.Name = "btnUncheckHours"
        Me.btnUncheckHours.Size = New System.Drawing.Size(72, 24)
        Me.btnUncheckHours.TabIndex = 97
        Me.btnUncheckHours.Text = "Uncheck all"
        Me.btnUncheckHours.UseVisualStyleBackColor = True
        '
        'lblDescription
        '
        Me.lblDescription.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblDescription.AutoSize = True
        Me.lblDescription.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDescription.Location = New System.Drawing.Point(3, 34)
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.Size = New System.Drawing.Size(73, 16)
        Me.lblDescription.TabIndex = 125
        Me.lblDescription.Text = "Description"
        Me.lblDescription.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDescription
        '
        Me.txtDescription.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescription.Location = New System.Drawing.Point(82, 31)
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Size = New System.Drawing.Size(234, 22)
        Me.txtDescription.TabIndex = 126
        '
        'txtLockName
        '
        Me.flpLockInfo.SetFlowBreak(Me.txtLockName, True)
        Me.txtLockName.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLockName.Location = New System.Drawing.Point(51, 3)
        Me.txtLockName.Name = "txtLockName"
        Me.txtLockName.Size = New System.Drawing.Size(234, 22)
        Me.txtLockName.TabIndex = 124
        '
        'lblLockName
        '
        Me.lblLockName.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblLockName.AutoSize = True
        Me.lblLockName.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLockName.Location = New System.Drawing.Point(3, 6)
        Me.lblLockName.Name = "lblLockName"
        Me.lblLockName.Size = New System.Drawing.Size(42, 16)
        Me.lblLockName.TabIndex = 123
        Me.lblLockName.Text = "Name"
        Me.lblLockName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnSave
        '
        Me.btnSave.AutoSize = True
        Me.btnSave.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnSave.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSave.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave.Image = CType(resources.GetObject("btnSave.Image"), System.Drawing.Image)
        Me.btnSave.Location = New System.Drawing.Point(341, 0)
        Me.btnSave.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(46, 58)
        Me.btnSave.TabIndex = 21
        Me.btnSave.Text = "Save"
        Me.btnSave.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnSave.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'btnExit
        '
        Me.btnExit.AutoSize = True
        Me.btnExit.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnExit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnExit.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExit.Image = CType(resources.GetObject("btnExit.Image"), System.Drawing.Image)
        Me.btnExit.Location = New System.Drawing.Point(393, 0)
        Me.btnExit.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(41, 58)
        Me.btnExit.TabIndex = 23
        Me.btnExit.Text = "Exit"
        Me.btnExit.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnExit.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnExit.UseVisualStyleBackColor = True
        '
        'btnEdit
        '
        Me.btnEdit.AutoSize = True
        Me.btnEdit.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnEdit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnEdit.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEdit.Image = CType(resources.GetObject("btnEdit.Image"), System.Drawing.Image)
        Me.btnEdit.Location = New System.Drawing.Point(294, 0)
        Me.btnEdit.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.Size = New System.Drawing.Size(41, 58)
        Me.btnEdit.TabIndex = 25
        Me.btnEdit.Text = "Edit"
        Me.btnEdit.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnEdit.UseVisualStyleBackColor = True
        '
        'picHelp
        '
        Me.picHelp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.picHelp.Image = CType(resources.GetObject("picHelp.Image"), System.Drawing.Image)
        Me.picHelp.Location = New System.Drawing.Point(294, 626)
        Me.picHelp.Name = "picHelp"
        Me.picHelp.Size = New System.Drawing.Size(32, 32)
        Me.picHelp.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picHelp.TabIndex = 153
        Me.picHelp.TabStop = False
        '
        'btnConfigCard
        '
        Me.btnConfigCard.AutoSize = True
        Me.btnConfigCard.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnConfigCard.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnConfigCard.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnConfigCard.Image = CType(resources.GetObject("btnConfigCard.Image"), System.Drawing.Image)
        Me.btnConfigCard.Location = New System.Drawing.Point(73, 0)
        Me.btnConfigCard.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.btnConfigCard.Name = "btnConfigCard"
        Me.btnConfigCard.Size = New System.Drawing.Size(87, 58)
        Me.btnConfigCard.TabIndex = 158
        Me.btnConfigCard.Text = "Config. card"
        Me.btnConfigCard.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnConfigCard.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnConfigCard.UseVisualStyleBackColor = True
        '
        'dtpDate
        '
        Me.dtpDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtpDate.CustomFormat = "HH:mm   dd/MM/yyyy"
        Me.dtpDate.Enabled = False
        Me.FlowLayoutPanel1.SetFlowBreak(Me.dtpDate, True)
        Me.dtpDate.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpDate.Location = New System.Drawing.Point(83, 59)
        Me.dtpDate.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.dtpDate.Name = "dtpDate"
        Me.dtpDate.Size = New System.Drawing.Size(105, 22)
        Me.dtpDate.TabIndex = 55
        '
        'dtpTime
        '
        Me.dtpTime.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtpTime.CustomFormat = "HH:mm"
        Me.dtpTime.Enabled = False
        Me.dtpTime.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpTime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpTime.Location = New System.Drawing.Point(22, 59)
        Me.dtpTime.Margin = New System.Windows.Forms.Padding(22, 3, 3, 3)
        Me.dtpTime.Name = "dtpTime"
        Me.dtpTime.ShowUpDown = True
        Me.dtpTime.Size = New System.Drawing.Size(58, 22)
        Me.dtpTime.TabIndex = 54
        '
        'cbUpdateTime
        '
        Me.cbUpdateTime.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbUpdateTime.AutoSize = True
        Me.cbUpdateTime.Checked = True
        Me.cbUpdateTime.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbUpdateTime.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbUpdateTime.Location = New System.Drawing.Point(3, 87)
        Me.cbUpdateTime.Name = "cbUpdateTime"
        Me.cbUpdateTime.Size = New System.Drawing.Size(97, 20)
        Me.cbUpdateTime.TabIndex = 159
        Me.cbUpdateTime.Text = "Update time"
        Me.cbUpdateTime.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.cbUpdateTime.UseVisualStyleBackColor = True
        '
        'btnInitCard
        '
        Me.btnInitCard.AutoSize = True
        Me.btnInitCard.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnInitCard.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnInitCard.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnInitCard.Image = CType(resources.GetObject("btnInitCard.Image"), System.Drawing.Image)
        Me.btnInitCard.Location = New System.Drawing.Point(3, 0)
        Me.btnInitCard.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.btnInitCard.Name = "btnInitCard"
        Me.btnInitCard.Size = New System.Drawing.Size(64, 58)
        Me.btnInitCard.TabIndex = 116
        Me.btnInitCard.Text = "Init card"
        Me.btnInitCard.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnInitCard.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnInitCard.UseVisualStyleBackColor = True
        '
        'rbAddMinutes
        '
        Me.rbAddMinutes.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rbAddMinutes.AutoSize = True
        Me.rbAddMinutes.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbAddMinutes.Location = New System.Drawing.Point(2, 4)
        Me.rbAddMinutes.Margin = New System.Windows.Forms.Padding(2, 3, 3, 3)
        Me.rbAddMinutes.Name = "rbAddMinutes"
        Me.rbAddMinutes.Size = New System.Drawing.Size(106, 20)
        Me.rbAddMinutes.TabIndex = 52
        Me.rbAddMinutes.Text = "rbAddMinutes"
        Me.rbAddMinutes.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.rbAddMinutes.UseVisualStyleBackColor = True
        '
        'rbSpecificTime
        '
        Me.rbSpecificTime.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rbSpecificTime.AutoSize = True
        Me.rbSpecificTime.Checked = True
        Me.FlowLayoutPanel1.SetFlowBreak(Me.rbSpecificTime, True)
        Me.rbSpecificTime.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbSpecificTime.Location = New System.Drawing.Point(2, 32)
        Me.rbSpecificTime.Margin = New System.Windows.Forms.Padding(2, 3, 3, 3)
        Me.rbSpecificTime.Name = "rbSpecificTime"
        Me.rbSpecificTime.Size = New System.Drawing.Size(111, 20)
        Me.rbSpecificTime.TabIndex = 53
        Me.rbSpecificTime.TabStop = True
        Me.rbSpecificTime.Text = "rbSpecificTime"
        Me.rbSpecificTime.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.rbSpecificTime.UseVisualStyleBackColor = True
        '
        'nudAddMin
        '
        Me.nudAddMin.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.nudAddMin.Enabled = False
        Me.FlowLayoutPanel1.SetFlowBreak(Me.nudAddMin, True)
        Me.nudAddMin.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudAddMin.Location = New System.Drawing.Point(114, 3)
        Me.nudAddMin.Name = "nudAddMin"
        Me.nudAddMin.Size = New System.Drawing.Size(58, 22)
        Me.nudAddMin.TabIndex = 51
        Me.nudAddMin.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'gbInit
        '
        Me.gbInit.Controls.Add(Me.FlowLayoutPanel1)
        Me.gbInit.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbInit.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbInit.Location = New System.Drawing.Point(3, 466)
        Me.gbInit.Name = "gbInit"
        Me.gbInit.Padding = New System.Windows.Forms.Padding(1, 0, 1, 4)
        Me.gbInit.Size = New System.Drawing.Size(285, 134)
        Me.gbInit.TabIndex = 117
        Me.gbInit.TabStop = False
        Me.gbInit.Text = "Initialization card"
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.AutoScroll = True
        Me.FlowLayoutPanel1.AutoSize = True
        Me.FlowLayoutPanel1.Controls.Add(Me.rbAddMinutes)
        Me.FlowLayoutPanel1.Controls.Add(Me.nudAddMin)
        Me.FlowLayoutPanel1.Controls.Add(Me.rbSpecificTime)
        Me.FlowLayoutPanel1.Controls.Add(Me.dtpTime)
        Me.FlowLayoutPanel1.Controls.Add(Me.dtpDate)
        Me.FlowLayoutPanel1.Controls.Add(Me.cbUpdateTime)
        Me.FlowLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(1, 15)
        Me.FlowLayoutPanel1.Margin = New System.Windows.Forms.Padding(0)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(283, 115)
        Me.FlowLayoutPanel1.TabIndex = 160
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 4
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 17.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 30.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.gbEvents, 3, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.dgvLocks, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.gbHours, 2, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.gbDays, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.FlowLayoutPanelCardButtons, 0, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.picHelp, 1, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.gbInit, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.gbAutoOpen, 1, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.FlowLayoutPanel3, 2, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.flpLockInfo, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.flpBasicOptions, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.flpRelay, 2, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.flpCredit, 3, 1)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 5
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(884, 661)
        Me.TableLayoutPanel1.TabIndex = 159
        '
        'FlowLayoutPanelCardButtons
        '
        Me.FlowLayoutPanelCardButtons.AutoSize = True
        Me.FlowLayoutPanelCardButtons.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.FlowLayoutPanelCardButtons.Controls.Add(Me.btnInitCard)
        Me.FlowLayoutPanelCardButtons.Controls.Add(Me.btnConfigCard)
        Me.FlowLayoutPanelCardButtons.Location = New System.Drawing.Point(3, 603)
        Me.FlowLayoutPanelCardButtons.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.FlowLayoutPanelCardButtons.Name = "FlowLayoutPanelCardButtons"
        Me.FlowLayoutPanelCardButtons.Size = New System.Drawing.Size(163, 58)
        Me.FlowLayoutPanelCardButtons.TabIndex = 1
        '
        'FlowLayoutPanel3
        '
        Me.FlowLayoutPanel3.AutoSize = True
        Me.FlowLayoutPanel3.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel1.SetColumnSpan(Me.FlowLayoutPanel3, 2)
        Me.FlowLayoutPanel3.Controls.Add(Me.btnExit)
        Me.FlowLayoutPanel3.Controls.Add(Me.btnSave)
        Me.FlowLayoutPanel3.Controls.Add(Me.btnEdit)
        Me.FlowLayoutPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlowLayoutPanel3.Location = New System.Drawing.Point(444, 603)
        Me.FlowLayoutPanel3.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.FlowLayoutPanel3.Name = "FlowLayoutPanel3"
        Me.FlowLayoutPanel3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.FlowLayoutPanel3.Size = New System.Drawing.Size(437, 58)
        Me.FlowLayoutPanel3.TabIndex = 154
        '
        'flpLockInfo
        '
        Me.flpLockInfo.AutoSize = True
        Me.TableLayoutPanel1.SetColumnSpan(Me.flpLockInfo, 3)
        Me.flpLockInfo.Controls.Add(Me.lblLockName)
        Me.flpLockInfo.Controls.Add(Me.txtLockName)
        Me.flpLockInfo.Controls.Add(Me.lblDescription)
        Me.flpLockInfo.Controls.Add(Me.txtDescription)
        Me.flpLockInfo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.flpLockInfo.Location = New System.Drawing.Point(294, 0)
        Me.flpLockInfo.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.flpLockInfo.Name = "flpLockInfo"
        Me.flpLockInfo.Size = New System.Drawing.Size(587, 56)
        Me.flpLockInfo.TabIndex = 155
        '
        'flpBasicOptions
        '
        Me.flpBasicOptions.AutoSize = True
        Me.flpBasicOptions.Controls.Add(Me.cbBacklight)
        Me.flpBasicOptions.Controls.Add(Me.cbTimeAlarm)
        Me.flpBasicOptions.Dock = System.Windows.Forms.DockStyle.Fill
        Me.flpBasicOptions.Location = New System.Drawing.Point(294, 56)
        Me.flpBasicOptions.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.flpBasicOptions.Name = "flpBasicOptions"
        Me.flpBasicOptions.Size = New System.Drawing.Size(144, 44)
        Me.flpBasicOptions.TabIndex = 156
        '
        'flpRelay
        '
        Me.flpRelay.AutoSize = True
        Me.flpRelay.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.flpRelay.Controls.Add(Me.lblLockRelay)
        Me.flpRelay.Controls.Add(Me.txtLockRelay)
        Me.flpRelay.Controls.Add(Me.lblToggle)
        Me.flpRelay.Dock = System.Windows.Forms.DockStyle.Fill
        Me.flpRelay.Location = New System.Drawing.Point(444, 56)
        Me.flpRelay.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.flpRelay.Name = "flpRelay"
        Me.flpRelay.Size = New System.Drawing.Size(170, 44)
        Me.flpRelay.TabIndex = 157
        '
        'flpCredit
        '
        Me.flpCredit.AutoSize = True
        Me.flpCredit.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.flpCredit.Controls.Add(Me.cbCredit)
        Me.flpCredit.Controls.Add(Me.lblCreditReduce)
        Me.flpCredit.Controls.Add(Me.txtCreditReduce)
        Me.flpCredit.Dock = System.Windows.Forms.DockStyle.Fill
        Me.flpCredit.Location = New System.Drawing.Point(620, 56)
        Me.flpCredit.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.flpCredit.Name = "flpCredit"
        Me.flpCredit.Size = New System.Drawing.Size(261, 44)
        Me.flpCredit.TabIndex = 158
        '
        'frmLocks
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(884, 661)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmLocks"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "1"
        CType(Me.dgvLocks, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbAutoOpen.ResumeLayout(False)
        CType(Me.dgvAutoOpen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbEvents.ResumeLayout(False)
        Me.flpEventType.ResumeLayout(False)
        Me.flpEventType.PerformLayout()
        Me.gbDays.ResumeLayout(False)
        Me.gbDays.PerformLayout()
        Me.flpDays.ResumeLayout(False)
        Me.flpDays.PerformLayout()
        Me.gbHours.ResumeLayout(False)
        Me.gbHours.PerformLayout()
        Me.flpHours.ResumeLayout(False)
        Me.flpHours.PerformLayout()
        CType(Me.picHelp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudAddMin, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbInit.ResumeLayout(False)
        Me.gbInit.PerformLayout()
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.FlowLayoutPanel1.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.FlowLayoutPanelCardButtons.ResumeLayout(False)
        Me.FlowLayoutPanelCardButtons.PerformLayout()
        Me.FlowLayoutPanel3.ResumeLayout(False)
        Me.FlowLayoutPanel3.PerformLayout()
        Me.flpLockInfo.ResumeLayout(False)
        Me.flpLockInfo.PerformLayout()
        Me.flpBasicOptions.ResumeLayout(False)
        Me.flpBasicOptions.PerformLayout()
        Me.flpRelay.ResumeLayout(False)
        Me.flpRelay.PerformLayout()
        Me.flpCredit.ResumeLayout(False)
        Me.flpCredit.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
