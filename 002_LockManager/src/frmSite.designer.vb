<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmSite
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSite))
        Me.dgvSite = New System.Windows.Forms.DataGridView()
        Me.colSiteName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colSiteID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btnOpen = New System.Windows.Forms.Button()
        Me.btnAdd = New System.Windows.Forms.Button()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.btnDel = New System.Windows.Forms.Button()
        Me.lblActiveSite = New System.Windows.Forms.Label()
        Me.pnlSite = New System.Windows.Forms.Panel()
        Me.lblSiteName = New System.Windows.Forms.Label()
        Me.txtSiteName = New System.Windows.Forms.TextBox()
        Me.picHelp = New System.Windows.Forms.PictureBox()
        CType(Me.dgvSite, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlSite.SuspendLayout()
        CType(Me.picHelp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dgvSite
        '
        Me.dgvSite.AllowUserToAddRows = False
        Me.dgvSite.AllowUserToDeleteRows = False
        Me.dgvSite.AllowUserToResizeRows = False
        Me.dgvSite.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvSite.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvSite.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvSite.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colSiteName, Me.colSiteID})
        Me.dgvSite.Dock = System.Windows.Forms.DockStyle.Top
        Me.dgvSite.Location = New System.Drawing.Point(0, 0)
        Me.dgvSite.Name = "dgvSite"
        Me.dgvSite.ReadOnly = True
        Me.dgvSite.RowHeadersVisible = False
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgvSite.RowsDefaultCellStyle = DataGridViewCellStyle2
        Me.dgvSite.RowTemplate.Height = 23
        Me.dgvSite.Size = New System.Drawing.Size(394, 247)
        Me.dgvSite.TabIndex = 0
        '
        'colSiteName
        '
        Me.colSiteName.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colSiteName.HeaderText = "Existing Sites"
        Me.colSiteName.Name = "colSiteName"
        Me.colSiteName.ReadOnly = True
        '
        'colSiteID
        '
        Me.colSiteID.HeaderText = "siteID"
        Me.colSiteID.Name = "colSiteID"
        Me.colSiteID.ReadOnly = True
        Me.colSiteID.Visible = False
        '
        'btnOpen
        '
        Me.btnOpen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnOpen.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOpen.Image = CType(resources.GetObject("btnOpen.Image"), System.Drawing.Image)
        Me.btnOpen.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnOpen.Location = New System.Drawing.Point(78, 365)
        Me.btnOpen.Name = "btnOpen"
        Me.btnOpen.Size = New System.Drawing.Size(73, 62)
        Me.btnOpen.TabIndex = 2
        Me.btnOpen.Text = "Open"
        Me.btnOpen.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnOpen.UseVisualStyleBackColor = True
        '
        'btnAdd
        '
        Me.btnAdd.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAdd.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAdd.Image = CType(resources.GetObject("btnAdd.Image"), System.Drawing.Image)
        Me.btnAdd.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnAdd.Location = New System.Drawing.Point(157, 365)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(71, 62)
        Me.btnAdd.TabIndex = 3
        Me.btnAdd.Text = "Add new"
        Me.btnAdd.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnAdd.UseVisualStyleBackColor = True
        '
        'btnExit
        '
        Me.btnExit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnExit.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExit.Image = CType(resources.GetObject("btnExit.Image"), System.Drawing.Image)
        Me.btnExit.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnExit.Location = New System.Drawing.Point(309, 365)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(73, 62)
        Me.btnExit.TabIndex = 5
        Me.btnExit.Text = "Exit"
        Me.btnExit.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnExit.UseVisualStyleBackColor = True
        '
        'btnDel
        '
        Me.btnDel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnDel.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDel.Image = CType(resources.GetObject("btnDel.Image"), System.Drawing.Image)
        Me.btnDel.Location = New System.Drawing.Point(232, 365)
        Me.btnDel.Name = "btnDel"
        Me.btnDel.Size = New System.Drawing.Size(73, 62)
        Me.btnDel.TabIndex = 4
        Me.btnDel.Text = "Delete"
        Me.btnDel.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnDel.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnDel.UseVisualStyleBackColor = True
        '
        'lblActiveSite
        '
        Me.lblActiveSite.AutoSize = True
        Me.lblActiveSite.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblActiveSite.Location = New System.Drawing.Point(20, 262)
        Me.lblActiveSite.Name = "lblActiveSite"
        Me.lblActiveSite.Size = New System.Drawing.Size(46, 16)
        Me.lblActiveSite.TabIndex = 148
        Me.lblActiveSite.Text = "Label1"
        '
        'pnlSite
        '
        Me.pnlSite.Controls.Add(Me.lblSiteName)
        Me.pnlSite.Controls.Add(Me.txtSiteName)
        Me.pnlSite.Location = New System.Drawing.Point(9, 308)
        Me.pnlSite.Name = "pnlSite"
        Me.pnlSite.Size = New System.Drawing.Size(374, 29)
        Me.pnlSite.TabIndex = 149
        '
        'lblSiteName
        '
        Me.lblSiteName.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSiteName.Location = New System.Drawing.Point(3, 7)
        Me.lblSiteName.Name = "lblSiteName"
        Me.lblSiteName.Size = New System.Drawing.Size(95, 16)
        Me.lblSiteName.TabIndex = 149
        Me.lblSiteName.Text = "Site  name:"
        Me.lblSiteName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtSiteName
        '
        Me.txtSiteName.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSiteName.Location = New System.Drawing.Point(104, 4)
        Me.txtSiteName.Name = "txtSiteName"
        Me.txtSiteName.Size = New System.Drawing.Size(234, 22)
        Me.txtSiteName.TabIndex = 1
        '
        'picHelp
        '
        Me.picHelp.Image = CType(resources.GetObject("picHelp.Image"), System.Drawing.Image)
        Me.picHelp.Location = New System.Drawing.Point(5, 395)
        Me.picHelp.Name = "picHelp"
        Me.picHelp.Size = New System.Drawing.Size(32, 32)
        Me.picHelp.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picHelp.TabIndex = 154
        Me.picHelp.TabStop = False
        '
        'frmSite
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(394, 439)
        Me.Controls.Add(Me.picHelp)
        Me.Controls.Add(Me.pnlSite)
        Me.Controls.Add(Me.lblActiveSite)
        Me.Controls.Add(Me.btnDel)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.btnOpen)
        Me.Controls.Add(Me.dgvSite)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSite"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmSite"
        Me.TopMost = True
        CType(Me.dgvSite, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlSite.ResumeLayout(False)
        Me.pnlSite.PerformLayout()
        CType(Me.picHelp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents dgvSite As DataGridView
    Friend WithEvents btnOpen As Button
    Friend WithEvents btnAdd As Button
    Friend WithEvents btnExit As Button
    Friend WithEvents btnDel As Button
    Friend WithEvents lblActiveSite As Label
    Friend WithEvents colSiteName As DataGridViewTextBoxColumn
    Friend WithEvents colSiteID As DataGridViewTextBoxColumn
    Friend WithEvents pnlSite As Panel
    Friend WithEvents txtSiteName As TextBox
    Friend WithEvents lblSiteName As Label
    Friend WithEvents picHelp As PictureBox
End Class
