<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmUsersFilter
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmUsersFilter))
        Me.btnApplyFilter = New System.Windows.Forms.Button()
        Me.lblAL = New System.Windows.Forms.Label()
        Me.cboAL = New System.Windows.Forms.ComboBox()
        Me.cboDepartment = New System.Windows.Forms.ComboBox()
        Me.lblDepartment = New System.Windows.Forms.Label()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.cbCardValidity = New System.Windows.Forms.CheckBox()
        Me.pnlExpired = New System.Windows.Forms.Panel()
        Me.dtpExpired = New System.Windows.Forms.DateTimePicker()
        Me.btnReset = New System.Windows.Forms.Button()
        Me.pnlExpired.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnApplyFilter
        '
        Me.btnApplyFilter.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnApplyFilter.Image = CType(resources.GetObject("btnApplyFilter.Image"), System.Drawing.Image)
        Me.btnApplyFilter.Location = New System.Drawing.Point(188, 244)
        Me.btnApplyFilter.Name = "btnApplyFilter"
        Me.btnApplyFilter.Size = New System.Drawing.Size(107, 37)
        Me.btnApplyFilter.TabIndex = 0
        Me.btnApplyFilter.Text = "Apply"
        Me.btnApplyFilter.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnApplyFilter.UseVisualStyleBackColor = True
        '
        'lblAL
        '
        Me.lblAL.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAL.Location = New System.Drawing.Point(12, 41)
        Me.lblAL.Name = "lblAL"
        Me.lblAL.Size = New System.Drawing.Size(119, 19)
        Me.lblAL.TabIndex = 174
        Me.lblAL.Text = "Access level"
        Me.lblAL.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboAL
        '
        Me.cboAL.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAL.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboAL.FormattingEnabled = True
        Me.cboAL.Location = New System.Drawing.Point(137, 37)
        Me.cboAL.Name = "cboAL"
        Me.cboAL.Size = New System.Drawing.Size(201, 24)
        Me.cboAL.TabIndex = 171
        '
        'cboDepartment
        '
        Me.cboDepartment.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDepartment.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboDepartment.FormattingEnabled = True
        Me.cboDepartment.Location = New System.Drawing.Point(137, 66)
        Me.cboDepartment.Name = "cboDepartment"
        Me.cboDepartment.Size = New System.Drawing.Size(201, 24)
        Me.cboDepartment.TabIndex = 172
        '
        'lblDepartment
        '
        Me.lblDepartment.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDepartment.Location = New System.Drawing.Point(12, 69)
        Me.lblDepartment.Name = "lblDepartment"
        Me.lblDepartment.Size = New System.Drawing.Size(119, 19)
        Me.lblDepartment.TabIndex = 173
        Me.lblDepartment.Text = "Department"
        Me.lblDepartment.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnExit
        '
        Me.btnExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExit.Image = CType(resources.GetObject("btnExit.Image"), System.Drawing.Image)
        Me.btnExit.Location = New System.Drawing.Point(301, 244)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(107, 37)
        Me.btnExit.TabIndex = 175
        Me.btnExit.Text = "Exit"
        Me.btnExit.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnExit.UseVisualStyleBackColor = True
        '
        'cbCardValidity
        '
        Me.cbCardValidity.AutoSize = True
        Me.cbCardValidity.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbCardValidity.Location = New System.Drawing.Point(84, 125)
        Me.cbCardValidity.Name = "cbCardValidity"
        Me.cbCardValidity.Size = New System.Drawing.Size(224, 20)
        Me.cbCardValidity.TabIndex = 176
        Me.cbCardValidity.Text = "Show cards that will expire before"
        Me.cbCardValidity.UseVisualStyleBackColor = True
        '
        'pnlExpired
        '
        Me.pnlExpired.Controls.Add(Me.dtpExpired)
        Me.pnlExpired.Enabled = False
        Me.pnlExpired.Location = New System.Drawing.Point(137, 151)
        Me.pnlExpired.Name = "pnlExpired"
        Me.pnlExpired.Size = New System.Drawing.Size(148, 34)
        Me.pnlExpired.TabIndex = 177
        '
        'dtpExpired
        '
        Me.dtpExpired.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpExpired.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpExpired.Location = New System.Drawing.Point(3, 3)
        Me.dtpExpired.Name = "dtpExpired"
        Me.dtpExpired.Size = New System.Drawing.Size(134, 22)
        Me.dtpExpired.TabIndex = 179
        '
        'btnReset
        '
        Me.btnReset.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnReset.Image = CType(resources.GetObject("btnReset.Image"), System.Drawing.Image)
        Me.btnReset.Location = New System.Drawing.Point(12, 244)
        Me.btnReset.Name = "btnReset"
        Me.btnReset.Size = New System.Drawing.Size(107, 37)
        Me.btnReset.TabIndex = 178
        Me.btnReset.Text = "Reset"
        Me.btnReset.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnReset.UseVisualStyleBackColor = True
        '
        'frmUsersFilter
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(420, 293)
        Me.Controls.Add(Me.btnReset)
        Me.Controls.Add(Me.pnlExpired)
        Me.Controls.Add(Me.cbCardValidity)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.lblAL)
        Me.Controls.Add(Me.cboAL)
        Me.Controls.Add(Me.cboDepartment)
        Me.Controls.Add(Me.lblDepartment)
        Me.Controls.Add(Me.btnApplyFilter)
        Me.Name = "frmUsersFilter"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmUsersFilter"
        Me.pnlExpired.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnApplyFilter As Button
    Friend WithEvents lblAL As Label
    Friend WithEvents cboAL As ComboBox
    Friend WithEvents cboDepartment As ComboBox
    Friend WithEvents lblDepartment As Label
    Friend WithEvents btnExit As Button
    Friend WithEvents cbCardValidity As CheckBox
    Friend WithEvents pnlExpired As Panel
    Friend WithEvents dtpExpired As DateTimePicker
    Friend WithEvents btnReset As Button
End Class
