<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPROX_USB_X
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
        Me.lblVersion = New System.Windows.Forms.Label()
        Me.comboFirmware = New System.Windows.Forms.ComboBox()
        Me.btnUpdate = New System.Windows.Forms.Button()
        Me.pbFirmware = New System.Windows.Forms.ProgressBar()
        Me.SuspendLayout()
        '
        'lblVersion
        '
        Me.lblVersion.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblVersion.AutoSize = True
        Me.lblVersion.Location = New System.Drawing.Point(97, 41)
        Me.lblVersion.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblVersion.Name = "lblVersion"
        Me.lblVersion.Size = New System.Drawing.Size(67, 16)
        Me.lblVersion.TabIndex = 0
        Me.lblVersion.Text = "lblVersion"
        '
        'comboFirmware
        '
        Me.comboFirmware.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.comboFirmware.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comboFirmware.FormattingEnabled = True
        Me.comboFirmware.Location = New System.Drawing.Point(238, 38)
        Me.comboFirmware.Name = "comboFirmware"
        Me.comboFirmware.Size = New System.Drawing.Size(121, 24)
        Me.comboFirmware.TabIndex = 1
        '
        'btnUpdate
        '
        Me.btnUpdate.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.btnUpdate.Location = New System.Drawing.Point(150, 120)
        Me.btnUpdate.Name = "btnUpdate"
        Me.btnUpdate.Size = New System.Drawing.Size(135, 23)
        Me.btnUpdate.TabIndex = 2
        Me.btnUpdate.Text = "btnUpdate"
        Me.btnUpdate.UseVisualStyleBackColor = True
        '
        'pbFirmware
        '
        Me.pbFirmware.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbFirmware.Location = New System.Drawing.Point(12, 88)
        Me.pbFirmware.Name = "pbFirmware"
        Me.pbFirmware.Size = New System.Drawing.Size(389, 13)
        Me.pbFirmware.TabIndex = 3
        '
        'frmPROX_USB_X
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(425, 188)
        Me.Controls.Add(Me.pbFirmware)
        Me.Controls.Add(Me.btnUpdate)
        Me.Controls.Add(Me.comboFirmware)
        Me.Controls.Add(Me.lblVersion)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "frmPROX_USB_X"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Firmware update"
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblVersion As Label
    Friend WithEvents comboFirmware As ComboBox
    Friend WithEvents btnUpdate As Button
    Friend WithEvents pbFirmware As ProgressBar
End Class
