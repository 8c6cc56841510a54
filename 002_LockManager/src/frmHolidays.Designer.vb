<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmHolidays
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
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmHolidays))
        Me.dgvHolidays = New System.Windows.Forms.DataGridView()
        Me.colID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colEnabled = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.btnSaveExit = New System.Windows.Forms.Button()
        Me.lblSaved = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.picHelp = New System.Windows.Forms.PictureBox()
        Me.cbHolidayTemplate = New System.Windows.Forms.ComboBox()
        Me.lblHolidayTemplate = New System.Windows.Forms.Label()
        Me.btnApply = New System.Windows.Forms.Button()
        Me.btnReset = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        CType(Me.dgvHolidays, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picHelp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'dgvHolidays
        '
        Me.dgvHolidays.AllowUserToAddRows = False
        Me.dgvHolidays.AllowUserToDeleteRows = False
        Me.dgvHolidays.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvHolidays.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colID, Me.colName, Me.colEnabled})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvHolidays.DefaultCellStyle = DataGridViewCellStyle2
        Me.dgvHolidays.Dock = System.Windows.Forms.DockStyle.Top
        Me.dgvHolidays.Location = New System.Drawing.Point(0, 0)
        Me.dgvHolidays.Name = "dgvHolidays"
        Me.dgvHolidays.Size = New System.Drawing.Size(704, 499)
        Me.dgvHolidays.TabIndex = 0
        '
        'colID
        '
        Me.colID.HeaderText = "Column1"
        Me.colID.Name = "colID"
        Me.colID.ReadOnly = True
        '
        'colName
        '
        Me.colName.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colName.HeaderText = "Column2"
        Me.colName.Name = "colName"
        '
        'colEnabled
        '
        Me.colEnabled.HeaderText = "Column3"
        Me.colEnabled.Name = "colEnabled"
        '
        'btnSaveExit
        '
        Me.btnSaveExit.AutoSize = True
        Me.btnSaveExit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSaveExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSaveExit.Image = CType(resources.GetObject("btnSaveExit.Image"), System.Drawing.Image)
        Me.btnSaveExit.Location = New System.Drawing.Point(547, 512)
        Me.btnSaveExit.Name = "btnSaveExit"
        Me.btnSaveExit.Size = New System.Drawing.Size(129, 58)
        Me.btnSaveExit.TabIndex = 4
        Me.btnSaveExit.Text = "Exit"
        Me.btnSaveExit.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnSaveExit.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnSaveExit.UseVisualStyleBackColor = True
        '
        'lblSaved
        '
        Me.lblSaved.AutoSize = True
        Me.lblSaved.BackColor = System.Drawing.Color.Transparent
        Me.lblSaved.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSaved.ForeColor = System.Drawing.Color.Red
        Me.lblSaved.Location = New System.Drawing.Point(384, 512)
        Me.lblSaved.Name = "lblSaved"
        Me.lblSaved.Size = New System.Drawing.Size(110, 18)
        Me.lblSaved.TabIndex = 5
        Me.lblSaved.Text = "Changes saved"
        Me.lblSaved.Visible = False
        '
        'Timer1
        '
        Me.Timer1.Interval = 3000
        '
        'picHelp
        '
        Me.picHelp.Image = CType(resources.GetObject("picHelp.Image"), System.Drawing.Image)
        Me.picHelp.Location = New System.Drawing.Point(12, 529)
        Me.picHelp.Name = "picHelp"
        Me.picHelp.Size = New System.Drawing.Size(32, 32)
        Me.picHelp.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picHelp.TabIndex = 152
        Me.picHelp.TabStop = False
        '
        'cbHolidayTemplate
        '
        Me.cbHolidayTemplate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbHolidayTemplate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbHolidayTemplate.FormattingEnabled = True
        Me.cbHolidayTemplate.Items.AddRange(New Object() {"Deutschland", "France", "Holland"})
        Me.cbHolidayTemplate.Location = New System.Drawing.Point(10, 29)
        Me.cbHolidayTemplate.Name = "cbHolidayTemplate"
        Me.cbHolidayTemplate.Size = New System.Drawing.Size(114, 23)
        Me.cbHolidayTemplate.TabIndex = 154
        '
        'lblHolidayTemplate
        '
        Me.lblHolidayTemplate.AutoSize = True
        Me.lblHolidayTemplate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHolidayTemplate.Location = New System.Drawing.Point(7, 10)
        Me.lblHolidayTemplate.Name = "lblHolidayTemplate"
        Me.lblHolidayTemplate.Size = New System.Drawing.Size(105, 15)
        Me.lblHolidayTemplate.TabIndex = 155
        Me.lblHolidayTemplate.Text = "Holiday templates"
        '
        'btnApply
        '
        Me.btnApply.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnApply.Location = New System.Drawing.Point(130, 25)
        Me.btnApply.Name = "btnApply"
        Me.btnApply.Size = New System.Drawing.Size(75, 28)
        Me.btnApply.TabIndex = 156
        Me.btnApply.Text = "Apply"
        Me.btnApply.UseVisualStyleBackColor = True
        '
        'btnReset
        '
        Me.btnReset.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnReset.Location = New System.Drawing.Point(211, 25)
        Me.btnReset.Name = "btnReset"
        Me.btnReset.Size = New System.Drawing.Size(75, 28)
        Me.btnReset.TabIndex = 157
        Me.btnReset.Text = "Reset"
        Me.btnReset.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btnReset)
        Me.GroupBox1.Controls.Add(Me.btnApply)
        Me.GroupBox1.Controls.Add(Me.lblHolidayTemplate)
        Me.GroupBox1.Controls.Add(Me.cbHolidayTemplate)
        Me.GroupBox1.Location = New System.Drawing.Point(58, 504)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(309, 67)
        Me.GroupBox1.TabIndex = 158
        Me.GroupBox1.TabStop = False
        '
        'frmHolidays
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(704, 577)
        Me.Controls.Add(Me.lblSaved)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.picHelp)
        Me.Controls.Add(Me.btnSaveExit)
        Me.Controls.Add(Me.dgvHolidays)
        Me.Name = "frmHolidays"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Holidays"
        CType(Me.dgvHolidays, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picHelp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents dgvHolidays As DataGridView
    Friend WithEvents btnSaveExit As Button
    Friend WithEvents lblSaved As Label
    Friend WithEvents Timer1 As Timer
    Friend WithEvents colID As DataGridViewTextBoxColumn
    Friend WithEvents colName As DataGridViewTextBoxColumn
    Friend WithEvents colEnabled As DataGridViewCheckBoxColumn
    Friend WithEvents picHelp As PictureBox
    Friend WithEvents cbHolidayTemplate As ComboBox
    Friend WithEvents lblHolidayTemplate As Label
    Friend WithEvents btnApply As Button
    Friend WithEvents btnReset As Button
    Friend WithEvents GroupBox1 As GroupBox
End Class
