<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBlacklistCard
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
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBlacklistCard))
        Me.gbBlacklist = New System.Windows.Forms.GroupBox()
        Me.dgvCards = New System.Windows.Forms.DataGridView()
        Me.colUser = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colCardType = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colIssueDate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colValidFrom = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colValidTo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colBlUntil = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colCardID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colBlacklisted = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.gbNewCard = New System.Windows.Forms.GroupBox()
        Me.btnClearBL = New System.Windows.Forms.Button()
        Me.btnAddBL = New System.Windows.Forms.Button()
        Me.btnRemoveBL = New System.Windows.Forms.Button()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.picHelp = New System.Windows.Forms.PictureBox()
        Me.lblBLAccess = New System.Windows.Forms.Label()
        Me.dtpToD = New System.Windows.Forms.DateTimePicker()
        Me.cboOwner = New System.Windows.Forms.ComboBox()
        Me.lblOwner = New System.Windows.Forms.Label()
        Me.gbSearchCard = New System.Windows.Forms.GroupBox()
        Me.chkBlacklisted = New System.Windows.Forms.CheckBox()
        Me.btnReset = New System.Windows.Forms.Button()
        Me.btnSearch = New System.Windows.Forms.Button()
        Me.txtCardID = New System.Windows.Forms.TextBox()
        Me.lblCardID = New System.Windows.Forms.Label()
        Me.cboOperator = New System.Windows.Forms.ComboBox()
        Me.lblOperator = New System.Windows.Forms.Label()
        Me.cboOwner1 = New System.Windows.Forms.ComboBox()
        Me.cboType = New System.Windows.Forms.ComboBox()
        Me.lblCardType = New System.Windows.Forms.Label()
        Me.lblOwner1 = New System.Windows.Forms.Label()
        Me.gbBlacklist.SuspendLayout()
        CType(Me.dgvCards, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbNewCard.SuspendLayout()
        CType(Me.picHelp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbSearchCard.SuspendLayout()
        Me.SuspendLayout()
        '
        'gbBlacklist
        '
        Me.gbBlacklist.Controls.Add(Me.dgvCards)
        Me.gbBlacklist.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbBlacklist.Location = New System.Drawing.Point(15, 120)
        Me.gbBlacklist.Name = "gbBlacklist"
        Me.gbBlacklist.Size = New System.Drawing.Size(621, 334)
        Me.gbBlacklist.TabIndex = 104
        Me.gbBlacklist.TabStop = False
        Me.gbBlacklist.Text = "Cards"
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
        Me.dgvCards.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvCards.Location = New System.Drawing.Point(3, 18)
        Me.dgvCards.Name = "dgvCards"
        Me.dgvCards.ReadOnly = True
        Me.dgvCards.RowHeadersVisible = False
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgvCards.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.dgvCards.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvCards.Size = New System.Drawing.Size(615, 313)
        Me.dgvCards.TabIndex = 38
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
        'gbNewCard
        '
        Me.gbNewCard.Controls.Add(Me.btnClearBL)
        Me.gbNewCard.Controls.Add(Me.btnAddBL)
        Me.gbNewCard.Controls.Add(Me.btnRemoveBL)
        Me.gbNewCard.Controls.Add(Me.btnExit)
        Me.gbNewCard.Controls.Add(Me.picHelp)
        Me.gbNewCard.Controls.Add(Me.lblBLAccess)
        Me.gbNewCard.Controls.Add(Me.dtpToD)
        Me.gbNewCard.Controls.Add(Me.cboOwner)
        Me.gbNewCard.Controls.Add(Me.lblOwner)
        Me.gbNewCard.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbNewCard.Location = New System.Drawing.Point(18, 457)
        Me.gbNewCard.Name = "gbNewCard"
        Me.gbNewCard.Size = New System.Drawing.Size(618, 139)
        Me.gbNewCard.TabIndex = 106
        Me.gbNewCard.TabStop = False
        '
        'btnClearBL
        '
        Me.btnClearBL.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnClearBL.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClearBL.Image = CType(resources.GetObject("btnClearBL.Image"), System.Drawing.Image)
        Me.btnClearBL.Location = New System.Drawing.Point(334, 55)
        Me.btnClearBL.Name = "btnClearBL"
        Me.btnClearBL.Size = New System.Drawing.Size(124, 78)
        Me.btnClearBL.TabIndex = 74
        Me.btnClearBL.Text = "Clear all from blacklist"
        Me.btnClearBL.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnClearBL.UseVisualStyleBackColor = True
        '
        'btnAddBL
        '
        Me.btnAddBL.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAddBL.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAddBL.Image = CType(resources.GetObject("btnAddBL.Image"), System.Drawing.Image)
        Me.btnAddBL.Location = New System.Drawing.Point(68, 55)
        Me.btnAddBL.Name = "btnAddBL"
        Me.btnAddBL.Size = New System.Drawing.Size(124, 78)
        Me.btnAddBL.TabIndex = 19
        Me.btnAddBL.Text = "Add to blacklist"
        Me.btnAddBL.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnAddBL.UseVisualStyleBackColor = True
        '
        'btnRemoveBL
        '
        Me.btnRemoveBL.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnRemoveBL.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRemoveBL.Image = CType(resources.GetObject("btnRemoveBL.Image"), System.Drawing.Image)
        Me.btnRemoveBL.Location = New System.Drawing.Point(201, 55)
        Me.btnRemoveBL.Name = "btnRemoveBL"
        Me.btnRemoveBL.Size = New System.Drawing.Size(124, 78)
        Me.btnRemoveBL.TabIndex = 73
        Me.btnRemoveBL.Text = "Remove from blacklist"
        Me.btnRemoveBL.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnRemoveBL.UseVisualStyleBackColor = True
        '
        'btnExit
        '
        Me.btnExit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnExit.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExit.Image = CType(resources.GetObject("btnExit.Image"), System.Drawing.Image)
        Me.btnExit.Location = New System.Drawing.Point(467, 55)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(124, 78)
        Me.btnExit.TabIndex = 16
        Me.btnExit.Text = "Exit"
        Me.btnExit.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnExit.UseVisualStyleBackColor = True
        '
        'picHelp
        '
        Me.picHelp.Image = CType(resources.GetObject("picHelp.Image"), System.Drawing.Image)
        Me.picHelp.Location = New System.Drawing.Point(9, 88)
        Me.picHelp.Name = "picHelp"
        Me.picHelp.Size = New System.Drawing.Size(32, 32)
        Me.picHelp.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picHelp.TabIndex = 154
        Me.picHelp.TabStop = False
        '
        'lblBLAccess
        '
        Me.lblBLAccess.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBLAccess.Location = New System.Drawing.Point(9, 20)
        Me.lblBLAccess.Name = "lblBLAccess"
        Me.lblBLAccess.Size = New System.Drawing.Size(224, 32)
        Me.lblBLAccess.TabIndex = 80
        Me.lblBLAccess.Text = "Owner"
        Me.lblBLAccess.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'dtpToD
        '
        Me.dtpToD.CalendarFont = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpToD.CustomFormat = "dd/MM/yyyy"
        Me.dtpToD.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpToD.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpToD.Location = New System.Drawing.Point(247, 19)
        Me.dtpToD.Name = "dtpToD"
        Me.dtpToD.Size = New System.Drawing.Size(123, 22)
        Me.dtpToD.TabIndex = 79
        '
        'cboOwner
        '
        Me.cboOwner.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cboOwner.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboOwner.DropDownWidth = 300
        Me.cboOwner.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboOwner.FormattingEnabled = True
        Me.cboOwner.Location = New System.Drawing.Point(420, 22)
        Me.cboOwner.MaxDropDownItems = 10
        Me.cboOwner.Name = "cboOwner"
        Me.cboOwner.Size = New System.Drawing.Size(167, 24)
        Me.cboOwner.TabIndex = 78
        Me.cboOwner.Visible = False
        '
        'lblOwner
        '
        Me.lblOwner.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOwner.Location = New System.Drawing.Point(317, 22)
        Me.lblOwner.Name = "lblOwner"
        Me.lblOwner.Size = New System.Drawing.Size(97, 21)
        Me.lblOwner.TabIndex = 77
        Me.lblOwner.Text = "Owner"
        Me.lblOwner.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblOwner.Visible = False
        '
        'gbSearchCard
        '
        Me.gbSearchCard.Controls.Add(Me.chkBlacklisted)
        Me.gbSearchCard.Controls.Add(Me.btnReset)
        Me.gbSearchCard.Controls.Add(Me.btnSearch)
        Me.gbSearchCard.Controls.Add(Me.txtCardID)
        Me.gbSearchCard.Controls.Add(Me.lblCardID)
        Me.gbSearchCard.Controls.Add(Me.cboOperator)
        Me.gbSearchCard.Controls.Add(Me.lblOperator)
        Me.gbSearchCard.Controls.Add(Me.cboOwner1)
        Me.gbSearchCard.Controls.Add(Me.cboType)
        Me.gbSearchCard.Controls.Add(Me.lblCardType)
        Me.gbSearchCard.Controls.Add(Me.lblOwner1)
        Me.gbSearchCard.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbSearchCard.Location = New System.Drawing.Point(18, 12)
        Me.gbSearchCard.Name = "gbSearchCard"
        Me.gbSearchCard.Size = New System.Drawing.Size(618, 102)
        Me.gbSearchCard.TabIndex = 107
        Me.gbSearchCard.TabStop = False
        Me.gbSearchCard.Text = "Search card:"
        '
        'chkBlacklisted
        '
        Me.chkBlacklisted.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkBlacklisted.Location = New System.Drawing.Point(47, 76)
        Me.chkBlacklisted.Name = "chkBlacklisted"
        Me.chkBlacklisted.Size = New System.Drawing.Size(329, 20)
        Me.chkBlacklisted.TabIndex = 88
        Me.chkBlacklisted.Text = "CheckBox1"
        Me.chkBlacklisted.UseVisualStyleBackColor = True
        '
        'btnReset
        '
        Me.btnReset.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnReset.Image = Global.LockManager.My.Resources.Resources.close1
        Me.btnReset.Location = New System.Drawing.Point(480, 21)
        Me.btnReset.Name = "btnReset"
        Me.btnReset.Size = New System.Drawing.Size(89, 67)
        Me.btnReset.TabIndex = 92
        Me.btnReset.Text = "Clear"
        Me.btnReset.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnReset.UseVisualStyleBackColor = True
        '
        'btnSearch
        '
        Me.btnSearch.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSearch.Image = CType(resources.GetObject("btnSearch.Image"), System.Drawing.Image)
        Me.btnSearch.Location = New System.Drawing.Point(383, 21)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(89, 67)
        Me.btnSearch.TabIndex = 87
        Me.btnSearch.Text = "Search"
        Me.btnSearch.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnSearch.UseVisualStyleBackColor = True
        '
        'txtCardID
        '
        Me.txtCardID.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCardID.Location = New System.Drawing.Point(480, 88)
        Me.txtCardID.Name = "txtCardID"
        Me.txtCardID.Size = New System.Drawing.Size(177, 24)
        Me.txtCardID.TabIndex = 94
        Me.txtCardID.Visible = False
        '
        'lblCardID
        '
        Me.lblCardID.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCardID.ForeColor = System.Drawing.Color.Black
        Me.lblCardID.Location = New System.Drawing.Point(351, 91)
        Me.lblCardID.Name = "lblCardID"
        Me.lblCardID.Size = New System.Drawing.Size(123, 20)
        Me.lblCardID.TabIndex = 93
        Me.lblCardID.Text = "cardID"
        Me.lblCardID.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblCardID.Visible = False
        '
        'cboOperator
        '
        Me.cboOperator.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cboOperator.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboOperator.DropDownWidth = 300
        Me.cboOperator.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboOperator.FormattingEnabled = True
        Me.cboOperator.Location = New System.Drawing.Point(480, 62)
        Me.cboOperator.MaxDropDownItems = 10
        Me.cboOperator.Name = "cboOperator"
        Me.cboOperator.Size = New System.Drawing.Size(177, 26)
        Me.cboOperator.TabIndex = 91
        Me.cboOperator.Visible = False
        '
        'lblOperator
        '
        Me.lblOperator.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOperator.ForeColor = System.Drawing.Color.Black
        Me.lblOperator.Location = New System.Drawing.Point(363, 68)
        Me.lblOperator.Name = "lblOperator"
        Me.lblOperator.Size = New System.Drawing.Size(111, 20)
        Me.lblOperator.TabIndex = 90
        Me.lblOperator.Text = "Operator:"
        Me.lblOperator.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblOperator.Visible = False
        '
        'cboOwner1
        '
        Me.cboOwner1.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cboOwner1.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboOwner1.DropDownWidth = 300
        Me.cboOwner1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboOwner1.FormattingEnabled = True
        Me.cboOwner1.Location = New System.Drawing.Point(135, 15)
        Me.cboOwner1.MaxDropDownItems = 10
        Me.cboOwner1.Name = "cboOwner1"
        Me.cboOwner1.Size = New System.Drawing.Size(211, 24)
        Me.cboOwner1.TabIndex = 89
        '
        'cboType
        '
        Me.cboType.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cboType.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboType.DropDownWidth = 300
        Me.cboType.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboType.FormattingEnabled = True
        Me.cboType.Location = New System.Drawing.Point(135, 45)
        Me.cboType.Name = "cboType"
        Me.cboType.Size = New System.Drawing.Size(211, 24)
        Me.cboType.TabIndex = 84
        '
        'lblCardType
        '
        Me.lblCardType.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCardType.ForeColor = System.Drawing.Color.Black
        Me.lblCardType.Location = New System.Drawing.Point(6, 47)
        Me.lblCardType.Name = "lblCardType"
        Me.lblCardType.Size = New System.Drawing.Size(123, 20)
        Me.lblCardType.TabIndex = 83
        Me.lblCardType.Text = "type:"
        Me.lblCardType.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblOwner1
        '
        Me.lblOwner1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOwner1.ForeColor = System.Drawing.Color.Black
        Me.lblOwner1.Location = New System.Drawing.Point(9, 15)
        Me.lblOwner1.Name = "lblOwner1"
        Me.lblOwner1.Size = New System.Drawing.Size(120, 32)
        Me.lblOwner1.TabIndex = 81
        Me.lblOwner1.Text = "owner:"
        Me.lblOwner1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'frmBlacklistCard
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(643, 602)
        Me.Controls.Add(Me.gbSearchCard)
        Me.Controls.Add(Me.gbNewCard)
        Me.Controls.Add(Me.gbBlacklist)
        Me.Name = "frmBlacklistCard"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmBlacklist"
        Me.gbBlacklist.ResumeLayout(False)
        CType(Me.dgvCards, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbNewCard.ResumeLayout(False)
        Me.gbNewCard.PerformLayout()
        CType(Me.picHelp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbSearchCard.ResumeLayout(False)
        Me.gbSearchCard.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents gbBlacklist As System.Windows.Forms.GroupBox
    Friend WithEvents dgvCards As System.Windows.Forms.DataGridView
    Friend WithEvents gbNewCard As System.Windows.Forms.GroupBox
    Friend WithEvents btnClearBL As Button
    Friend WithEvents btnAddBL As Button
    Friend WithEvents btnRemoveBL As Button
    Friend WithEvents btnExit As Button
    Friend WithEvents gbSearchCard As GroupBox
    Friend WithEvents txtCardID As TextBox
    Friend WithEvents lblCardID As Label
    Friend WithEvents btnReset As Button
    Friend WithEvents cboOperator As ComboBox
    Friend WithEvents lblOperator As Label
    Friend WithEvents cboOwner1 As ComboBox
    Friend WithEvents chkBlacklisted As CheckBox
    Friend WithEvents btnSearch As Button
    Friend WithEvents cboType As ComboBox
    Friend WithEvents lblCardType As Label
    Friend WithEvents lblOwner1 As Label
    Friend WithEvents lblBLAccess As Label
    Friend WithEvents dtpToD As DateTimePicker
    Friend WithEvents cboOwner As ComboBox
    Friend WithEvents lblOwner As Label
    Friend WithEvents picHelp As PictureBox
    Friend WithEvents colUser As DataGridViewTextBoxColumn
    Friend WithEvents colCardType As DataGridViewTextBoxColumn
    Friend WithEvents colIssueDate As DataGridViewTextBoxColumn
    Friend WithEvents colValidFrom As DataGridViewTextBoxColumn
    Friend WithEvents colValidTo As DataGridViewTextBoxColumn
    Friend WithEvents colBlUntil As DataGridViewTextBoxColumn
    Friend WithEvents colCardID As DataGridViewTextBoxColumn
    Friend WithEvents colBlacklisted As DataGridViewCheckBoxColumn
End Class
