<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOptions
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmOptions))
        Me.btnExit = New System.Windows.Forms.Button
        Me.btnSave = New System.Windows.Forms.Button
        Me.gbOptions5 = New System.Windows.Forms.GroupBox
        Me.lblUpdateFWVer = New System.Windows.Forms.Label
        Me.lblReaderReprogram = New System.Windows.Forms.Label
        Me.lblCardSectorWarning = New System.Windows.Forms.Label
        Me.lblSector = New System.Windows.Forms.Label
        Me.nudCardSector = New System.Windows.Forms.NumericUpDown
        Me.picHelp = New System.Windows.Forms.PictureBox
        Me.gbOptions5.SuspendLayout()
        CType(Me.nudCardSector, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picHelp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnExit
        '
        Me.btnExit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExit.Image = CType(resources.GetObject("btnExit.Image"), System.Drawing.Image)
        Me.btnExit.Location = New System.Drawing.Point(223, 284)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(107, 39)
        Me.btnExit.TabIndex = 26
        Me.btnExit.Text = "Exit"
        Me.btnExit.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnExit.UseVisualStyleBackColor = True
        '
        'btnSave
        '
        Me.btnSave.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave.Image = CType(resources.GetObject("btnSave.Image"), System.Drawing.Image)
        Me.btnSave.Location = New System.Drawing.Point(110, 284)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(107, 39)
        Me.btnSave.TabIndex = 27
        Me.btnSave.Text = "Save"
        Me.btnSave.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'gbOptions5
        '
        Me.gbOptions5.Controls.Add(Me.lblUpdateFWVer)
        Me.gbOptions5.Controls.Add(Me.lblReaderReprogram)
        Me.gbOptions5.Controls.Add(Me.lblCardSectorWarning)
        Me.gbOptions5.Controls.Add(Me.lblSector)
        Me.gbOptions5.Controls.Add(Me.nudCardSector)
        Me.gbOptions5.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbOptions5.Location = New System.Drawing.Point(9, 12)
        Me.gbOptions5.Name = "gbOptions5"
        Me.gbOptions5.Size = New System.Drawing.Size(338, 266)
        Me.gbOptions5.TabIndex = 102
        Me.gbOptions5.TabStop = False
        Me.gbOptions5.Text = "Card sector"
        '
        'lblUpdateFWVer
        '
        Me.lblUpdateFWVer.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUpdateFWVer.ForeColor = System.Drawing.Color.Red
        Me.lblUpdateFWVer.Location = New System.Drawing.Point(51, 177)
        Me.lblUpdateFWVer.Name = "lblUpdateFWVer"
        Me.lblUpdateFWVer.Size = New System.Drawing.Size(266, 74)
        Me.lblUpdateFWVer.TabIndex = 9
        Me.lblUpdateFWVer.Text = "lblUpdateFWVer"
        '
        'lblReaderReprogram
        '
        Me.lblReaderReprogram.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblReaderReprogram.ForeColor = System.Drawing.Color.Red
        Me.lblReaderReprogram.Location = New System.Drawing.Point(51, 95)
        Me.lblReaderReprogram.Name = "lblReaderReprogram"
        Me.lblReaderReprogram.Size = New System.Drawing.Size(266, 82)
        Me.lblReaderReprogram.TabIndex = 8
        Me.lblReaderReprogram.Text = "* reader must be reprogrammed"
        '
        'lblCardSectorWarning
        '
        Me.lblCardSectorWarning.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCardSectorWarning.ForeColor = System.Drawing.Color.Red
        Me.lblCardSectorWarning.Location = New System.Drawing.Point(55, 57)
        Me.lblCardSectorWarning.Name = "lblCardSectorWarning"
        Me.lblCardSectorWarning.Size = New System.Drawing.Size(266, 38)
        Me.lblCardSectorWarning.TabIndex = 7
        Me.lblCardSectorWarning.Text = "* do not change this value without consultation from installer"
        '
        'lblSector
        '
        Me.lblSector.AutoSize = True
        Me.lblSector.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSector.Location = New System.Drawing.Point(51, 31)
        Me.lblSector.Name = "lblSector"
        Me.lblSector.Size = New System.Drawing.Size(49, 17)
        Me.lblSector.TabIndex = 6
        Me.lblSector.Text = "sector"
        '
        'nudCardSector
        '
        Me.nudCardSector.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudCardSector.Location = New System.Drawing.Point(117, 28)
        Me.nudCardSector.Maximum = New Decimal(New Integer() {12, 0, 0, 0})
        Me.nudCardSector.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudCardSector.Name = "nudCardSector"
        Me.nudCardSector.Size = New System.Drawing.Size(63, 22)
        Me.nudCardSector.TabIndex = 4
        Me.nudCardSector.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'picHelp
        '
        Me.picHelp.Image = CType(resources.GetObject("picHelp.Image"), System.Drawing.Image)
        Me.picHelp.Location = New System.Drawing.Point(12, 284)
        Me.picHelp.Name = "picHelp"
        Me.picHelp.Size = New System.Drawing.Size(32, 32)
        Me.picHelp.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picHelp.TabIndex = 182
        Me.picHelp.TabStop = False
        '
        'frmOptions
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(358, 339)
        Me.Controls.Add(Me.picHelp)
        Me.Controls.Add(Me.gbOptions5)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnSave)
        Me.Name = "frmOptions"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmOptions"
        Me.gbOptions5.ResumeLayout(False)
        Me.gbOptions5.PerformLayout()
        CType(Me.nudCardSector, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picHelp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents gbOptions5 As System.Windows.Forms.GroupBox
    Friend WithEvents lblCardSectorWarning As System.Windows.Forms.Label
    Friend WithEvents lblSector As System.Windows.Forms.Label
    Friend WithEvents nudCardSector As System.Windows.Forms.NumericUpDown
    Friend WithEvents picHelp As System.Windows.Forms.PictureBox
    Friend WithEvents lblReaderReprogram As System.Windows.Forms.Label
    Friend WithEvents lblUpdateFWVer As System.Windows.Forms.Label
End Class
