<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTokens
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTokens))
        Me.btnAdd = New System.Windows.Forms.Button()
        Me.btnDel = New System.Windows.Forms.Button()
        Me.btnEdit = New System.Windows.Forms.Button()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.gbExistingTokens = New System.Windows.Forms.GroupBox()
        Me.dgvTokens = New System.Windows.Forms.DataGridView()
        Me.pnlToken = New System.Windows.Forms.Panel()
        Me.lblTokenName = New System.Windows.Forms.Label()
        Me.txtTokenName = New System.Windows.Forms.TextBox()
        Me.colID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.gbExistingTokens.SuspendLayout()
        CType(Me.dgvTokens, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlToken.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnAdd
        '
        Me.btnAdd.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAdd.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAdd.Image = CType(resources.GetObject("btnAdd.Image"), System.Drawing.Image)
        Me.btnAdd.Location = New System.Drawing.Point(54, 331)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(76, 62)
        Me.btnAdd.TabIndex = 133
        Me.btnAdd.Text = "Add"
        Me.btnAdd.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnAdd.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnAdd.UseVisualStyleBackColor = True
        '
        'btnDel
        '
        Me.btnDel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnDel.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDel.Image = CType(resources.GetObject("btnDel.Image"), System.Drawing.Image)
        Me.btnDel.Location = New System.Drawing.Point(206, 331)
        Me.btnDel.Name = "btnDel"
        Me.btnDel.Size = New System.Drawing.Size(76, 62)
        Me.btnDel.TabIndex = 132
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
        Me.btnEdit.Location = New System.Drawing.Point(130, 331)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.Size = New System.Drawing.Size(76, 62)
        Me.btnEdit.TabIndex = 131
        Me.btnEdit.Text = "Edit"
        Me.btnEdit.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnEdit.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnEdit.UseVisualStyleBackColor = True
        '
        'btnExit
        '
        Me.btnExit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnExit.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExit.Image = CType(resources.GetObject("btnExit.Image"), System.Drawing.Image)
        Me.btnExit.Location = New System.Drawing.Point(282, 331)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(76, 62)
        Me.btnExit.TabIndex = 130
        Me.btnExit.Text = "Exit"
        Me.btnExit.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnExit.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnExit.UseVisualStyleBackColor = True
        '
        'gbExistingTokens
        '
        Me.gbExistingTokens.Controls.Add(Me.dgvTokens)
        Me.gbExistingTokens.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbExistingTokens.Location = New System.Drawing.Point(12, 3)
        Me.gbExistingTokens.Name = "gbExistingTokens"
        Me.gbExistingTokens.Size = New System.Drawing.Size(377, 266)
        Me.gbExistingTokens.TabIndex = 134
        Me.gbExistingTokens.TabStop = False
        Me.gbExistingTokens.Text = "Existing access levels"
        '
        'dgvTokens
        '
        Me.dgvTokens.AllowUserToAddRows = False
        Me.dgvTokens.AllowUserToDeleteRows = False
        Me.dgvTokens.AllowUserToResizeColumns = False
        Me.dgvTokens.AllowUserToResizeRows = False
        Me.dgvTokens.BackgroundColor = System.Drawing.Color.White
        Me.dgvTokens.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvTokens.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colID, Me.colName})
        Me.dgvTokens.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvTokens.Location = New System.Drawing.Point(3, 18)
        Me.dgvTokens.Name = "dgvTokens"
        Me.dgvTokens.ReadOnly = True
        Me.dgvTokens.RowHeadersVisible = False
        Me.dgvTokens.Size = New System.Drawing.Size(371, 245)
        Me.dgvTokens.TabIndex = 27
        '
        'pnlToken
        '
        Me.pnlToken.Controls.Add(Me.lblTokenName)
        Me.pnlToken.Controls.Add(Me.txtTokenName)
        Me.pnlToken.Location = New System.Drawing.Point(15, 287)
        Me.pnlToken.Name = "pnlToken"
        Me.pnlToken.Size = New System.Drawing.Size(374, 29)
        Me.pnlToken.TabIndex = 150
        '
        'lblTokenName
        '
        Me.lblTokenName.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTokenName.Location = New System.Drawing.Point(3, 7)
        Me.lblTokenName.Name = "lblTokenName"
        Me.lblTokenName.Size = New System.Drawing.Size(95, 16)
        Me.lblTokenName.TabIndex = 149
        Me.lblTokenName.Text = "Site  name:"
        Me.lblTokenName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtTokenName
        '
        Me.txtTokenName.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTokenName.Location = New System.Drawing.Point(104, 4)
        Me.txtTokenName.Name = "txtTokenName"
        Me.txtTokenName.Size = New System.Drawing.Size(234, 22)
        Me.txtTokenName.TabIndex = 1
        '
        'colID
        '
        Me.colID.HeaderText = "ID"
        Me.colID.Name = "colID"
        Me.colID.ReadOnly = True
        Me.colID.Visible = False
        '
        'colName
        '
        Me.colName.HeaderText = "Token name"
        Me.colName.Name = "colName"
        Me.colName.ReadOnly = True
        '
        'frmTokens
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(398, 405)
        Me.Controls.Add(Me.pnlToken)
        Me.Controls.Add(Me.gbExistingTokens)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.btnDel)
        Me.Controls.Add(Me.btnEdit)
        Me.Controls.Add(Me.btnExit)
        Me.Name = "frmTokens"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Token types"
        Me.gbExistingTokens.ResumeLayout(False)
        CType(Me.dgvTokens, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlToken.ResumeLayout(False)
        Me.pnlToken.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents btnDel As System.Windows.Forms.Button
    Friend WithEvents btnEdit As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents gbExistingTokens As System.Windows.Forms.GroupBox
    Friend WithEvents dgvTokens As System.Windows.Forms.DataGridView
    Friend WithEvents pnlToken As System.Windows.Forms.Panel
    Friend WithEvents lblTokenName As System.Windows.Forms.Label
    Friend WithEvents txtTokenName As System.Windows.Forms.TextBox
    Friend WithEvents colID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colName As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
