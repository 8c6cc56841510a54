<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRestoreDB
    Inherits System.Windows.Forms.Form

    'Form ja zamenuva metodata Dispose za da ja isplakne listata na komponenti.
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

    'Potrebno e za Windows Form Designer-ot
    Private components As System.ComponentModel.IContainer

    'NAPOMENA: Slednata procedura e potrebna za Windows Form Designer-ot
    'Mozhe da se modificira vo Windows Form Designer.  
    'Ne go modificirajte vo urednikot za kodovi.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRestoreDB))
        Me.dgvRestore = New System.Windows.Forms.DataGridView()
        Me.colName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colSelect = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnOk = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lblSelectFiles = New System.Windows.Forms.Label()
        Me.lblDBLocation = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.cbAll = New System.Windows.Forms.CheckBox()
        CType(Me.dgvRestore, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'dgvRestore
        '
        Me.dgvRestore.AllowUserToAddRows = False
        Me.dgvRestore.AllowUserToDeleteRows = False
        Me.dgvRestore.AllowUserToResizeColumns = False
        Me.dgvRestore.AllowUserToResizeRows = False
        Me.dgvRestore.BackgroundColor = System.Drawing.Color.White
        Me.dgvRestore.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvRestore.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colName, Me.colSelect})
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvRestore.DefaultCellStyle = DataGridViewCellStyle1
        Me.dgvRestore.Dock = System.Windows.Forms.DockStyle.Top
        Me.dgvRestore.Location = New System.Drawing.Point(0, 91)
        Me.dgvRestore.Name = "dgvRestore"
        Me.dgvRestore.RowHeadersVisible = False
        Me.dgvRestore.Size = New System.Drawing.Size(472, 208)
        Me.dgvRestore.TabIndex = 0
        '
        'colName
        '
        Me.colName.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colName.HeaderText = "Site name"
        Me.colName.Name = "colName"
        Me.colName.ReadOnly = True
        '
        'colSelect
        '
        Me.colSelect.HeaderText = "Select"
        Me.colSelect.Name = "colSelect"
        '
        'btnCancel
        '
        Me.btnCancel.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnCancel.Image = CType(resources.GetObject("btnCancel.Image"), System.Drawing.Image)
        Me.btnCancel.Location = New System.Drawing.Point(0, 380)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(472, 42)
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCancel.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnOk
        '
        Me.btnOk.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnOk.Image = CType(resources.GetObject("btnOk.Image"), System.Drawing.Image)
        Me.btnOk.Location = New System.Drawing.Point(0, 338)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(472, 42)
        Me.btnOk.TabIndex = 3
        Me.btnOk.Text = "OK"
        Me.btnOk.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnOk.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnOk.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.lblSelectFiles)
        Me.Panel1.Controls.Add(Me.lblDBLocation)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(472, 91)
        Me.Panel1.TabIndex = 4
        '
        'lblSelectFiles
        '
        Me.lblSelectFiles.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSelectFiles.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblSelectFiles.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSelectFiles.Location = New System.Drawing.Point(0, 62)
        Me.lblSelectFiles.Name = "lblSelectFiles"
        Me.lblSelectFiles.Size = New System.Drawing.Size(472, 29)
        Me.lblSelectFiles.TabIndex = 3
        Me.lblSelectFiles.Text = "Select which files to be restored:"
        Me.lblSelectFiles.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDBLocation
        '
        Me.lblDBLocation.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblDBLocation.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDBLocation.Location = New System.Drawing.Point(0, 0)
        Me.lblDBLocation.Name = "lblDBLocation"
        Me.lblDBLocation.Size = New System.Drawing.Size(472, 51)
        Me.lblDBLocation.TabIndex = 2
        Me.lblDBLocation.Text = "Source dir."
        Me.lblDBLocation.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.cbAll)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 305)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(472, 33)
        Me.Panel2.TabIndex = 5
        '
        'cbAll
        '
        Me.cbAll.AutoSize = True
        Me.cbAll.Dock = System.Windows.Forms.DockStyle.Right
        Me.cbAll.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbAll.Location = New System.Drawing.Point(391, 0)
        Me.cbAll.Name = "cbAll"
        Me.cbAll.Size = New System.Drawing.Size(81, 33)
        Me.cbAll.TabIndex = 1
        Me.cbAll.Text = "Check all"
        Me.cbAll.UseVisualStyleBackColor = True
        '
        'frmRestoreDB
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(472, 422)
        Me.Controls.Add(Me.dgvRestore)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.btnOk)
        Me.Controls.Add(Me.btnCancel)
        Me.Name = "frmRestoreDB"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Restore DB"
        CType(Me.dgvRestore, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents dgvRestore As System.Windows.Forms.DataGridView
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblDBLocation As System.Windows.Forms.Label
    Friend WithEvents lblSelectFiles As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents colName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colSelect As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents cbAll As System.Windows.Forms.CheckBox
End Class
