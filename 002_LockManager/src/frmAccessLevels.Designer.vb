<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAccessLevels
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAccessLevels))
        Me.gbExistingAL = New System.Windows.Forms.GroupBox()
        Me.dgvAL = New System.Windows.Forms.DataGridView()
        Me.colAL = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btnDel = New System.Windows.Forms.Button()
        Me.btnEdit = New System.Windows.Forms.Button()
        Me.gbAddAL = New System.Windows.Forms.GroupBox()
        Me.lblLockName = New System.Windows.Forms.Label()
        Me.txtAL = New System.Windows.Forms.TextBox()
        Me.btnAdd = New System.Windows.Forms.Button()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.gbLocks = New System.Windows.Forms.GroupBox()
        Me.btnUncheckLocks = New System.Windows.Forms.Button()
        Me.btnCheckLocks = New System.Windows.Forms.Button()
        Me.dgvLocks = New System.Windows.Forms.DataGridView()
        Me.LockID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colSelect = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.gbHours = New System.Windows.Forms.GroupBox()
        Me.btnUncheckHours = New System.Windows.Forms.Button()
        Me.btnCheckHours = New System.Windows.Forms.Button()
        Me.CheckBox19 = New System.Windows.Forms.CheckBox()
        Me.CheckBox20 = New System.Windows.Forms.CheckBox()
        Me.CheckBox21 = New System.Windows.Forms.CheckBox()
        Me.CheckBox22 = New System.Windows.Forms.CheckBox()
        Me.CheckBox23 = New System.Windows.Forms.CheckBox()
        Me.CheckBox24 = New System.Windows.Forms.CheckBox()
        Me.CheckBox13 = New System.Windows.Forms.CheckBox()
        Me.CheckBox14 = New System.Windows.Forms.CheckBox()
        Me.CheckBox15 = New System.Windows.Forms.CheckBox()
        Me.CheckBox16 = New System.Windows.Forms.CheckBox()
        Me.CheckBox17 = New System.Windows.Forms.CheckBox()
        Me.CheckBox18 = New System.Windows.Forms.CheckBox()
        Me.CheckBox7 = New System.Windows.Forms.CheckBox()
        Me.CheckBox8 = New System.Windows.Forms.CheckBox()
        Me.CheckBox9 = New System.Windows.Forms.CheckBox()
        Me.CheckBox10 = New System.Windows.Forms.CheckBox()
        Me.CheckBox11 = New System.Windows.Forms.CheckBox()
        Me.CheckBox12 = New System.Windows.Forms.CheckBox()
        Me.CheckBox6 = New System.Windows.Forms.CheckBox()
        Me.CheckBox5 = New System.Windows.Forms.CheckBox()
        Me.CheckBox4 = New System.Windows.Forms.CheckBox()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.gbDays = New System.Windows.Forms.GroupBox()
        Me.btnUncheckDays = New System.Windows.Forms.Button()
        Me.btnCheckDays = New System.Windows.Forms.Button()
        Me.cbMonday = New System.Windows.Forms.CheckBox()
        Me.cbTuesday = New System.Windows.Forms.CheckBox()
        Me.cbWednesday = New System.Windows.Forms.CheckBox()
        Me.cbThursday = New System.Windows.Forms.CheckBox()
        Me.cbFriday = New System.Windows.Forms.CheckBox()
        Me.cbSaturday = New System.Windows.Forms.CheckBox()
        Me.cbSunday = New System.Windows.Forms.CheckBox()
        Me.picHelp = New System.Windows.Forms.PictureBox()
        Me.cbHolidays = New System.Windows.Forms.CheckBox()
        Me.gbExistingAL.SuspendLayout()
        CType(Me.dgvAL, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbAddAL.SuspendLayout()
        Me.gbLocks.SuspendLayout()
        CType(Me.dgvLocks, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbHours.SuspendLayout()
        Me.gbDays.SuspendLayout()
        CType(Me.picHelp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'gbExistingAL
        '
        Me.gbExistingAL.Controls.Add(Me.dgvAL)
        Me.gbExistingAL.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbExistingAL.Location = New System.Drawing.Point(12, 12)
        Me.gbExistingAL.Name = "gbExistingAL"
        Me.gbExistingAL.Size = New System.Drawing.Size(183, 414)
        Me.gbExistingAL.TabIndex = 132
        Me.gbExistingAL.TabStop = False
        Me.gbExistingAL.Text = "Existing access levels"
        '
        'dgvAL
        '
        Me.dgvAL.AllowUserToAddRows = False
        Me.dgvAL.AllowUserToDeleteRows = False
        Me.dgvAL.AllowUserToResizeColumns = False
        Me.dgvAL.AllowUserToResizeRows = False
        Me.dgvAL.BackgroundColor = System.Drawing.Color.White
        Me.dgvAL.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvAL.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colAL, Me.colID})
        Me.dgvAL.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvAL.Location = New System.Drawing.Point(3, 18)
        Me.dgvAL.Name = "dgvAL"
        Me.dgvAL.ReadOnly = True
        Me.dgvAL.RowHeadersVisible = False
        Me.dgvAL.Size = New System.Drawing.Size(177, 393)
        Me.dgvAL.TabIndex = 27
        '
        'colAL
        '
        Me.colAL.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colAL.HeaderText = "Access level"
        Me.colAL.Name = "colAL"
        Me.colAL.ReadOnly = True
        '
        'colID
        '
        Me.colID.HeaderText = "ID"
        Me.colID.Name = "colID"
        Me.colID.ReadOnly = True
        Me.colID.Visible = False
        '
        'btnDel
        '
        Me.btnDel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnDel.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDel.Image = CType(resources.GetObject("btnDel.Image"), System.Drawing.Image)
        Me.btnDel.Location = New System.Drawing.Point(567, 466)
        Me.btnDel.Name = "btnDel"
        Me.btnDel.Size = New System.Drawing.Size(76, 62)
        Me.btnDel.TabIndex = 26
        Me.btnDel.Text = "Delete"
        Me.btnDel.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnDel.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnDel.UseVisualStyleBackColor = True
        '
        'btnEdit
        '
        Me.btnEdit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnEdit.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEdit.Image = CType(resources.GetObject("btnEdit.Image"), System.Drawing.Image)
        Me.btnEdit.Location = New System.Drawing.Point(491, 466)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.Size = New System.Drawing.Size(76, 62)
        Me.btnEdit.TabIndex = 25
        Me.btnEdit.Text = "Edit"
        Me.btnEdit.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnEdit.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnEdit.UseVisualStyleBackColor = True
        '
        'gbAddAL
        '
        Me.gbAddAL.Controls.Add(Me.lblLockName)
        Me.gbAddAL.Controls.Add(Me.txtAL)
        Me.gbAddAL.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbAddAL.Location = New System.Drawing.Point(462, 12)
        Me.gbAddAL.Name = "gbAddAL"
        Me.gbAddAL.Size = New System.Drawing.Size(272, 59)
        Me.gbAddAL.TabIndex = 131
        Me.gbAddAL.TabStop = False
        Me.gbAddAL.Text = "Add new access level"
        '
        'lblLockName
        '
        Me.lblLockName.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLockName.Location = New System.Drawing.Point(6, 29)
        Me.lblLockName.Name = "lblLockName"
        Me.lblLockName.Size = New System.Drawing.Size(63, 19)
        Me.lblLockName.TabIndex = 127
        Me.lblLockName.Text = "Name"
        Me.lblLockName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtAL
        '
        Me.txtAL.Enabled = False
        Me.txtAL.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAL.Location = New System.Drawing.Point(75, 26)
        Me.txtAL.Name = "txtAL"
        Me.txtAL.Size = New System.Drawing.Size(154, 22)
        Me.txtAL.TabIndex = 128
        '
        'btnAdd
        '
        Me.btnAdd.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAdd.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAdd.Image = CType(resources.GetObject("btnAdd.Image"), System.Drawing.Image)
        Me.btnAdd.Location = New System.Drawing.Point(415, 466)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(76, 62)
        Me.btnAdd.TabIndex = 129
        Me.btnAdd.Text = "Add"
        Me.btnAdd.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnAdd.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnAdd.UseVisualStyleBackColor = True
        '
        'btnExit
        '
        Me.btnExit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnExit.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExit.Image = CType(resources.GetObject("btnExit.Image"), System.Drawing.Image)
        Me.btnExit.Location = New System.Drawing.Point(643, 466)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(76, 62)
        Me.btnExit.TabIndex = 24
        Me.btnExit.Text = "Exit"
        Me.btnExit.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnExit.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnExit.UseVisualStyleBackColor = True
        '
        'gbLocks
        '
        Me.gbLocks.Controls.Add(Me.btnUncheckLocks)
        Me.gbLocks.Controls.Add(Me.btnCheckLocks)
        Me.gbLocks.Controls.Add(Me.dgvLocks)
        Me.gbLocks.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbLocks.Location = New System.Drawing.Point(201, 12)
        Me.gbLocks.Name = "gbLocks"
        Me.gbLocks.Size = New System.Drawing.Size(255, 448)
        Me.gbLocks.TabIndex = 133
        Me.gbLocks.TabStop = False
        Me.gbLocks.Text = "Locks"
        '
        'btnUncheckLocks
        '
        Me.btnUncheckLocks.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUncheckLocks.Location = New System.Drawing.Point(123, 417)
        Me.btnUncheckLocks.Name = "btnUncheckLocks"
        Me.btnUncheckLocks.Size = New System.Drawing.Size(132, 25)
        Me.btnUncheckLocks.TabIndex = 2
        Me.btnUncheckLocks.Text = "Uncheck all"
        Me.btnUncheckLocks.UseVisualStyleBackColor = True
        '
        'btnCheckLocks
        '
        Me.btnCheckLocks.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCheckLocks.Location = New System.Drawing.Point(6, 417)
        Me.btnCheckLocks.Name = "btnCheckLocks"
        Me.btnCheckLocks.Size = New System.Drawing.Size(114, 25)
        Me.btnCheckLocks.TabIndex = 1
        Me.btnCheckLocks.Text = "Check all"
        Me.btnCheckLocks.UseVisualStyleBackColor = True
        '
        'dgvLocks
        '
        Me.dgvLocks.AllowUserToAddRows = False
        Me.dgvLocks.AllowUserToDeleteRows = False
        Me.dgvLocks.AllowUserToResizeColumns = False
        Me.dgvLocks.AllowUserToResizeRows = False
        Me.dgvLocks.BackgroundColor = System.Drawing.Color.White
        Me.dgvLocks.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvLocks.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.LockID, Me.colName, Me.colSelect})
        Me.dgvLocks.Location = New System.Drawing.Point(3, 18)
        Me.dgvLocks.Name = "dgvLocks"
        Me.dgvLocks.RowHeadersVisible = False
        Me.dgvLocks.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvLocks.Size = New System.Drawing.Size(249, 393)
        Me.dgvLocks.TabIndex = 0
        '
        'LockID
        '
        Me.LockID.HeaderText = "ID"
        Me.LockID.Name = "LockID"
        Me.LockID.ReadOnly = True
        Me.LockID.Width = 46
        '
        'colName
        '
        Me.colName.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colName.FillWeight = 150.0!
        Me.colName.HeaderText = "Name"
        Me.colName.Name = "colName"
        Me.colName.ReadOnly = True
        '
        'colSelect
        '
        Me.colSelect.HeaderText = "Select"
        Me.colSelect.Name = "colSelect"
        Me.colSelect.Width = 40
        '
        'gbHours
        '
        Me.gbHours.Controls.Add(Me.btnUncheckHours)
        Me.gbHours.Controls.Add(Me.btnCheckHours)
        Me.gbHours.Controls.Add(Me.CheckBox19)
        Me.gbHours.Controls.Add(Me.CheckBox20)
        Me.gbHours.Controls.Add(Me.CheckBox21)
        Me.gbHours.Controls.Add(Me.CheckBox22)
        Me.gbHours.Controls.Add(Me.CheckBox23)
        Me.gbHours.Controls.Add(Me.CheckBox24)
        Me.gbHours.Controls.Add(Me.CheckBox13)
        Me.gbHours.Controls.Add(Me.CheckBox14)
        Me.gbHours.Controls.Add(Me.CheckBox15)
        Me.gbHours.Controls.Add(Me.CheckBox16)
        Me.gbHours.Controls.Add(Me.CheckBox17)
        Me.gbHours.Controls.Add(Me.CheckBox18)
        Me.gbHours.Controls.Add(Me.CheckBox7)
        Me.gbHours.Controls.Add(Me.CheckBox8)
        Me.gbHours.Controls.Add(Me.CheckBox9)
        Me.gbHours.Controls.Add(Me.CheckBox10)
        Me.gbHours.Controls.Add(Me.CheckBox11)
        Me.gbHours.Controls.Add(Me.CheckBox12)
        Me.gbHours.Controls.Add(Me.CheckBox6)
        Me.gbHours.Controls.Add(Me.CheckBox5)
        Me.gbHours.Controls.Add(Me.CheckBox4)
        Me.gbHours.Controls.Add(Me.CheckBox3)
        Me.gbHours.Controls.Add(Me.CheckBox2)
        Me.gbHours.Controls.Add(Me.CheckBox1)
        Me.gbHours.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbHours.Location = New System.Drawing.Point(462, 73)
        Me.gbHours.Name = "gbHours"
        Me.gbHours.Size = New System.Drawing.Size(272, 153)
        Me.gbHours.TabIndex = 168
        Me.gbHours.TabStop = False
        Me.gbHours.Text = "Working hours"
        '
        'btnUncheckHours
        '
        Me.btnUncheckHours.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUncheckHours.Location = New System.Drawing.Point(131, 116)
        Me.btnUncheckHours.Name = "btnUncheckHours"
        Me.btnUncheckHours.Size = New System.Drawing.Size(132, 25)
        Me.btnUncheckHours.TabIndex = 99
        Me.btnUncheckHours.Text = "Uncheck all"
        Me.btnUncheckHours.UseVisualStyleBackColor = True
        '
        'btnCheckHours
        '
        Me.btnCheckHours.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCheckHours.Location = New System.Drawing.Point(6, 116)
        Me.btnCheckHours.Name = "btnCheckHours"
        Me.btnCheckHours.Size = New System.Drawing.Size(119, 25)
        Me.btnCheckHours.TabIndex = 98
        Me.btnCheckHours.Text = "Check all"
        Me.btnCheckHours.UseVisualStyleBackColor = True
        '
        'CheckBox19
        '
        Me.CheckBox19.Checked = True
        Me.CheckBox19.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox19.Location = New System.Drawing.Point(175, 84)
        Me.CheckBox19.Name = "CheckBox19"
        Me.CheckBox19.Size = New System.Drawing.Size(41, 20)
        Me.CheckBox19.TabIndex = 22
        Me.CheckBox19.Tag = "22"
        Me.CheckBox19.Text = "22"
        Me.CheckBox19.UseVisualStyleBackColor = True
        '
        'CheckBox20
        '
        Me.CheckBox20.Checked = True
        Me.CheckBox20.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox20.Location = New System.Drawing.Point(216, 84)
        Me.CheckBox20.Name = "CheckBox20"
        Me.CheckBox20.Size = New System.Drawing.Size(41, 20)
        Me.CheckBox20.TabIndex = 23
        Me.CheckBox20.Tag = "23"
        Me.CheckBox20.Text = "23"
        Me.CheckBox20.UseVisualStyleBackColor = True
        '
        'CheckBox21
        '
        Me.CheckBox21.Checked = True
        Me.CheckBox21.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox21.Location = New System.Drawing.Point(134, 84)
        Me.CheckBox21.Name = "CheckBox21"
        Me.CheckBox21.Size = New System.Drawing.Size(41, 20)
        Me.CheckBox21.TabIndex = 21
        Me.CheckBox21.Tag = "21"
        Me.CheckBox21.Text = "21"
        Me.CheckBox21.UseVisualStyleBackColor = True
        '
        'CheckBox22
        '
        Me.CheckBox22.Checked = True
        Me.CheckBox22.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox22.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox22.Location = New System.Drawing.Point(93, 84)
        Me.CheckBox22.Name = "CheckBox22"
        Me.CheckBox22.Size = New System.Drawing.Size(41, 20)
        Me.CheckBox22.TabIndex = 20
        Me.CheckBox22.Tag = "20"
        Me.CheckBox22.Text = "20"
        Me.CheckBox22.UseVisualStyleBackColor = True
        '
        'CheckBox23
        '
        Me.CheckBox23.Checked = True
        Me.CheckBox23.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox23.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox23.Location = New System.Drawing.Point(52, 84)
        Me.CheckBox23.Name = "CheckBox23"
        Me.CheckBox23.Size = New System.Drawing.Size(41, 20)
        Me.CheckBox23.TabIndex = 19
        Me.CheckBox23.Tag = "19"
        Me.CheckBox23.Text = "19"
        Me.CheckBox23.UseVisualStyleBackColor = True
        '
        'CheckBox24
        '
        Me.CheckBox24.Checked = True
        Me.CheckBox24.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox24.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox24.Location = New System.Drawing.Point(11, 84)
        Me.CheckBox24.Name = "CheckBox24"
        Me.CheckBox24.Size = New System.Drawing.Size(41, 20)
        Me.CheckBox24.TabIndex = 18
        Me.CheckBox24.Tag = "18"
        Me.CheckBox24.Text = "18"
        Me.CheckBox24.UseVisualStyleBackColor = True
        '
        'CheckBox13
        '
        Me.CheckBox13.Checked = True
        Me.CheckBox13.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox13.Location = New System.Drawing.Point(175, 64)
        Me.CheckBox13.Name = "CheckBox13"
        Me.CheckBox13.Size = New System.Drawing.Size(41, 20)
        Me.CheckBox13.TabIndex = 16
        Me.CheckBox13.Tag = "16"
        Me.CheckBox13.Text = "16"
        Me.CheckBox13.UseVisualStyleBackColor = True
        '
        'CheckBox14
        '
        Me.CheckBox14.Checked = True
        Me.CheckBox14.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox14.Location = New System.Drawing.Point(216, 64)
        Me.CheckBox14.Name = "CheckBox14"
        Me.CheckBox14.Size = New System.Drawing.Size(41, 20)
        Me.CheckBox14.TabIndex = 17
        Me.CheckBox14.Tag = "17"
        Me.CheckBox14.Text = "17"
        Me.CheckBox14.UseVisualStyleBackColor = True
        '
        'CheckBox15
        '
        Me.CheckBox15.Checked = True
        Me.CheckBox15.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox15.Location = New System.Drawing.Point(134, 64)
        Me.CheckBox15.Name = "CheckBox15"
        Me.CheckBox15.Size = New System.Drawing.Size(41, 20)
        Me.CheckBox15.TabIndex = 15
        Me.CheckBox15.Tag = "15"
        Me.CheckBox15.Text = "15"
        Me.CheckBox15.UseVisualStyleBackColor = True
        '
        'CheckBox16
        '
        Me.CheckBox16.Checked = True
        Me.CheckBox16.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox16.Location = New System.Drawing.Point(93, 64)
        Me.CheckBox16.Name = "CheckBox16"
        Me.CheckBox16.Size = New System.Drawing.Size(41, 20)
        Me.CheckBox16.TabIndex = 14
        Me.CheckBox16.Tag = "14"
        Me.CheckBox16.Text = "14"
        Me.CheckBox16.UseVisualStyleBackColor = True
        '
        'CheckBox17
        '
        Me.CheckBox17.Checked = True
        Me.CheckBox17.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox17.Location = New System.Drawing.Point(52, 64)
        Me.CheckBox17.Name = "CheckBox17"
        Me.CheckBox17.Size = New System.Drawing.Size(41, 20)
        Me.CheckBox17.TabIndex = 13
        Me.CheckBox17.Tag = "13"
        Me.CheckBox17.Text = "13"
        Me.CheckBox17.UseVisualStyleBackColor = True
        '
        'CheckBox18
        '
        Me.CheckBox18.Checked = True
        Me.CheckBox18.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox18.Location = New System.Drawing.Point(11, 64)
        Me.CheckBox18.Name = "CheckBox18"
        Me.CheckBox18.Size = New System.Drawing.Size(41, 20)
        Me.CheckBox18.TabIndex = 12
        Me.CheckBox18.Tag = "12"
        Me.CheckBox18.Text = "12"
        Me.CheckBox18.UseVisualStyleBackColor = True
        '
        'CheckBox7
        '
        Me.CheckBox7.Checked = True
        Me.CheckBox7.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox7.Location = New System.Drawing.Point(175, 44)
        Me.CheckBox7.Name = "CheckBox7"
        Me.CheckBox7.Size = New System.Drawing.Size(41, 20)
        Me.CheckBox7.TabIndex = 10
        Me.CheckBox7.Tag = "10"
        Me.CheckBox7.Text = "10"
        Me.CheckBox7.UseVisualStyleBackColor = True
        '
        'CheckBox8
        '
        Me.CheckBox8.Checked = True
        Me.CheckBox8.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox8.Location = New System.Drawing.Point(216, 44)
        Me.CheckBox8.Name = "CheckBox8"
        Me.CheckBox8.Size = New System.Drawing.Size(41, 20)
        Me.CheckBox8.TabIndex = 11
        Me.CheckBox8.Tag = "11"
        Me.CheckBox8.Text = "11"
        Me.CheckBox8.UseVisualStyleBackColor = True
        '
        'CheckBox9
        '
        Me.CheckBox9.Checked = True
        Me.CheckBox9.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox9.Location = New System.Drawing.Point(134, 44)
        Me.CheckBox9.Name = "CheckBox9"
        Me.CheckBox9.Size = New System.Drawing.Size(41, 20)
        Me.CheckBox9.TabIndex = 9
        Me.CheckBox9.Tag = "9"
        Me.CheckBox9.Text = "09"
        Me.CheckBox9.UseVisualStyleBackColor = True
        '
        'CheckBox10
        '
        Me.CheckBox10.Checked = True
        Me.CheckBox10.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox10.Location = New System.Drawing.Point(93, 44)
        Me.CheckBox10.Name = "CheckBox10"
        Me.CheckBox10.Size = New System.Drawing.Size(41, 20)
        Me.CheckBox10.TabIndex = 8
        Me.CheckBox10.Tag = "8"
        Me.CheckBox10.Text = "08"
        Me.CheckBox10.UseVisualStyleBackColor = True
        '
        'CheckBox11
        '
        Me.CheckBox11.Checked = True
        Me.CheckBox11.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox11.Location = New System.Drawing.Point(52, 44)
        Me.CheckBox11.Name = "CheckBox11"
        Me.CheckBox11.Size = New System.Drawing.Size(41, 20)
        Me.CheckBox11.TabIndex = 7
        Me.CheckBox11.Tag = "7"
        Me.CheckBox11.Text = "07"
        Me.CheckBox11.UseVisualStyleBackColor = True
        '
        'CheckBox12
        '
        Me.CheckBox12.Checked = True
        Me.CheckBox12.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox12.Location = New System.Drawing.Point(11, 44)
        Me.CheckBox12.Name = "CheckBox12"
        Me.CheckBox12.Size = New System.Drawing.Size(41, 20)
        Me.CheckBox12.TabIndex = 6
        Me.CheckBox12.Tag = "6"
        Me.CheckBox12.Text = "06"
        Me.CheckBox12.UseVisualStyleBackColor = True
        '
        'CheckBox6
        '
        Me.CheckBox6.Checked = True
        Me.CheckBox6.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox6.Location = New System.Drawing.Point(175, 24)
        Me.CheckBox6.Name = "CheckBox6"
        Me.CheckBox6.Size = New System.Drawing.Size(41, 20)
        Me.CheckBox6.TabIndex = 4
        Me.CheckBox6.Tag = "4"
        Me.CheckBox6.Text = "04"
        Me.CheckBox6.UseVisualStyleBackColor = True
        '
        'CheckBox5
        '
        Me.CheckBox5.Checked = True
        Me.CheckBox5.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox5.Location = New System.Drawing.Point(216, 24)
        Me.CheckBox5.Name = "CheckBox5"
        Me.CheckBox5.Size = New System.Drawing.Size(41, 20)
        Me.CheckBox5.TabIndex = 5
        Me.CheckBox5.Tag = "5"
        Me.CheckBox5.Text = "05"
        Me.CheckBox5.UseVisualStyleBackColor = True
        '
        'CheckBox4
        '
        Me.CheckBox4.Checked = True
        Me.CheckBox4.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox4.Location = New System.Drawing.Point(134, 24)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Size = New System.Drawing.Size(41, 20)
        Me.CheckBox4.TabIndex = 3
        Me.CheckBox4.Tag = "3"
        Me.CheckBox4.Text = "03"
        Me.CheckBox4.UseVisualStyleBackColor = True
        '
        'CheckBox3
        '
        Me.CheckBox3.Checked = True
        Me.CheckBox3.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox3.Location = New System.Drawing.Point(93, 24)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(41, 20)
        Me.CheckBox3.TabIndex = 2
        Me.CheckBox3.Tag = "2"
        Me.CheckBox3.Text = "02"
        Me.CheckBox3.UseVisualStyleBackColor = True
        '
        'CheckBox2
        '
        Me.CheckBox2.Checked = True
        Me.CheckBox2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox2.Location = New System.Drawing.Point(52, 24)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(41, 20)
        Me.CheckBox2.TabIndex = 1
        Me.CheckBox2.Tag = "1"
        Me.CheckBox2.Text = "01"
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'CheckBox1
        '
        Me.CheckBox1.Checked = True
        Me.CheckBox1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox1.Location = New System.Drawing.Point(11, 24)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(41, 20)
        Me.CheckBox1.TabIndex = 0
        Me.CheckBox1.Tag = "0"
        Me.CheckBox1.Text = "00"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'gbDays
        '
        Me.gbDays.Controls.Add(Me.btnUncheckDays)
        Me.gbDays.Controls.Add(Me.btnCheckDays)
        Me.gbDays.Controls.Add(Me.cbMonday)
        Me.gbDays.Controls.Add(Me.cbTuesday)
        Me.gbDays.Controls.Add(Me.cbWednesday)
        Me.gbDays.Controls.Add(Me.cbThursday)
        Me.gbDays.Controls.Add(Me.cbFriday)
        Me.gbDays.Controls.Add(Me.cbSaturday)
        Me.gbDays.Controls.Add(Me.cbSunday)
        Me.gbDays.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbDays.Location = New System.Drawing.Point(459, 228)
        Me.gbDays.Name = "gbDays"
        Me.gbDays.Size = New System.Drawing.Size(272, 202)
        Me.gbDays.TabIndex = 167
        Me.gbDays.TabStop = False
        Me.gbDays.Text = "Working days"
        '
        'btnUncheckDays
        '
        Me.btnUncheckDays.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUncheckDays.Location = New System.Drawing.Point(128, 171)
        Me.btnUncheckDays.Name = "btnUncheckDays"
        Me.btnUncheckDays.Size = New System.Drawing.Size(132, 25)
        Me.btnUncheckDays.TabIndex = 10
        Me.btnUncheckDays.Text = "Uncheck all"
        Me.btnUncheckDays.UseVisualStyleBackColor = True
        '
        'btnCheckDays
        '
        Me.btnCheckDays.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCheckDays.Location = New System.Drawing.Point(8, 171)
        Me.btnCheckDays.Name = "btnCheckDays"
        Me.btnCheckDays.Size = New System.Drawing.Size(114, 25)
        Me.btnCheckDays.TabIndex = 9
        Me.btnCheckDays.Text = "Check all"
        Me.btnCheckDays.UseVisualStyleBackColor = True
        '
        'cbMonday
        '
        Me.cbMonday.Checked = True
        Me.cbMonday.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbMonday.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbMonday.Location = New System.Drawing.Point(8, 21)
        Me.cbMonday.Name = "cbMonday"
        Me.cbMonday.Size = New System.Drawing.Size(205, 21)
        Me.cbMonday.TabIndex = 0
        Me.cbMonday.Tag = "6"
        Me.cbMonday.Text = "Monday"
        Me.cbMonday.UseVisualStyleBackColor = True
        '
        'cbTuesday
        '
        Me.cbTuesday.Checked = True
        Me.cbTuesday.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbTuesday.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbTuesday.Location = New System.Drawing.Point(8, 42)
        Me.cbTuesday.Name = "cbTuesday"
        Me.cbTuesday.Size = New System.Drawing.Size(205, 21)
        Me.cbTuesday.TabIndex = 1
        Me.cbTuesday.Tag = "5"
        Me.cbTuesday.Text = "Tuesday"
        Me.cbTuesday.UseVisualStyleBackColor = True
        '
        'cbWednesday
        '
        Me.cbWednesday.Checked = True
        Me.cbWednesday.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbWednesday.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbWednesday.Location = New System.Drawing.Point(8, 63)
        Me.cbWednesday.Name = "cbWednesday"
        Me.cbWednesday.Size = New System.Drawing.Size(205, 21)
        Me.cbWednesday.TabIndex = 2
        Me.cbWednesday.Tag = "4"
        Me.cbWednesday.Text = "Wednesday"
        Me.cbWednesday.UseVisualStyleBackColor = True
        '
        'cbThursday
        '
        Me.cbThursday.Checked = True
        Me.cbThursday.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbThursday.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbThursday.Location = New System.Drawing.Point(8, 84)
        Me.cbThursday.Name = "cbThursday"
        Me.cbThursday.Size = New System.Drawing.Size(205, 21)
        Me.cbThursday.TabIndex = 3
        Me.cbThursday.Tag = "3"
        Me.cbThursday.Text = "Thursday"
        Me.cbThursday.UseVisualStyleBackColor = True
        '
        'cbFriday
        '
        Me.cbFriday.Checked = True
        Me.cbFriday.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbFriday.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbFriday.Location = New System.Drawing.Point(8, 105)
        Me.cbFriday.Name = "cbFriday"
        Me.cbFriday.Size = New System.Drawing.Size(205, 21)
        Me.cbFriday.TabIndex = 4
        Me.cbFriday.Tag = "2"
        Me.cbFriday.Text = "Friday"
        Me.cbFriday.UseVisualStyleBackColor = True
        '
        'cbSaturday
        '
        Me.cbSaturday.Checked = True
        Me.cbSaturday.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbSaturday.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbSaturday.Location = New System.Drawing.Point(8, 126)
        Me.cbSaturday.Name = "cbSaturday"
        Me.cbSaturday.Size = New System.Drawing.Size(205, 21)
        Me.cbSaturday.TabIndex = 5
        Me.cbSaturday.Tag = "1"
        Me.cbSaturday.Text = "Saturday"
        Me.cbSaturday.UseVisualStyleBackColor = True
        '
        'cbSunday
        '
        Me.cbSunday.Checked = True
        Me.cbSunday.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbSunday.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbSunday.Location = New System.Drawing.Point(8, 147)
        Me.cbSunday.Name = "cbSunday"
        Me.cbSunday.Size = New System.Drawing.Size(246, 21)
        Me.cbSunday.TabIndex = 6
        Me.cbSunday.Tag = "0"
        Me.cbSunday.Text = "Sunday"
        Me.cbSunday.UseVisualStyleBackColor = True
        '
        'picHelp
        '
        Me.picHelp.Image = CType(resources.GetObject("picHelp.Image"), System.Drawing.Image)
        Me.picHelp.Location = New System.Drawing.Point(12, 496)
        Me.picHelp.Name = "picHelp"
        Me.picHelp.Size = New System.Drawing.Size(32, 32)
        Me.picHelp.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picHelp.TabIndex = 169
        Me.picHelp.TabStop = False
        '
        'cbHolidays
        '
        Me.cbHolidays.Checked = True
        Me.cbHolidays.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbHolidays.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbHolidays.Location = New System.Drawing.Point(467, 436)
        Me.cbHolidays.Name = "cbHolidays"
        Me.cbHolidays.Size = New System.Drawing.Size(264, 21)
        Me.cbHolidays.TabIndex = 170
        Me.cbHolidays.Tag = "7"
        Me.cbHolidays.Text = "Holidays"
        Me.cbHolidays.UseVisualStyleBackColor = True
        '
        'frmAccessLevels
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(747, 540)
        Me.Controls.Add(Me.cbHolidays)
        Me.Controls.Add(Me.picHelp)
        Me.Controls.Add(Me.gbHours)
        Me.Controls.Add(Me.gbDays)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.btnDel)
        Me.Controls.Add(Me.btnEdit)
        Me.Controls.Add(Me.gbLocks)
        Me.Controls.Add(Me.gbExistingAL)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.gbAddAL)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmAccessLevels"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Access levels"
        Me.gbExistingAL.ResumeLayout(False)
        CType(Me.dgvAL, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbAddAL.ResumeLayout(False)
        Me.gbAddAL.PerformLayout()
        Me.gbLocks.ResumeLayout(False)
        CType(Me.dgvLocks, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbHours.ResumeLayout(False)
        Me.gbDays.ResumeLayout(False)
        CType(Me.picHelp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtAL As TextBox
    Friend WithEvents lblLockName As Label
    Friend WithEvents btnExit As Button
    Friend WithEvents gbExistingAL As GroupBox
    Friend WithEvents gbAddAL As GroupBox
    Friend WithEvents btnDel As Button
    Friend WithEvents btnEdit As Button
    Friend WithEvents btnAdd As Button
    Friend WithEvents gbLocks As GroupBox
    Friend WithEvents dgvLocks As DataGridView
    Friend WithEvents dgvAL As DataGridView
    Friend WithEvents colAL As DataGridViewTextBoxColumn
    Friend WithEvents colID As DataGridViewTextBoxColumn
    Friend WithEvents gbHours As GroupBox
    Friend WithEvents CheckBox19 As CheckBox
    Friend WithEvents CheckBox20 As CheckBox
    Friend WithEvents CheckBox21 As CheckBox
    Friend WithEvents CheckBox22 As CheckBox
    Friend WithEvents CheckBox23 As CheckBox
    Friend WithEvents CheckBox24 As CheckBox
    Friend WithEvents CheckBox13 As CheckBox
    Friend WithEvents CheckBox14 As CheckBox
    Friend WithEvents CheckBox15 As CheckBox
    Friend WithEvents CheckBox16 As CheckBox
    Friend WithEvents CheckBox17 As CheckBox
    Friend WithEvents CheckBox18 As CheckBox
    Friend WithEvents CheckBox7 As CheckBox
    Friend WithEvents CheckBox8 As CheckBox
    Friend WithEvents CheckBox9 As CheckBox
    Friend WithEvents CheckBox10 As CheckBox
    Friend WithEvents CheckBox11 As CheckBox
    Friend WithEvents CheckBox12 As CheckBox
    Friend WithEvents CheckBox6 As CheckBox
    Friend WithEvents CheckBox5 As CheckBox
    Friend WithEvents CheckBox4 As CheckBox
    Friend WithEvents CheckBox3 As CheckBox
    Friend WithEvents CheckBox2 As CheckBox
    Friend WithEvents CheckBox1 As CheckBox
    Friend WithEvents gbDays As GroupBox
    Friend WithEvents cbMonday As CheckBox
    Friend WithEvents cbTuesday As CheckBox
    Friend WithEvents cbWednesday As CheckBox
    Friend WithEvents cbThursday As CheckBox
    Friend WithEvents cbFriday As CheckBox
    Friend WithEvents cbSaturday As CheckBox
    Friend WithEvents cbSunday As CheckBox
    Friend WithEvents btnUncheckDays As Button
    Friend WithEvents btnCheckDays As Button
    Friend WithEvents btnUncheckHours As Button
    Friend WithEvents btnCheckHours As Button
    Friend WithEvents btnCheckLocks As Button
    Friend WithEvents btnUncheckLocks As Button
    Friend WithEvents picHelp As PictureBox
    Friend WithEvents LockID As DataGridViewTextBoxColumn
    Friend WithEvents colName As DataGridViewTextBoxColumn
    Friend WithEvents colSelect As DataGridViewCheckBoxColumn
    Friend WithEvents cbHolidays As CheckBox
End Class
