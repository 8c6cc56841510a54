<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmReports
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmReports))
        Me.tabPrint = New System.Windows.Forms.TabControl()
        Me.tabRepCards = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.cbCardsDeletedUsers = New System.Windows.Forms.CheckBox()
        Me.cbCardsActiveUsers = New System.Windows.Forms.CheckBox()
        Me.cbAllCard = New System.Windows.Forms.CheckBox()
        Me.cboCardType = New System.Windows.Forms.ComboBox()
        Me.tabRepUsers = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel()
        Me.gbUsers = New System.Windows.Forms.GroupBox()
        Me.cbUsersDeletedUsers = New System.Windows.Forms.CheckBox()
        Me.cbUsersActiveUsers = New System.Windows.Forms.CheckBox()
        Me.cboUser = New System.Windows.Forms.ComboBox()
        Me.cbAllU = New System.Windows.Forms.CheckBox()
        Me.gbDepartment = New System.Windows.Forms.GroupBox()
        Me.TableLayoutPanel4 = New System.Windows.Forms.TableLayoutPanel()
        Me.cbAllD = New System.Windows.Forms.CheckBox()
        Me.dgvDepartment = New System.Windows.Forms.DataGridView()
        Me.colRedBr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colDepartment = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colSelect = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.gbReportType = New System.Windows.Forms.GroupBox()
        Me.rbDetailed = New System.Windows.Forms.RadioButton()
        Me.rbShort = New System.Windows.Forms.RadioButton()
        Me.tabRepProgramLog = New System.Windows.Forms.TabPage()
        Me.gbAction = New System.Windows.Forms.GroupBox()
        Me.rbActionAll = New System.Windows.Forms.RadioButton()
        Me.rbActionHardware = New System.Windows.Forms.RadioButton()
        Me.rbActionLogin = New System.Windows.Forms.RadioButton()
        Me.rbActionCard = New System.Windows.Forms.RadioButton()
        Me.gbPeriod = New System.Windows.Forms.GroupBox()
        Me.dtpToLogTime = New System.Windows.Forms.DateTimePicker()
        Me.dtpFromLogTime = New System.Windows.Forms.DateTimePicker()
        Me.lblTo = New System.Windows.Forms.Label()
        Me.dtpFromLogDate = New System.Windows.Forms.DateTimePicker()
        Me.lblFrom = New System.Windows.Forms.Label()
        Me.dtpToLogDate = New System.Windows.Forms.DateTimePicker()
        Me.gbOperator = New System.Windows.Forms.GroupBox()
        Me.cbAllOpPLog = New System.Windows.Forms.CheckBox()
        Me.cboOperator = New System.Windows.Forms.ComboBox()
        Me.lblName1 = New System.Windows.Forms.Label()
        Me.tabRepEventLog = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanel5 = New System.Windows.Forms.TableLayoutPanel()
        Me.gbPeriodEvent = New System.Windows.Forms.GroupBox()
        Me.dtpToEventTime = New System.Windows.Forms.DateTimePicker()
        Me.dtpFromEventTime = New System.Windows.Forms.DateTimePicker()
        Me.lblToEvent = New System.Windows.Forms.Label()
        Me.dtpFromEventDate = New System.Windows.Forms.DateTimePicker()
        Me.lblFromEvent = New System.Windows.Forms.Label()
        Me.dtpToEventDate = New System.Windows.Forms.DateTimePicker()
        Me.gbReadEventsCard = New System.Windows.Forms.GroupBox()
        Me.btnReadEvents = New System.Windows.Forms.Button()
        Me.gbReadEvents = New System.Windows.Forms.GroupBox()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.gbReaderEvent = New System.Windows.Forms.GroupBox()
        Me.cbAllEventDoor = New System.Windows.Forms.CheckBox()
        Me.cboDoorEvent = New System.Windows.Forms.ComboBox()
        Me.gbUserEvent = New System.Windows.Forms.GroupBox()
        Me.cbEventsDeletedUsers = New System.Windows.Forms.CheckBox()
        Me.cbEventsActiveUsers = New System.Windows.Forms.CheckBox()
        Me.cbAllEventUser = New System.Windows.Forms.CheckBox()
        Me.cboEventUser = New System.Windows.Forms.ComboBox()
        Me.gbEventType = New System.Windows.Forms.GroupBox()
        Me.rbEventTypeAll = New System.Windows.Forms.RadioButton()
        Me.rbEventTypeFail = New System.Windows.Forms.RadioButton()
        Me.rbEventTypeSuccess = New System.Windows.Forms.RadioButton()
        Me.gbEventCardType = New System.Windows.Forms.GroupBox()
        Me.rbEventAll = New System.Windows.Forms.RadioButton()
        Me.rbEventMaint = New System.Windows.Forms.RadioButton()
        Me.rbEventUser = New System.Windows.Forms.RadioButton()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.btnShow = New System.Windows.Forms.Button()
        Me.btnHelp1 = New System.Windows.Forms.Button()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.tabPrint.SuspendLayout()
        Me.tabRepCards.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.tabRepUsers.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.gbUsers.SuspendLayout()
        Me.gbDepartment.SuspendLayout()
        Me.TableLayoutPanel4.SuspendLayout()
        CType(Me.dgvDepartment, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbReportType.SuspendLayout()
        Me.tabRepProgramLog.SuspendLayout()
        Me.gbAction.SuspendLayout()
        Me.gbPeriod.SuspendLayout()
        Me.gbOperator.SuspendLayout()
        Me.tabRepEventLog.SuspendLayout()
        Me.TableLayoutPanel5.SuspendLayout()
        Me.gbPeriodEvent.SuspendLayout()
        Me.gbReadEventsCard.SuspendLayout()
        Me.gbReadEvents.SuspendLayout()
        Me.gbReaderEvent.SuspendLayout()
        Me.gbUserEvent.SuspendLayout()
        Me.gbEventType.SuspendLayout()
        Me.gbEventCardType.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'tabPrint
        '
        Me.TableLayoutPanel1.SetColumnSpan(Me.tabPrint, 3)
        Me.tabPrint.Controls.Add(Me.tabRepCards)
        Me.tabPrint.Controls.Add(Me.tabRepUsers)
        Me.tabPrint.Controls.Add(Me.tabRepProgramLog)
        Me.tabPrint.Controls.Add(Me.tabRepEventLog)
        Me.tabPrint.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabPrint.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabPrint.Location = New System.Drawing.Point(3, 3)
        Me.tabPrint.Name = "tabPrint"
        Me.tabPrint.SelectedIndex = 0
        Me.tabPrint.Size = New System.Drawing.Size(510, 438)
        Me.tabPrint.TabIndex = 33
        '
        'tabRepCards
        '
        Me.tabRepCards.BackColor = System.Drawing.Color.Transparent
        Me.tabRepCards.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tabRepCards.Controls.Add(Me.TableLayoutPanel2)
        Me.tabRepCards.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabRepCards.Location = New System.Drawing.Point(4, 29)
        Me.tabRepCards.Name = "tabRepCards"
        Me.tabRepCards.Padding = New System.Windows.Forms.Padding(3)
        Me.tabRepCards.Size = New System.Drawing.Size(502, 405)
        Me.tabRepCards.TabIndex = 0
        Me.tabRepCards.Text = "tabRepCards"
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 2
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 425.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.cbCardsDeletedUsers, 1, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.cbCardsActiveUsers, 0, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.cbAllCard, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.cboCardType, 1, 0)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 2
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 31.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(494, 397)
        Me.TableLayoutPanel2.TabIndex = 90
        '
        'cbCardsDeletedUsers
        '
        Me.cbCardsDeletedUsers.AutoSize = True
        Me.cbCardsDeletedUsers.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbCardsDeletedUsers.Location = New System.Drawing.Point(153, 34)
        Me.cbCardsDeletedUsers.Name = "cbCardsDeletedUsers"
        Me.cbCardsDeletedUsers.Size = New System.Drawing.Size(153, 20)
        Me.cbCardsDeletedUsers.TabIndex = 90
        Me.cbCardsDeletedUsers.Text = "cbCardsDeletedUsers"
        Me.cbCardsDeletedUsers.UseVisualStyleBackColor = True
        '
        'cbCardsActiveUsers
        '
        Me.cbCardsActiveUsers.AutoSize = True
        Me.cbCardsActiveUsers.Checked = True
        Me.cbCardsActiveUsers.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbCardsActiveUsers.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbCardsActiveUsers.Location = New System.Drawing.Point(3, 34)
        Me.cbCardsActiveUsers.Name = "cbCardsActiveUsers"
        Me.cbCardsActiveUsers.Size = New System.Drawing.Size(144, 20)
        Me.cbCardsActiveUsers.TabIndex = 89
        Me.cbCardsActiveUsers.Text = "cbCardsActiveUsers"
        Me.cbCardsActiveUsers.UseVisualStyleBackColor = True
        '
        'cbAllCard
        '
        Me.cbAllCard.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.cbAllCard.AutoSize = True
        Me.cbAllCard.Checked = True
        Me.cbAllCard.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbAllCard.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbAllCard.Location = New System.Drawing.Point(3, 5)
        Me.cbAllCard.Name = "cbAllCard"
        Me.cbAllCard.Size = New System.Drawing.Size(83, 20)
        Me.cbAllCard.TabIndex = 88
        Me.cbAllCard.Text = "cbAllCard"
        Me.cbAllCard.UseVisualStyleBackColor = True
        '
        'cboCardType
        '
        Me.cboCardType.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cboCardType.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboCardType.FormattingEnabled = True
        Me.cboCardType.Location = New System.Drawing.Point(153, 3)
        Me.cboCardType.Name = "cboCardType"
        Me.cboCardType.Size = New System.Drawing.Size(419, 24)
        Me.cboCardType.TabIndex = 87
        '
        'tabRepUsers
        '
        Me.tabRepUsers.Controls.Add(Me.TableLayoutPanel3)
        Me.tabRepUsers.Location = New System.Drawing.Point(4, 29)
        Me.tabRepUsers.Name = "tabRepUsers"
        Me.tabRepUsers.Size = New System.Drawing.Size(502, 405)
        Me.tabRepUsers.TabIndex = 1
        Me.tabRepUsers.Text = "tabRepUsers"
        Me.tabRepUsers.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.ColumnCount = 2
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel3.Controls.Add(Me.gbUsers, 0, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.gbDepartment, 0, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.gbReportType, 1, 0)
        Me.TableLayoutPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 2
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(502, 405)
        Me.TableLayoutPanel3.TabIndex = 150
        '
        'gbUsers
        '
        Me.gbUsers.AutoSize = True
        Me.gbUsers.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.gbUsers.Controls.Add(Me.cbUsersDeletedUsers)
        Me.gbUsers.Controls.Add(Me.cbUsersActiveUsers)
        Me.gbUsers.Controls.Add(Me.cboUser)
        Me.gbUsers.Controls.Add(Me.cbAllU)
        Me.gbUsers.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbUsers.Location = New System.Drawing.Point(3, 3)
        Me.gbUsers.Name = "gbUsers"
        Me.gbUsers.Size = New System.Drawing.Size(241, 160)
        Me.gbUsers.TabIndex = 27
        Me.gbUsers.TabStop = False
        Me.gbUsers.Text = "gbUsers"
        '
        'cbUsersDeletedUsers
        '
        Me.cbUsersDeletedUsers.AutoSize = True
        Me.cbUsersDeletedUsers.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbUsersDeletedUsers.Location = New System.Drawing.Point(7, 115)
        Me.cbUsersDeletedUsers.Name = "cbUsersDeletedUsers"
        Me.cbUsersDeletedUsers.Size = New System.Drawing.Size(153, 20)
        Me.cbUsersDeletedUsers.TabIndex = 148
        Me.cbUsersDeletedUsers.Text = "cbUsersDeletedUsers"
        Me.cbUsersDeletedUsers.UseVisualStyleBackColor = True
        '
        'cbUsersActiveUsers
        '
        Me.cbUsersActiveUsers.AutoSize = True
        Me.cbUsersActiveUsers.Checked = True
        Me.cbUsersActiveUsers.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbUsersActiveUsers.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbUsersActiveUsers.Location = New System.Drawing.Point(7, 90)
        Me.cbUsersActiveUsers.Name = "cbUsersActiveUsers"
        Me.cbUsersActiveUsers.Size = New System.Drawing.Size(144, 20)
        Me.cbUsersActiveUsers.TabIndex = 147
        Me.cbUsersActiveUsers.Text = "cbUsersActiveUsers"
        Me.cbUsersActiveUsers.UseVisualStyleBackColor = True
        '
        'cboUser
        '
        Me.cboUser.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cboUser.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboUser.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboUser.FormattingEnabled = True
        Me.cboUser.Location = New System.Drawing.Point(7, 51)
        Me.cboUser.Name = "cboUser"
        Me.cboUser.Size = New System.Drawing.Size(228, 24)
        Me.cboUser.TabIndex = 146
        '
        'cbAllU
        '
        Me.cbAllU.AutoSize = True
        Me.cbAllU.Checked = True
        Me.cbAllU.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbAllU.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbAllU.Location = New System.Drawing.Point(7, 25)
        Me.cbAllU.Name = "cbAllU"
        Me.cbAllU.Size = New System.Drawing.Size(65, 20)
        Me.cbAllU.TabIndex = 26
        Me.cbAllU.Text = "cbAllU"
        Me.cbAllU.UseVisualStyleBackColor = True
        '
        'gbDepartment
        '
        Me.TableLayoutPanel3.SetColumnSpan(Me.gbDepartment, 2)
        Me.gbDepartment.Controls.Add(Me.TableLayoutPanel4)
        Me.gbDepartment.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbDepartment.Location = New System.Drawing.Point(3, 169)
        Me.gbDepartment.Name = "gbDepartment"
        Me.gbDepartment.Size = New System.Drawing.Size(496, 233)
        Me.gbDepartment.TabIndex = 148
        Me.gbDepartment.TabStop = False
        Me.gbDepartment.Text = "gbDepartment"
        '
        'TableLayoutPanel4
        '
        Me.TableLayoutPanel4.ColumnCount = 1
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel4.Controls.Add(Me.cbAllD, 0, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.dgvDepartment, 0, 1)
        Me.TableLayoutPanel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel4.Location = New System.Drawing.Point(3, 22)
        Me.TableLayoutPanel4.Name = "TableLayoutPanel4"
        Me.TableLayoutPanel4.RowCount = 2
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel4.Size = New System.Drawing.Size(490, 208)
        Me.TableLayoutPanel4.TabIndex = 28
        '
        'cbAllD
        '
        Me.cbAllD.AutoSize = True
        Me.cbAllD.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbAllD.Location = New System.Drawing.Point(3, 3)
        Me.cbAllD.Name = "cbAllD"
        Me.cbAllD.Size = New System.Drawing.Size(65, 20)
        Me.cbAllD.TabIndex = 27
        Me.cbAllD.Text = "cbAllD"
        Me.cbAllD.UseVisualStyleBackColor = True
        '
        'dgvDepartment
        '
        Me.dgvDepartment.AllowUserToAddRows = False
        Me.dgvDepartment.AllowUserToDeleteRows = False
        Me.dgvDepartment.AllowUserToResizeRows = False
        Me.dgvDepartment.BackgroundColor = System.Drawing.Color.White
        Me.dgvDepartment.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvDepartment.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colRedBr, Me.colDepartment, Me.colSelect})
        Me.dgvDepartment.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvDepartment.Location = New System.Drawing.Point(3, 29)
        Me.dgvDepartment.Name = "dgvDepartment"
        Me.dgvDepartment.ReadOnly = True
        Me.dgvDepartment.RowHeadersVisible = False
        Me.dgvDepartment.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvDepartment.Size = New System.Drawing.Size(484, 176)
        Me.dgvDepartment.TabIndex = 0
        '
        'colRedBr
        '
        Me.colRedBr.HeaderText = "RedBr"
        Me.colRedBr.Name = "colRedBr"
        Me.colRedBr.ReadOnly = True
        '
        'colDepartment
        '
        Me.colDepartment.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colDepartment.HeaderText = "colDepartment"
        Me.colDepartment.Name = "colDepartment"
        Me.colDepartment.ReadOnly = True
        '
        'colSelect
        '
        Me.colSelect.HeaderText = "colSelect"
        Me.colSelect.Name = "colSelect"
        Me.colSelect.ReadOnly = True
        '
        'gbReportType
        '
        Me.gbReportType.Controls.Add(Me.rbDetailed)
        Me.gbReportType.Controls.Add(Me.rbShort)
        Me.gbReportType.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbReportType.Location = New System.Drawing.Point(250, 3)
        Me.gbReportType.Name = "gbReportType"
        Me.gbReportType.Size = New System.Drawing.Size(249, 160)
        Me.gbReportType.TabIndex = 149
        Me.gbReportType.TabStop = False
        Me.gbReportType.Text = "gbReportType"
        '
        'rbDetailed
        '
        Me.rbDetailed.AutoSize = True
        Me.rbDetailed.Location = New System.Drawing.Point(18, 47)
        Me.rbDetailed.Name = "rbDetailed"
        Me.rbDetailed.Size = New System.Drawing.Size(88, 24)
        Me.rbDetailed.TabIndex = 1
        Me.rbDetailed.TabStop = True
        Me.rbDetailed.Text = "rbDetailed"
        Me.rbDetailed.UseVisualStyleBackColor = True
        '
        'rbShort
        '
        Me.rbShort.AutoSize = True
        Me.rbShort.Checked = True
        Me.rbShort.Location = New System.Drawing.Point(18, 25)
        Me.rbShort.Name = "rbShort"
        Me.rbShort.Size = New System.Drawing.Size(70, 24)
        Me.rbShort.TabIndex = 0
        Me.rbShort.TabStop = True
        Me.rbShort.Text = "rbShort"
        Me.rbShort.UseVisualStyleBackColor = True
        '
        'tabRepProgramLog
        '
        Me.tabRepProgramLog.Controls.Add(Me.gbAction)
        Me.tabRepProgramLog.Controls.Add(Me.gbPeriod)
        Me.tabRepProgramLog.Controls.Add(Me.gbOperator)
        Me.tabRepProgramLog.Location = New System.Drawing.Point(4, 29)
        Me.tabRepProgramLog.Name = "tabRepProgramLog"
        Me.tabRepProgramLog.Size = New System.Drawing.Size(502, 405)
        Me.tabRepProgramLog.TabIndex = 3
        Me.tabRepProgramLog.Text = "tabRepProgramLog"
        Me.tabRepProgramLog.UseVisualStyleBackColor = True
        '
        'gbAction
        '
        Me.gbAction.AutoSize = True
        Me.gbAction.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.gbAction.Controls.Add(Me.rbActionAll)
        Me.gbAction.Controls.Add(Me.rbActionHardware)
        Me.gbAction.Controls.Add(Me.rbActionLogin)
        Me.gbAction.Controls.Add(Me.rbActionCard)
        Me.gbAction.Location = New System.Drawing.Point(299, 12)
        Me.gbAction.Name = "gbAction"
        Me.gbAction.Size = New System.Drawing.Size(156, 168)
        Me.gbAction.TabIndex = 35
        Me.gbAction.TabStop = False
        Me.gbAction.Text = "gbAction"
        '
        'rbActionAll
        '
        Me.rbActionAll.AutoSize = True
        Me.rbActionAll.Checked = True
        Me.rbActionAll.Location = New System.Drawing.Point(16, 35)
        Me.rbActionAll.Name = "rbActionAll"
        Me.rbActionAll.Size = New System.Drawing.Size(91, 24)
        Me.rbActionAll.TabIndex = 3
        Me.rbActionAll.TabStop = True
        Me.rbActionAll.Text = "rbActionAll"
        Me.rbActionAll.UseVisualStyleBackColor = True
        '
        'rbActionHardware
        '
        Me.rbActionHardware.AutoSize = True
        Me.rbActionHardware.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbActionHardware.Location = New System.Drawing.Point(16, 123)
        Me.rbActionHardware.Name = "rbActionHardware"
        Me.rbActionHardware.Size = New System.Drawing.Size(134, 20)
        Me.rbActionHardware.TabIndex = 2
        Me.rbActionHardware.Text = "rbActionHardware"
        Me.rbActionHardware.UseVisualStyleBackColor = True
        Me.rbActionHardware.Visible = False
        '
        'rbActionLogin
        '
        Me.rbActionLogin.AutoSize = True
        Me.rbActionLogin.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbActionLogin.Location = New System.Drawing.Point(16, 95)
        Me.rbActionLogin.Name = "rbActionLogin"
        Me.rbActionLogin.Size = New System.Drawing.Size(108, 20)
        Me.rbActionLogin.TabIndex = 1
        Me.rbActionLogin.Text = "rbActionLogin"
        Me.rbActionLogin.UseVisualStyleBackColor = True
        '
        'rbActionCard
        '
        Me.rbActionCard.AutoSize = True
        Me.rbActionCard.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbActionCard.Location = New System.Drawing.Point(16, 67)
        Me.rbActionCard.Name = "rbActionCard"
        Me.rbActionCard.Size = New System.Drawing.Size(104, 20)
        Me.rbActionCard.TabIndex = 0
        Me.rbActionCard.Text = "rbActionCard"
        Me.rbActionCard.UseVisualStyleBackColor = True
        '
        'gbPeriod
        '
        Me.gbPeriod.Controls.Add(Me.dtpToLogTime)
        Me.gbPeriod.Controls.Add(Me.dtpFromLogTime)
        Me.gbPeriod.Controls.Add(Me.lblTo)
        Me.gbPeriod.Controls.Add(Me.dtpFromLogDate)
        Me.gbPeriod.Controls.Add(Me.lblFrom)
        Me.gbPeriod.Controls.Add(Me.dtpToLogDate)
        Me.gbPeriod.Location = New System.Drawing.Point(13, 12)
        Me.gbPeriod.Name = "gbPeriod"
        Me.gbPeriod.Size = New System.Drawing.Size(280, 101)
        Me.gbPeriod.TabIndex = 34
        Me.gbPeriod.TabStop = False
        Me.gbPeriod.Text = "gbPeriod"
        '
        'dtpToLogTime
        '
        Me.dtpToLogTime.CalendarFont = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpToLogTime.CustomFormat = "HH:mm"
        Me.dtpToLogTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpToLogTime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpToLogTime.Location = New System.Drawing.Point(191, 63)
        Me.dtpToLogTime.Name = "dtpToLogTime"
        Me.dtpToLogTime.ShowUpDown = True
        Me.dtpToLogTime.Size = New System.Drawing.Size(77, 22)
        Me.dtpToLogTime.TabIndex = 35
        Me.dtpToLogTime.Value = New Date(2013, 2, 27, 12, 0, 0, 0)
        '
        'dtpFromLogTime
        '
        Me.dtpFromLogTime.CalendarFont = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpFromLogTime.CustomFormat = "HH:mm"
        Me.dtpFromLogTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpFromLogTime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpFromLogTime.Location = New System.Drawing.Point(191, 31)
        Me.dtpFromLogTime.Name = "dtpFromLogTime"
        Me.dtpFromLogTime.ShowUpDown = True
        Me.dtpFromLogTime.Size = New System.Drawing.Size(77, 22)
        Me.dtpFromLogTime.TabIndex = 34
        Me.dtpFromLogTime.Value = New Date(2013, 2, 27, 12, 0, 0, 0)
        '
        'lblTo
        '
        Me.lblTo.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTo.Location = New System.Drawing.Point(20, 69)
        Me.lblTo.Name = "lblTo"
        Me.lblTo.Size = New System.Drawing.Size(50, 16)
        Me.lblTo.TabIndex = 23
        Me.lblTo.Text = "lblTo"
        Me.lblTo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dtpFromLogDate
        '
        Me.dtpFromLogDate.CalendarFont = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpFromLogDate.CustomFormat = "dd/MM/yyyy"
        Me.dtpFromLogDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpFromLogDate.Location = New System.Drawing.Point(76, 29)
        Me.dtpFromLogDate.Name = "dtpFromLogDate"
        Me.dtpFromLogDate.Size = New System.Drawing.Size(109, 26)
        Me.dtpFromLogDate.TabIndex = 22
        '
        'lblFrom
        '
        Me.lblFrom.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFrom.Location = New System.Drawing.Point(6, 37)
        Me.lblFrom.Name = "lblFrom"
        Me.lblFrom.Size = New System.Drawing.Size(64, 16)
        Me.lblFrom.TabIndex = 21
        Me.lblFrom.Text = "lblFrom"
        Me.lblFrom.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dtpToLogDate
        '
        Me.dtpToLogDate.CalendarFont = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpToLogDate.CustomFormat = "dd/MM/yyyy"
        Me.dtpToLogDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpToLogDate.Location = New System.Drawing.Point(76, 61)
        Me.dtpToLogDate.Name = "dtpToLogDate"
        Me.dtpToLogDate.Size = New System.Drawing.Size(109, 26)
        Me.dtpToLogDate.TabIndex = 24
        '
        'gbOperator
        '
        Me.gbOperator.Controls.Add(Me.cbAllOpPLog)
        Me.gbOperator.Controls.Add(Me.cboOperator)
        Me.gbOperator.Controls.Add(Me.lblName1)
        Me.gbOperator.Location = New System.Drawing.Point(13, 116)
        Me.gbOperator.Name = "gbOperator"
        Me.gbOperator.Size = New System.Drawing.Size(280, 82)
        Me.gbOperator.TabIndex = 33
        Me.gbOperator.TabStop = False
        Me.gbOperator.Text = "gbOperator"
        '
        'cbAllOpPLog
        '
        Me.cbAllOpPLog.AutoSize = True
        Me.cbAllOpPLog.Checked = True
        Me.cbAllOpPLog.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbAllOpPLog.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbAllOpPLog.Location = New System.Drawing.Point(91, 19)
        Me.cbAllOpPLog.Name = "cbAllOpPLog"
        Me.cbAllOpPLog.Size = New System.Drawing.Size(103, 20)
        Me.cbAllOpPLog.TabIndex = 26
        Me.cbAllOpPLog.Text = "cbAllOpPLog"
        Me.cbAllOpPLog.UseVisualStyleBackColor = True
        '
        'cboOperator
        '
        Me.cboOperator.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cboOperator.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboOperator.FormattingEnabled = True
        Me.cboOperator.Location = New System.Drawing.Point(91, 39)
        Me.cboOperator.MaxDropDownItems = 10
        Me.cboOperator.Name = "cboOperator"
        Me.cboOperator.Size = New System.Drawing.Size(153, 28)
        Me.cboOperator.TabIndex = 25
        '
        'lblName1
        '
        Me.lblName1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblName1.Location = New System.Drawing.Point(7, 45)
        Me.lblName1.Name = "lblName1"
        Me.lblName1.Size = New System.Drawing.Size(68, 22)
        Me.lblName1.TabIndex = 0
        Me.lblName1.Text = "lblName1"
        Me.lblName1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tabRepEventLog
        '
        Me.tabRepEventLog.Controls.Add(Me.TableLayoutPanel5)
        Me.tabRepEventLog.Location = New System.Drawing.Point(4, 29)
        Me.tabRepEventLog.Name = "tabRepEventLog"
        Me.tabRepEventLog.Size = New System.Drawing.Size(502, 405)
        Me.tabRepEventLog.TabIndex = 4
        Me.tabRepEventLog.Text = "tabRepEventLog"
        Me.tabRepEventLog.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel5
        '
        Me.TableLayoutPanel5.ColumnCount = 2
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel5.Controls.Add(Me.gbPeriodEvent, 0, 0)
        Me.TableLayoutPanel5.Controls.Add(Me.gbReadEventsCard, 0, 2)
        Me.TableLayoutPanel5.Controls.Add(Me.gbReaderEvent, 1, 2)
        Me.TableLayoutPanel5.Controls.Add(Me.gbUserEvent, 1, 0)
        Me.TableLayoutPanel5.Controls.Add(Me.gbEventType, 1, 1)
        Me.TableLayoutPanel5.Controls.Add(Me.gbEventCardType, 0, 1)
        Me.TableLayoutPanel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel5.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel5.Name = "TableLayoutPanel5"
        Me.TableLayoutPanel5.RowCount = 3
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel5.Size = New System.Drawing.Size(502, 405)
        Me.TableLayoutPanel5.TabIndex = 53
        '
        'gbPeriodEvent
        '
        Me.gbPeriodEvent.AutoSize = True
        Me.gbPeriodEvent.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.gbPeriodEvent.Controls.Add(Me.dtpToEventTime)
        Me.gbPeriodEvent.Controls.Add(Me.dtpFromEventTime)
        Me.gbPeriodEvent.Controls.Add(Me.lblToEvent)
        Me.gbPeriodEvent.Controls.Add(Me.dtpFromEventDate)
        Me.gbPeriodEvent.Controls.Add(Me.lblFromEvent)
        Me.gbPeriodEvent.Controls.Add(Me.dtpToEventDate)
        Me.gbPeriodEvent.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbPeriodEvent.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbPeriodEvent.Location = New System.Drawing.Point(3, 3)
        Me.gbPeriodEvent.Name = "gbPeriodEvent"
        Me.gbPeriodEvent.Size = New System.Drawing.Size(211, 148)
        Me.gbPeriodEvent.TabIndex = 49
        Me.gbPeriodEvent.TabStop = False
        Me.gbPeriodEvent.Text = "Period"
        '
        'dtpToEventTime
        '
        Me.dtpToEventTime.CalendarFont = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpToEventTime.CustomFormat = "HH:mm"
        Me.dtpToEventTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpToEventTime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpToEventTime.Location = New System.Drawing.Point(127, 90)
        Me.dtpToEventTime.Name = "dtpToEventTime"
        Me.dtpToEventTime.ShowUpDown = True
        Me.dtpToEventTime.Size = New System.Drawing.Size(78, 22)
        Me.dtpToEventTime.TabIndex = 31
        Me.dtpToEventTime.Value = New Date(2013, 2, 27, 12, 0, 0, 0)
        '
        'dtpFromEventTime
        '
        Me.dtpFromEventTime.CalendarFont = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpFromEventTime.CustomFormat = "HH:mm"
        Me.dtpFromEventTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpFromEventTime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpFromEventTime.Location = New System.Drawing.Point(127, 44)
        Me.dtpFromEventTime.Name = "dtpFromEventTime"
        Me.dtpFromEventTime.ShowUpDown = True
        Me.dtpFromEventTime.Size = New System.Drawing.Size(78, 22)
        Me.dtpFromEventTime.TabIndex = 30
        Me.dtpFromEventTime.Value = New Date(2013, 2, 27, 12, 0, 0, 0)
        '
        'lblToEvent
        '
        Me.lblToEvent.AutoSize = True
        Me.lblToEvent.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblToEvent.Location = New System.Drawing.Point(6, 71)
        Me.lblToEvent.Name = "lblToEvent"
        Me.lblToEvent.Size = New System.Drawing.Size(19, 16)
        Me.lblToEvent.TabIndex = 23
        Me.lblToEvent.Text = "to"
        Me.lblToEvent.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dtpFromEventDate
        '
        Me.dtpFromEventDate.CalendarFont = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpFromEventDate.CustomFormat = "dd/MM/yyyy"
        Me.dtpFromEventDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpFromEventDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpFromEventDate.Location = New System.Drawing.Point(9, 44)
        Me.dtpFromEventDate.Name = "dtpFromEventDate"
        Me.dtpFromEventDate.Size = New System.Drawing.Size(112, 22)
        Me.dtpFromEventDate.TabIndex = 22
        '
        'lblFromEvent
        '
        Me.lblFromEvent.AutoSize = True
        Me.lblFromEvent.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFromEvent.Location = New System.Drawing.Point(6, 25)
        Me.lblFromEvent.Name = "lblFromEvent"
        Me.lblFromEvent.Size = New System.Drawing.Size(33, 16)
        Me.lblFromEvent.TabIndex = 21
        Me.lblFromEvent.Text = "from"
        Me.lblFromEvent.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dtpToEventDate
        '
        Me.dtpToEventDate.CalendarFont = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpToEventDate.CustomFormat = "dd/MM/yyyy"
        Me.dtpToEventDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpToEventDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpToEventDate.Location = New System.Drawing.Point(9, 90)
        Me.dtpToEventDate.Name = "dtpToEventDate"
        Me.dtpToEventDate.Size = New System.Drawing.Size(112, 22)
        Me.dtpToEventDate.TabIndex = 24
        '
        'gbReadEventsCard
        '
        Me.gbReadEventsCard.AutoSize = True
        Me.gbReadEventsCard.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.gbReadEventsCard.Controls.Add(Me.btnReadEvents)
        Me.gbReadEventsCard.Controls.Add(Me.gbReadEvents)
        Me.gbReadEventsCard.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbReadEventsCard.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbReadEventsCard.Location = New System.Drawing.Point(3, 265)
        Me.gbReadEventsCard.Name = "gbReadEventsCard"
        Me.gbReadEventsCard.Size = New System.Drawing.Size(211, 137)
        Me.gbReadEventsCard.TabIndex = 50
        Me.gbReadEventsCard.TabStop = False
        Me.gbReadEventsCard.Text = "gbReadEventsCard"
        Me.gbReadEventsCard.Visible = False
        '
        'btnReadEvents
        '
        Me.btnReadEvents.AutoSize = True
        Me.btnReadEvents.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnReadEvents.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnReadEvents.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnReadEvents.Location = New System.Drawing.Point(82, 21)
        Me.btnReadEvents.Name = "btnReadEvents"
        Me.btnReadEvents.Size = New System.Drawing.Size(100, 25)
        Me.btnReadEvents.TabIndex = 42
        Me.btnReadEvents.Text = "btnReadEvents"
        Me.btnReadEvents.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnReadEvents.UseVisualStyleBackColor = True
        '
        'gbReadEvents
        '
        Me.gbReadEvents.AutoSize = True
        Me.gbReadEvents.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.gbReadEvents.BackColor = System.Drawing.Color.Transparent
        Me.gbReadEvents.Controls.Add(Me.ProgressBar1)
        Me.gbReadEvents.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.gbReadEvents.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbReadEvents.Location = New System.Drawing.Point(3, 68)
        Me.gbReadEvents.Name = "gbReadEvents"
        Me.gbReadEvents.Size = New System.Drawing.Size(205, 66)
        Me.gbReadEvents.TabIndex = 43
        Me.gbReadEvents.TabStop = False
        Me.gbReadEvents.Text = "gbReadEvents"
        '
        'ProgressBar1
        '
        Me.ProgressBar1.BackColor = System.Drawing.Color.SpringGreen
        Me.ProgressBar1.Location = New System.Drawing.Point(3, 23)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(237, 23)
        Me.ProgressBar1.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.ProgressBar1.TabIndex = 1
        Me.ProgressBar1.UseWaitCursor = True
        '
        'gbReaderEvent
        '
        Me.gbReaderEvent.AutoSize = True
        Me.gbReaderEvent.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.gbReaderEvent.Controls.Add(Me.cbAllEventDoor)
        Me.gbReaderEvent.Controls.Add(Me.cboDoorEvent)
        Me.gbReaderEvent.Dock = System.Windows.Forms.DockStyle.Top
        Me.gbReaderEvent.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbReaderEvent.Location = New System.Drawing.Point(220, 265)
        Me.gbReaderEvent.Name = "gbReaderEvent"
        Me.gbReaderEvent.Size = New System.Drawing.Size(279, 97)
        Me.gbReaderEvent.TabIndex = 52
        Me.gbReaderEvent.TabStop = False
        Me.gbReaderEvent.Text = "gbReaderEvent"
        '
        'cbAllEventDoor
        '
        Me.cbAllEventDoor.AutoSize = True
        Me.cbAllEventDoor.Checked = True
        Me.cbAllEventDoor.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbAllEventDoor.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbAllEventDoor.Location = New System.Drawing.Point(90, 24)
        Me.cbAllEventDoor.Name = "cbAllEventDoor"
        Me.cbAllEventDoor.Size = New System.Drawing.Size(74, 20)
        Me.cbAllEventDoor.TabIndex = 26
        Me.cbAllEventDoor.Text = "show all"
        Me.cbAllEventDoor.UseVisualStyleBackColor = True
        '
        'cboDoorEvent
        '
        Me.cboDoorEvent.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cboDoorEvent.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboDoorEvent.DropDownWidth = 200
        Me.cboDoorEvent.FormattingEnabled = True
        Me.cboDoorEvent.Location = New System.Drawing.Point(3, 52)
        Me.cboDoorEvent.MaxDropDownItems = 10
        Me.cboDoorEvent.Name = "cboDoorEvent"
        Me.cboDoorEvent.Size = New System.Drawing.Size(238, 24)
        Me.cboDoorEvent.TabIndex = 25
        '
        'gbUserEvent
        '
        Me.gbUserEvent.AutoSize = True
        Me.gbUserEvent.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.gbUserEvent.Controls.Add(Me.cbEventsDeletedUsers)
        Me.gbUserEvent.Controls.Add(Me.cbEventsActiveUsers)
        Me.gbUserEvent.Controls.Add(Me.cbAllEventUser)
        Me.gbUserEvent.Controls.Add(Me.cboEventUser)
        Me.gbUserEvent.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbUserEvent.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbUserEvent.Location = New System.Drawing.Point(220, 3)
        Me.gbUserEvent.Name = "gbUserEvent"
        Me.gbUserEvent.Size = New System.Drawing.Size(279, 148)
        Me.gbUserEvent.TabIndex = 46
        Me.gbUserEvent.TabStop = False
        Me.gbUserEvent.Text = "User"
        '
        'cbEventsDeletedUsers
        '
        Me.cbEventsDeletedUsers.AutoSize = True
        Me.cbEventsDeletedUsers.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbEventsDeletedUsers.Location = New System.Drawing.Point(6, 107)
        Me.cbEventsDeletedUsers.Name = "cbEventsDeletedUsers"
        Me.cbEventsDeletedUsers.Size = New System.Drawing.Size(158, 20)
        Me.cbEventsDeletedUsers.TabIndex = 150
        Me.cbEventsDeletedUsers.Text = "cbEventsDeletedUsers"
        Me.cbEventsDeletedUsers.UseVisualStyleBackColor = True
        '
        'cbEventsActiveUsers
        '
        Me.cbEventsActiveUsers.AutoSize = True
        Me.cbEventsActiveUsers.Checked = True
        Me.cbEventsActiveUsers.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbEventsActiveUsers.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbEventsActiveUsers.Location = New System.Drawing.Point(6, 82)
        Me.cbEventsActiveUsers.Name = "cbEventsActiveUsers"
        Me.cbEventsActiveUsers.Size = New System.Drawing.Size(149, 20)
        Me.cbEventsActiveUsers.TabIndex = 149
        Me.cbEventsActiveUsers.Text = "cbEventsActiveUsers"
        Me.cbEventsActiveUsers.UseVisualStyleBackColor = True
        '
        'cbAllEventUser
        '
        Me.cbAllEventUser.AutoSize = True
        Me.cbAllEventUser.Checked = True
        Me.cbAllEventUser.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbAllEventUser.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbAllEventUser.Location = New System.Drawing.Point(90, 24)
        Me.cbAllEventUser.Name = "cbAllEventUser"
        Me.cbAllEventUser.Size = New System.Drawing.Size(74, 20)
        Me.cbAllEventUser.TabIndex = 26
        Me.cbAllEventUser.Text = "show all"
        Me.cbAllEventUser.UseVisualStyleBackColor = True
        '
        'cboEventUser
        '
        Me.cboEventUser.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cboEventUser.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboEventUser.DropDownWidth = 200
        Me.cboEventUser.FormattingEnabled = True
        Me.cboEventUser.Location = New System.Drawing.Point(6, 46)
        Me.cboEventUser.MaxDropDownItems = 10
        Me.cboEventUser.Name = "cboEventUser"
        Me.cboEventUser.Size = New System.Drawing.Size(227, 24)
        Me.cboEventUser.TabIndex = 25
        '
        'gbEventType
        '
        Me.gbEventType.AutoSize = True
        Me.gbEventType.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.gbEventType.Controls.Add(Me.rbEventTypeAll)
        Me.gbEventType.Controls.Add(Me.rbEventTypeFail)
        Me.gbEventType.Controls.Add(Me.rbEventTypeSuccess)
        Me.gbEventType.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbEventType.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbEventType.Location = New System.Drawing.Point(220, 157)
        Me.gbEventType.Name = "gbEventType"
        Me.gbEventType.Size = New System.Drawing.Size(279, 102)
        Me.gbEventType.TabIndex = 51
        Me.gbEventType.TabStop = False
        Me.gbEventType.Text = "Event type"
        '
        'rbEventTypeAll
        '
        Me.rbEventTypeAll.AutoSize = True
        Me.rbEventTypeAll.Checked = True
        Me.rbEventTypeAll.Location = New System.Drawing.Point(24, 21)
        Me.rbEventTypeAll.Name = "rbEventTypeAll"
        Me.rbEventTypeAll.Size = New System.Drawing.Size(119, 20)
        Me.rbEventTypeAll.TabIndex = 3
        Me.rbEventTypeAll.TabStop = True
        Me.rbEventTypeAll.Text = "rbEventTypeAll"
        Me.rbEventTypeAll.UseVisualStyleBackColor = True
        '
        'rbEventTypeFail
        '
        Me.rbEventTypeFail.AutoSize = True
        Me.rbEventTypeFail.Location = New System.Drawing.Point(24, 61)
        Me.rbEventTypeFail.Name = "rbEventTypeFail"
        Me.rbEventTypeFail.Size = New System.Drawing.Size(126, 20)
        Me.rbEventTypeFail.TabIndex = 1
        Me.rbEventTypeFail.Text = "rbEventTypeFail"
        Me.rbEventTypeFail.UseVisualStyleBackColor = True
        '
        'rbEventTypeSuccess
        '
        Me.rbEventTypeSuccess.AutoSize = True
        Me.rbEventTypeSuccess.Location = New System.Drawing.Point(24, 41)
        Me.rbEventTypeSuccess.Name = "rbEventTypeSuccess"
        Me.rbEventTypeSuccess.Size = New System.Drawing.Size(156, 20)
        Me.rbEventTypeSuccess.TabIndex = 0
        Me.rbEventTypeSuccess.Text = "rbEventTypeSuccess"
        Me.rbEventTypeSuccess.UseVisualStyleBackColor = True
        '
        'gbEventCardType
        '
        Me.gbEventCardType.AutoSize = True
        Me.gbEventCardType.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.gbEventCardType.Controls.Add(Me.rbEventAll)
        Me.gbEventCardType.Controls.Add(Me.rbEventMaint)
        Me.gbEventCardType.Controls.Add(Me.rbEventUser)
        Me.gbEventCardType.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbEventCardType.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbEventCardType.Location = New System.Drawing.Point(3, 157)
        Me.gbEventCardType.Name = "gbEventCardType"
        Me.gbEventCardType.Size = New System.Drawing.Size(211, 102)
        Me.gbEventCardType.TabIndex = 48
        Me.gbEventCardType.TabStop = False
        Me.gbEventCardType.Text = "Card type"
        '
        'rbEventAll
        '
        Me.rbEventAll.AutoSize = True
        Me.rbEventAll.Checked = True
        Me.rbEventAll.Location = New System.Drawing.Point(24, 21)
        Me.rbEventAll.Name = "rbEventAll"
        Me.rbEventAll.Size = New System.Drawing.Size(40, 20)
        Me.rbEventAll.TabIndex = 3
        Me.rbEventAll.TabStop = True
        Me.rbEventAll.Text = "all"
        Me.rbEventAll.UseVisualStyleBackColor = True
        '
        'rbEventMaint
        '
        Me.rbEventMaint.AutoSize = True
        Me.rbEventMaint.Location = New System.Drawing.Point(24, 61)
        Me.rbEventMaint.Name = "rbEventMaint"
        Me.rbEventMaint.Size = New System.Drawing.Size(103, 20)
        Me.rbEventMaint.TabIndex = 2
        Me.rbEventMaint.Text = "Maintanence"
        Me.rbEventMaint.UseVisualStyleBackColor = True
        '
        'rbEventUser
        '
        Me.rbEventUser.AutoSize = True
        Me.rbEventUser.Location = New System.Drawing.Point(24, 41)
        Me.rbEventUser.Name = "rbEventUser"
        Me.rbEventUser.Size = New System.Drawing.Size(55, 20)
        Me.rbEventUser.TabIndex = 0
        Me.rbEventUser.Text = "User"
        Me.rbEventUser.UseVisualStyleBackColor = True
        '
        'btnExit
        '
        Me.btnExit.AutoSize = True
        Me.btnExit.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnExit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExit.Image = CType(resources.GetObject("btnExit.Image"), System.Drawing.Image)
        Me.btnExit.Location = New System.Drawing.Point(456, 447)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(57, 58)
        Me.btnExit.TabIndex = 34
        Me.btnExit.Text = "btnExit"
        Me.btnExit.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnExit.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnExit.UseVisualStyleBackColor = True
        '
        'btnShow
        '
        Me.btnShow.AutoSize = True
        Me.btnShow.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnShow.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnShow.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnShow.Image = CType(resources.GetObject("btnShow.Image"), System.Drawing.Image)
        Me.btnShow.Location = New System.Drawing.Point(381, 447)
        Me.btnShow.Name = "btnShow"
        Me.btnShow.Size = New System.Drawing.Size(69, 58)
        Me.btnShow.TabIndex = 35
        Me.btnShow.Text = "btnShow"
        Me.btnShow.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnShow.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnShow.UseVisualStyleBackColor = True
        '
        'btnHelp1
        '
        Me.btnHelp1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnHelp1.Image = CType(resources.GetObject("btnHelp1.Image"), System.Drawing.Image)
        Me.btnHelp1.Location = New System.Drawing.Point(3, 467)
        Me.btnHelp1.Name = "btnHelp1"
        Me.btnHelp1.Size = New System.Drawing.Size(39, 38)
        Me.btnHelp1.TabIndex = 119
        Me.btnHelp1.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 3
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel1.Controls.Add(Me.btnHelp1, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.tabPrint, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.btnExit, 2, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.btnShow, 1, 1)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(516, 508)
        Me.TableLayoutPanel1.TabIndex = 120
        '
        'frmReports
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(516, 508)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Name = "frmReports"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmPrintOptions"
        Me.tabPrint.ResumeLayout(False)
        Me.tabRepCards.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.tabRepUsers.ResumeLayout(False)
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.TableLayoutPanel3.PerformLayout()
        Me.gbUsers.ResumeLayout(False)
        Me.gbUsers.PerformLayout()
        Me.gbDepartment.ResumeLayout(False)
        Me.TableLayoutPanel4.ResumeLayout(False)
        Me.TableLayoutPanel4.PerformLayout()
        CType(Me.dgvDepartment, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbReportType.ResumeLayout(False)
        Me.gbReportType.PerformLayout()
        Me.tabRepProgramLog.ResumeLayout(False)
        Me.tabRepProgramLog.PerformLayout()
        Me.gbAction.ResumeLayout(False)
        Me.gbAction.PerformLayout()
        Me.gbPeriod.ResumeLayout(False)
        Me.gbOperator.ResumeLayout(False)
        Me.gbOperator.PerformLayout()
        Me.tabRepEventLog.ResumeLayout(False)
        Me.TableLayoutPanel5.ResumeLayout(False)
        Me.TableLayoutPanel5.PerformLayout()
        Me.gbPeriodEvent.ResumeLayout(False)
        Me.gbPeriodEvent.PerformLayout()
        Me.gbReadEventsCard.ResumeLayout(False)
        Me.gbReadEventsCard.PerformLayout()
        Me.gbReadEvents.ResumeLayout(False)
        Me.gbReaderEvent.ResumeLayout(False)
        Me.gbReaderEvent.PerformLayout()
        Me.gbUserEvent.ResumeLayout(False)
        Me.gbUserEvent.PerformLayout()
        Me.gbEventType.ResumeLayout(False)
        Me.gbEventType.PerformLayout()
        Me.gbEventCardType.ResumeLayout(False)
        Me.gbEventCardType.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tabPrint As System.Windows.Forms.TabControl
    Friend WithEvents tabRepCards As System.Windows.Forms.TabPage
    Friend WithEvents cbAllCard As System.Windows.Forms.CheckBox
    Friend WithEvents cboCardType As System.Windows.Forms.ComboBox
    Friend WithEvents tabRepUsers As System.Windows.Forms.TabPage
    Friend WithEvents gbUsers As System.Windows.Forms.GroupBox
    Friend WithEvents cbAllU As System.Windows.Forms.CheckBox
    Friend WithEvents tabRepProgramLog As System.Windows.Forms.TabPage
    Friend WithEvents gbPeriod As System.Windows.Forms.GroupBox
    Friend WithEvents lblTo As System.Windows.Forms.Label
    Friend WithEvents dtpFromLogDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblFrom As System.Windows.Forms.Label
    Friend WithEvents dtpToLogDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents gbOperator As System.Windows.Forms.GroupBox
    Friend WithEvents cbAllOpPLog As System.Windows.Forms.CheckBox
    Friend WithEvents cboOperator As System.Windows.Forms.ComboBox
    Friend WithEvents lblName1 As System.Windows.Forms.Label
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents btnShow As System.Windows.Forms.Button
    Friend WithEvents cboUser As System.Windows.Forms.ComboBox
    Friend WithEvents gbAction As System.Windows.Forms.GroupBox
    Friend WithEvents rbActionAll As System.Windows.Forms.RadioButton
    Friend WithEvents rbActionHardware As System.Windows.Forms.RadioButton
    Friend WithEvents rbActionLogin As System.Windows.Forms.RadioButton
    Friend WithEvents rbActionCard As System.Windows.Forms.RadioButton
    Friend WithEvents tabRepEventLog As System.Windows.Forms.TabPage
    Friend WithEvents gbReadEventsCard As System.Windows.Forms.GroupBox
    Friend WithEvents btnReadEvents As System.Windows.Forms.Button
    Friend WithEvents gbReadEvents As System.Windows.Forms.GroupBox
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents gbPeriodEvent As System.Windows.Forms.GroupBox
    Friend WithEvents dtpToEventTime As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpFromEventTime As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblToEvent As System.Windows.Forms.Label
    Friend WithEvents dtpFromEventDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblFromEvent As System.Windows.Forms.Label
    Friend WithEvents dtpToEventDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents gbEventCardType As System.Windows.Forms.GroupBox
    Friend WithEvents rbEventAll As System.Windows.Forms.RadioButton
    Friend WithEvents rbEventMaint As System.Windows.Forms.RadioButton
    Friend WithEvents rbEventUser As System.Windows.Forms.RadioButton
    Friend WithEvents gbUserEvent As System.Windows.Forms.GroupBox
    Friend WithEvents cbAllEventUser As System.Windows.Forms.CheckBox
    Friend WithEvents cboEventUser As System.Windows.Forms.ComboBox
    Friend WithEvents gbDepartment As System.Windows.Forms.GroupBox
    Friend WithEvents cbAllD As System.Windows.Forms.CheckBox
    Friend WithEvents dgvDepartment As System.Windows.Forms.DataGridView
    Friend WithEvents gbReportType As System.Windows.Forms.GroupBox
    Friend WithEvents rbDetailed As System.Windows.Forms.RadioButton
    Friend WithEvents rbShort As System.Windows.Forms.RadioButton
    Friend WithEvents dtpToLogTime As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpFromLogTime As System.Windows.Forms.DateTimePicker
    Friend WithEvents gbEventType As System.Windows.Forms.GroupBox
    Friend WithEvents rbEventTypeAll As System.Windows.Forms.RadioButton
    Friend WithEvents rbEventTypeFail As System.Windows.Forms.RadioButton
    Friend WithEvents rbEventTypeSuccess As System.Windows.Forms.RadioButton
    Friend WithEvents btnHelp1 As System.Windows.Forms.Button
    Friend WithEvents gbReaderEvent As System.Windows.Forms.GroupBox
    Friend WithEvents cbAllEventDoor As System.Windows.Forms.CheckBox
    Friend WithEvents cboDoorEvent As System.Windows.Forms.ComboBox
    Friend WithEvents colRedBr As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colDepartment As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colSelect As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents cbCardsDeletedUsers As System.Windows.Forms.CheckBox
    Friend WithEvents cbCardsActiveUsers As System.Windows.Forms.CheckBox
    Friend WithEvents TableLayoutPanel3 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel4 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents cbUsersDeletedUsers As System.Windows.Forms.CheckBox
    Friend WithEvents cbUsersActiveUsers As System.Windows.Forms.CheckBox
    Friend WithEvents TableLayoutPanel5 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents cbEventsDeletedUsers As System.Windows.Forms.CheckBox
    Friend WithEvents cbEventsActiveUsers As System.Windows.Forms.CheckBox
End Class
