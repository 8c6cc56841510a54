<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOperators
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmOperators))
        Me.gbOperators = New System.Windows.Forms.GroupBox()
        Me.dgvOperators = New System.Windows.Forms.DataGridView()
        Me.colID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colOperator = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.gbOperator = New System.Windows.Forms.GroupBox()
        Me.lblOperator = New System.Windows.Forms.Label()
        Me.txtOperator = New System.Windows.Forms.TextBox()
        Me.lblOldPass = New System.Windows.Forms.Label()
        Me.txtOldPass = New System.Windows.Forms.TextBox()
        Me.lblNewPass = New System.Windows.Forms.Label()
        Me.txtNewPass = New System.Windows.Forms.TextBox()
        Me.lblConfirmPass = New System.Windows.Forms.Label()
        Me.txtConfirmPass = New System.Windows.Forms.TextBox()
        Me.btnSavePasswordOper = New System.Windows.Forms.Button()
        Me.gbPermissions = New System.Windows.Forms.GroupBox()
        Me.cbSites = New System.Windows.Forms.CheckBox()
        Me.cbLocks = New System.Windows.Forms.CheckBox()
        Me.cbAL = New System.Windows.Forms.CheckBox()
        Me.cbUsers = New System.Windows.Forms.CheckBox()
        Me.cbOperators = New System.Windows.Forms.CheckBox()
        Me.cbSystem = New System.Windows.Forms.CheckBox()
        Me.cbReports = New System.Windows.Forms.CheckBox()
        Me.cbCards = New System.Windows.Forms.CheckBox()
        Me.btnCheckAllOper = New System.Windows.Forms.Button()
        Me.btnUncheckAllOper = New System.Windows.Forms.Button()
        Me.btnAdd = New System.Windows.Forms.Button()
        Me.btnEdit = New System.Windows.Forms.Button()
        Me.btnDel = New System.Windows.Forms.Button()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.gbOperators.SuspendLayout()
        CType(Me.dgvOperators, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbOperator.SuspendLayout()
        Me.gbPermissions.SuspendLayout()
        Me.SuspendLayout()
        '
        'gbOperators
        '
        Me.gbOperators.Controls.Add(Me.dgvOperators)
        Me.gbOperators.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbOperators.Location = New System.Drawing.Point(12, 12)
        Me.gbOperators.Name = "gbOperators"
        Me.gbOperators.Size = New System.Drawing.Size(250, 330)
        Me.gbOperators.TabIndex = 1
        Me.gbOperators.TabStop = False
        Me.gbOperators.Text = "Operators"
        '
        'dgvOperators
        '
        Me.dgvOperators.AllowUserToAddRows = False
        Me.dgvOperators.AllowUserToDeleteRows = False
        Me.dgvOperators.AllowUserToResizeColumns = False
        Me.dgvOperators.AllowUserToResizeRows = False
        Me.dgvOperators.BackgroundColor = System.Drawing.Color.White
        Me.dgvOperators.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvOperators.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colID, Me.colOperator})
        Me.dgvOperators.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvOperators.Location = New System.Drawing.Point(3, 18)
        Me.dgvOperators.MultiSelect = False
        Me.dgvOperators.Name = "dgvOperators"
        Me.dgvOperators.ReadOnly = True
        Me.dgvOperators.RowHeadersVisible = False
        Me.dgvOperators.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvOperators.Size = New System.Drawing.Size(244, 309)
        Me.dgvOperators.TabIndex = 0
        '
        'colID
        '
        Me.colID.HeaderText = "ID"
        Me.colID.Name = "colID"
        Me.colID.ReadOnly = True
        Me.colID.Width = 50
        '
        'colOperator
        '
        Me.colOperator.HeaderText = "Operator"
        Me.colOperator.Name = "colOperator"
        Me.colOperator.ReadOnly = True
        '
        'gbOperator
        '
        Me.gbOperator.Controls.Add(Me.lblOperator)
        Me.gbOperator.Controls.Add(Me.txtOperator)
        Me.gbOperator.Controls.Add(Me.lblOldPass)
        Me.gbOperator.Controls.Add(Me.txtOldPass)
        Me.gbOperator.Controls.Add(Me.lblNewPass)
        Me.gbOperator.Controls.Add(Me.txtNewPass)
        Me.gbOperator.Controls.Add(Me.lblConfirmPass)
        Me.gbOperator.Controls.Add(Me.txtConfirmPass)
        Me.gbOperator.Controls.Add(Me.btnSavePasswordOper)
        Me.gbOperator.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbOperator.Location = New System.Drawing.Point(274, 12)
        Me.gbOperator.Name = "gbOperator"
        Me.gbOperator.Size = New System.Drawing.Size(354, 180)
        Me.gbOperator.TabIndex = 2
        Me.gbOperator.TabStop = False
        Me.gbOperator.Text = "Operator"
        '
        'lblOperator
        '
        Me.lblOperator.Location = New System.Drawing.Point(6, 26)
        Me.lblOperator.Name = "lblOperator"
        Me.lblOperator.Size = New System.Drawing.Size(140, 19)
        Me.lblOperator.TabIndex = 3
        Me.lblOperator.Text = "Operator"
        Me.lblOperator.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtOperator
        '
        Me.txtOperator.Location = New System.Drawing.Point(152, 23)
        Me.txtOperator.Name = "txtOperator"
        Me.txtOperator.Size = New System.Drawing.Size(190, 22)
        Me.txtOperator.TabIndex = 4
        '
        'lblOldPass
        '
        Me.lblOldPass.Location = New System.Drawing.Point(6, 56)
        Me.lblOldPass.Name = "lblOldPass"
        Me.lblOldPass.Size = New System.Drawing.Size(140, 19)
        Me.lblOldPass.TabIndex = 5
        Me.lblOldPass.Text = "Old password"
        Me.lblOldPass.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtOldPass
        '
        Me.txtOldPass.Location = New System.Drawing.Point(152, 53)
        Me.txtOldPass.Name = "txtOldPass"
        Me.txtOldPass.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtOldPass.Size = New System.Drawing.Size(190, 22)
        Me.txtOldPass.TabIndex = 6
        '
        'lblNewPass
        '
        Me.lblNewPass.Location = New System.Drawing.Point(6, 86)
        Me.lblNewPass.Name = "lblNewPass"
        Me.lblNewPass.Size = New System.Drawing.Size(140, 19)
        Me.lblNewPass.TabIndex = 7
        Me.lblNewPass.Text = "New password"
        Me.lblNewPass.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtNewPass
        '
        Me.txtNewPass.Location = New System.Drawing.Point(152, 83)
        Me.txtNewPass.Name = "txtNewPass"
        Me.txtNewPass.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtNewPass.Size = New System.Drawing.Size(190, 22)
        Me.txtNewPass.TabIndex = 8
        '
        'lblConfirmPass
        '
        Me.lblConfirmPass.Location = New System.Drawing.Point(6, 116)
        Me.lblConfirmPass.Name = "lblConfirmPass"
        Me.lblConfirmPass.Size = New System.Drawing.Size(140, 19)
        Me.lblConfirmPass.TabIndex = 9
        Me.lblConfirmPass.Text = "Confirm password"
        Me.lblConfirmPass.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtConfirmPass
        '
        Me.txtConfirmPass.Location = New System.Drawing.Point(152, 113)
        Me.txtConfirmPass.Name = "txtConfirmPass"
        Me.txtConfirmPass.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtConfirmPass.Size = New System.Drawing.Size(190, 22)
        Me.txtConfirmPass.TabIndex = 10
        '
        'btnSavePasswordOper
        '
        Me.btnSavePasswordOper.Location = New System.Drawing.Point(212, 142)
        Me.btnSavePasswordOper.Name = "btnSavePasswordOper"
        Me.btnSavePasswordOper.Size = New System.Drawing.Size(130, 30)
        Me.btnSavePasswordOper.TabIndex = 11
        Me.btnSavePasswordOper.Text = "Save password"
        Me.btnSavePasswordOper.UseVisualStyleBackColor = True
        '
        'gbPermissions
        '
        Me.gbPermissions.Controls.Add(Me.cbSites)
        Me.gbPermissions.Controls.Add(Me.cbLocks)
        Me.gbPermissions.Controls.Add(Me.cbAL)
        Me.gbPermissions.Controls.Add(Me.cbUsers)
        Me.gbPermissions.Controls.Add(Me.cbOperators)
        Me.gbPermissions.Controls.Add(Me.cbSystem)
        Me.gbPermissions.Controls.Add(Me.cbReports)
        Me.gbPermissions.Controls.Add(Me.cbCards)
        Me.gbPermissions.Controls.Add(Me.btnCheckAllOper)
        Me.gbPermissions.Controls.Add(Me.btnUncheckAllOper)
        Me.gbPermissions.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbPermissions.Location = New System.Drawing.Point(274, 200)
        Me.gbPermissions.Name = "gbPermissions"
        Me.gbPermissions.Size = New System.Drawing.Size(354, 142)
        Me.gbPermissions.TabIndex = 12
        Me.gbPermissions.TabStop = False
        Me.gbPermissions.Text = "Permissions"
        '
        'cbSites
        '
        Me.cbSites.Location = New System.Drawing.Point(15, 25)
        Me.cbSites.Name = "cbSites"
        Me.cbSites.Size = New System.Drawing.Size(115, 21)
        Me.cbSites.TabIndex = 13
        Me.cbSites.Text = "Sites"
        Me.cbSites.UseVisualStyleBackColor = True
        '
        'cbLocks
        '
        Me.cbLocks.Location = New System.Drawing.Point(15, 50)
        Me.cbLocks.Name = "cbLocks"
        Me.cbLocks.Size = New System.Drawing.Size(115, 21)
        Me.cbLocks.TabIndex = 14
        Me.cbLocks.Text = "Locks"
        Me.cbLocks.UseVisualStyleBackColor = True
        '
        'cbAL
        '
        Me.cbAL.Location = New System.Drawing.Point(15, 75)
        Me.cbAL.Name = "cbAL"
        Me.cbAL.Size = New System.Drawing.Size(115, 21)
        Me.cbAL.TabIndex = 15
        Me.cbAL.Text = "Access level"
        Me.cbAL.UseVisualStyleBackColor = True
        '
        'cbUsers
        '
        Me.cbUsers.Location = New System.Drawing.Point(15, 100)
        Me.cbUsers.Name = "cbUsers"
        Me.cbUsers.Size = New System.Drawing.Size(115, 21)
        Me.cbUsers.TabIndex = 16
        Me.cbUsers.Text = "Users"
        Me.cbUsers.UseVisualStyleBackColor = True
        '
        'cbOperators
        '
        Me.cbOperators.Location = New System.Drawing.Point(135, 25)
        Me.cbOperators.Name = "cbOperators"
        Me.cbOperators.Size = New System.Drawing.Size(115, 21)
        Me.cbOperators.TabIndex = 17
        Me.cbOperators.Text = "Operators"
        Me.cbOperators.UseVisualStyleBackColor = True
        '
        'cbSystem
        '
        Me.cbSystem.Location = New System.Drawing.Point(135, 50)
        Me.cbSystem.Name = "cbSystem"
        Me.cbSystem.Size = New System.Drawing.Size(115, 21)
        Me.cbSystem.TabIndex = 18
        Me.cbSystem.Text = "System"
        Me.cbSystem.UseVisualStyleBackColor = True
        '
        'cbReports
        '
        Me.cbReports.Location = New System.Drawing.Point(135, 75)
        Me.cbReports.Name = "cbReports"
        Me.cbReports.Size = New System.Drawing.Size(115, 21)
        Me.cbReports.TabIndex = 19
        Me.cbReports.Text = "Reports"
        Me.cbReports.UseVisualStyleBackColor = True
        '
        'cbCards
        '
        Me.cbCards.Location = New System.Drawing.Point(135, 100)
        Me.cbCards.Name = "cbCards"
        Me.cbCards.Size = New System.Drawing.Size(115, 21)
        Me.cbCards.TabIndex = 20
        Me.cbCards.Text = "Cards"
        Me.cbCards.UseVisualStyleBackColor = True
        '
        'btnCheckAllOper
        '
        Me.btnCheckAllOper.Location = New System.Drawing.Point(250, 25)
        Me.btnCheckAllOper.Name = "btnCheckAllOper"
        Me.btnCheckAllOper.Size = New System.Drawing.Size(95, 30)
        Me.btnCheckAllOper.TabIndex = 21
        Me.btnCheckAllOper.Text = "Check all"
        Me.btnCheckAllOper.UseVisualStyleBackColor = True
        '
        'btnUncheckAllOper
        '
        Me.btnUncheckAllOper.Location = New System.Drawing.Point(250, 65)
        Me.btnUncheckAllOper.Name = "btnUncheckAllOper"
        Me.btnUncheckAllOper.Size = New System.Drawing.Size(95, 30)
        Me.btnUncheckAllOper.TabIndex = 22
        Me.btnUncheckAllOper.Text = "Uncheck all"
        Me.btnUncheckAllOper.UseVisualStyleBackColor = True
        '
        'btnAdd
        '
        Me.btnAdd.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAdd.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAdd.Image = CType(resources.GetObject("btnAdd.Image"), System.Drawing.Image)
        Me.btnAdd.Location = New System.Drawing.Point(12, 352)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(80, 62)
        Me.btnAdd.TabIndex = 23
        Me.btnAdd.Text = "Add"
        Me.btnAdd.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnAdd.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnAdd.UseVisualStyleBackColor = True
        '
        'btnEdit
        '
        Me.btnEdit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnEdit.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEdit.Image = CType(resources.GetObject("btnEdit.Image"), System.Drawing.Image)
        Me.btnEdit.Location = New System.Drawing.Point(92, 352)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.Size = New System.Drawing.Size(80, 62)
        Me.btnEdit.TabIndex = 24
        Me.btnEdit.Text = "Edit"
        Me.btnEdit.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnEdit.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnEdit.UseVisualStyleBackColor = True
        '
        'btnDel
        '
        Me.btnDel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnDel.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDel.Image = CType(resources.GetObject("btnDel.Image"), System.Drawing.Image)
        Me.btnDel.Location = New System.Drawing.Point(172, 352)
        Me.btnDel.Name = "btnDel"
        Me.btnDel.Size = New System.Drawing.Size(80, 62)
        Me.btnDel.TabIndex = 25
        Me.btnDel.Text = "Delete"
        Me.btnDel.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnDel.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnDel.UseVisualStyleBackColor = True
        '
        'btnExit
        '
        Me.btnExit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnExit.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExit.Image = CType(resources.GetObject("btnExit.Image"), System.Drawing.Image)
        Me.btnExit.Location = New System.Drawing.Point(548, 352)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(80, 62)
        Me.btnExit.TabIndex = 26
        Me.btnExit.Text = "Exit"
        Me.btnExit.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnExit.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnExit.UseVisualStyleBackColor = True
        '
        'frmOperators
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(640, 426)
        Me.Controls.Add(Me.gbOperators)
        Me.Controls.Add(Me.gbOperator)
        Me.Controls.Add(Me.gbPermissions)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.btnEdit)
        Me.Controls.Add(Me.btnDel)
        Me.Controls.Add(Me.btnExit)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmOperators"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmOperators"
        Me.gbOperators.ResumeLayout(False)
        CType(Me.dgvOperators, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbOperator.ResumeLayout(False)
        Me.gbOperator.PerformLayout()
        Me.gbPermissions.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents gbOperators As System.Windows.Forms.GroupBox
    Friend WithEvents dgvOperators As System.Windows.Forms.DataGridView
    Friend WithEvents colID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colOperator As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents gbOperator As System.Windows.Forms.GroupBox
    Friend WithEvents lblOperator As System.Windows.Forms.Label
    Friend WithEvents txtOperator As System.Windows.Forms.TextBox
    Friend WithEvents lblOldPass As System.Windows.Forms.Label
    Friend WithEvents txtOldPass As System.Windows.Forms.TextBox
    Friend WithEvents lblNewPass As System.Windows.Forms.Label
    Friend WithEvents txtNewPass As System.Windows.Forms.TextBox
    Friend WithEvents lblConfirmPass As System.Windows.Forms.Label
    Friend WithEvents txtConfirmPass As System.Windows.Forms.TextBox
    Friend WithEvents btnSavePasswordOper As System.Windows.Forms.Button
    Friend WithEvents gbPermissions As System.Windows.Forms.GroupBox
    Friend WithEvents cbSites As System.Windows.Forms.CheckBox
    Friend WithEvents cbLocks As System.Windows.Forms.CheckBox
    Friend WithEvents cbAL As System.Windows.Forms.CheckBox
    Friend WithEvents cbUsers As System.Windows.Forms.CheckBox
    Friend WithEvents cbOperators As System.Windows.Forms.CheckBox
    Friend WithEvents cbSystem As System.Windows.Forms.CheckBox
    Friend WithEvents cbReports As System.Windows.Forms.CheckBox
    Friend WithEvents cbCards As System.Windows.Forms.CheckBox
    Friend WithEvents btnCheckAllOper As System.Windows.Forms.Button
    Friend WithEvents btnUncheckAllOper As System.Windows.Forms.Button
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents btnEdit As System.Windows.Forms.Button
    Friend WithEvents btnDel As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button
End Class
