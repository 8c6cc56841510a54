<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDownload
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDownload))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.dgvSites = New System.Windows.Forms.DataGridView()
        Me.colSite = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colUploadDate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colLocalDate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colUpdate = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.btnOpenRepositoryFolder = New System.Windows.Forms.Button()
        Me.btnOpenLocalFolder = New System.Windows.Forms.Button()
        Me.fswRepositary = New System.IO.FileSystemWatcher()
        Me.fswLocal = New System.IO.FileSystemWatcher()
        Me.picHelp = New System.Windows.Forms.PictureBox()
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.dgvSites, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FlowLayoutPanel1.SuspendLayout()
        CType(Me.fswRepositary, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fswLocal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picHelp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.btnClose, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.dgvSites, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.FlowLayoutPanel1, 0, 1)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(4)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(651, 309)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.AutoSize = True
        Me.btnClose.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnClose.Location = New System.Drawing.Point(577, 280)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(71, 26)
        Me.btnClose.TabIndex = 1
        Me.btnClose.Text = "btnClose"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'dgvSites
        '
        Me.dgvSites.AllowUserToAddRows = False
        Me.dgvSites.AllowUserToDeleteRows = False
        Me.dgvSites.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvSites.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colSite, Me.colUploadDate, Me.colLocalDate, Me.colUpdate})
        Me.TableLayoutPanel1.SetColumnSpan(Me.dgvSites, 2)
        Me.dgvSites.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvSites.Location = New System.Drawing.Point(4, 4)
        Me.dgvSites.Margin = New System.Windows.Forms.Padding(4)
        Me.dgvSites.Name = "dgvSites"
        Me.dgvSites.ReadOnly = True
        Me.dgvSites.RowHeadersVisible = False
        Me.dgvSites.Size = New System.Drawing.Size(643, 263)
        Me.dgvSites.TabIndex = 0
        '
        'colSite
        '
        Me.colSite.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colSite.HeaderText = "colSite"
        Me.colSite.Name = "colSite"
        Me.colSite.ReadOnly = True
        '
        'colUploadDate
        '
        Me.colUploadDate.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.colUploadDate.HeaderText = "colUploadDate"
        Me.colUploadDate.Name = "colUploadDate"
        Me.colUploadDate.ReadOnly = True
        Me.colUploadDate.Width = 125
        '
        'colLocalDate
        '
        Me.colLocalDate.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.colLocalDate.HeaderText = "colLocalDate"
        Me.colLocalDate.Name = "colLocalDate"
        Me.colLocalDate.ReadOnly = True
        Me.colLocalDate.Width = 113
        '
        'colUpdate
        '
        Me.colUpdate.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.colUpdate.HeaderText = ""
        Me.colUpdate.MinimumWidth = 50
        Me.colUpdate.Name = "colUpdate"
        Me.colUpdate.ReadOnly = True
        Me.colUpdate.Width = 50
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.AutoSize = True
        Me.FlowLayoutPanel1.Controls.Add(Me.btnOpenRepositoryFolder)
        Me.FlowLayoutPanel1.Controls.Add(Me.btnOpenLocalFolder)
        Me.FlowLayoutPanel1.Controls.Add(Me.picHelp)
        Me.FlowLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(0, 271)
        Me.FlowLayoutPanel1.Margin = New System.Windows.Forms.Padding(0)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(574, 38)
        Me.FlowLayoutPanel1.TabIndex = 2
        '
        'btnOpenRepositoryFolder
        '
        Me.btnOpenRepositoryFolder.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnOpenRepositoryFolder.AutoSize = True
        Me.btnOpenRepositoryFolder.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnOpenRepositoryFolder.Location = New System.Drawing.Point(3, 9)
        Me.btnOpenRepositoryFolder.Name = "btnOpenRepositoryFolder"
        Me.btnOpenRepositoryFolder.Size = New System.Drawing.Size(174, 26)
        Me.btnOpenRepositoryFolder.TabIndex = 0
        Me.btnOpenRepositoryFolder.Text = "btnOpenRepositoryFolder"
        Me.btnOpenRepositoryFolder.UseVisualStyleBackColor = True
        '
        'btnOpenLocalFolder
        '
        Me.btnOpenLocalFolder.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnOpenLocalFolder.AutoSize = True
        Me.btnOpenLocalFolder.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnOpenLocalFolder.Location = New System.Drawing.Point(183, 9)
        Me.btnOpenLocalFolder.Name = "btnOpenLocalFolder"
        Me.btnOpenLocalFolder.Size = New System.Drawing.Size(141, 26)
        Me.btnOpenLocalFolder.TabIndex = 1
        Me.btnOpenLocalFolder.Text = "btnOpenLocalFolder"
        Me.btnOpenLocalFolder.UseVisualStyleBackColor = True
        '
        'fswRepositary
        '
        Me.fswRepositary.EnableRaisingEvents = True
        Me.fswRepositary.Filter = "*.zip"
        Me.fswRepositary.SynchronizingObject = Me
        '
        'fswLocal
        '
        Me.fswLocal.EnableRaisingEvents = True
        Me.fswLocal.Filter = "*.accdb"
        Me.fswLocal.SynchronizingObject = Me
        '
        'picHelp
        '
        Me.picHelp.Image = CType(resources.GetObject("picHelp.Image"), System.Drawing.Image)
        Me.picHelp.Location = New System.Drawing.Point(330, 3)
        Me.picHelp.Name = "picHelp"
        Me.picHelp.Size = New System.Drawing.Size(32, 32)
        Me.picHelp.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picHelp.TabIndex = 170
        Me.picHelp.TabStop = False
        '
        'frmDownload
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(651, 309)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "frmDownload"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmUpdate"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        CType(Me.dgvSites, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.FlowLayoutPanel1.PerformLayout()
        CType(Me.fswRepositary, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fswLocal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picHelp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents dgvSites As DataGridView
    Friend WithEvents btnClose As Button
    Friend WithEvents FlowLayoutPanel1 As FlowLayoutPanel
    Friend WithEvents btnOpenRepositoryFolder As Button
    Friend WithEvents btnOpenLocalFolder As Button
    Friend WithEvents fswRepositary As IO.FileSystemWatcher
    Friend WithEvents fswLocal As IO.FileSystemWatcher
    Friend WithEvents colSite As DataGridViewTextBoxColumn
    Friend WithEvents colUploadDate As DataGridViewTextBoxColumn
    Friend WithEvents colLocalDate As DataGridViewTextBoxColumn
    Friend WithEvents colUpdate As DataGridViewButtonColumn
    Friend WithEvents picHelp As PictureBox
End Class
