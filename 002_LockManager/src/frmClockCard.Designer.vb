<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmClockCard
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmClockCard))
        Me.nudAddMin = New System.Windows.Forms.NumericUpDown
        Me.lblTime = New System.Windows.Forms.Label
        Me.picHelp = New System.Windows.Forms.PictureBox
        Me.btnCard = New System.Windows.Forms.Button
        Me.btnExit = New System.Windows.Forms.Button
        Me.rbAddMinutes = New System.Windows.Forms.RadioButton
        Me.rbSpecificTime = New System.Windows.Forms.RadioButton
        Me.dtpTime = New System.Windows.Forms.DateTimePicker
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.pnlDate = New System.Windows.Forms.Panel
        Me.dtpDate = New System.Windows.Forms.DateTimePicker
        Me.lblCurrentTime = New System.Windows.Forms.Label
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        CType(Me.nudAddMin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picHelp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.pnlDate.SuspendLayout()
        Me.SuspendLayout()
        '
        'nudAddMin
        '
        Me.nudAddMin.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudAddMin.Location = New System.Drawing.Point(166, 32)
        Me.nudAddMin.Name = "nudAddMin"
        Me.nudAddMin.Size = New System.Drawing.Size(58, 22)
        Me.nudAddMin.TabIndex = 51
        Me.nudAddMin.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lblTime
        '
        Me.lblTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTime.Location = New System.Drawing.Point(197, 9)
        Me.lblTime.Name = "lblTime"
        Me.lblTime.Size = New System.Drawing.Size(136, 20)
        Me.lblTime.TabIndex = 50
        Me.lblTime.Text = "lblTime"
        Me.lblTime.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'picHelp
        '
        Me.picHelp.Image = CType(resources.GetObject("picHelp.Image"), System.Drawing.Image)
        Me.picHelp.Location = New System.Drawing.Point(12, 177)
        Me.picHelp.Name = "picHelp"
        Me.picHelp.Size = New System.Drawing.Size(32, 32)
        Me.picHelp.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picHelp.TabIndex = 175
        Me.picHelp.TabStop = False
        '
        'btnCard
        '
        Me.btnCard.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCard.Image = CType(resources.GetObject("btnCard.Image"), System.Drawing.Image)
        Me.btnCard.Location = New System.Drawing.Point(154, 168)
        Me.btnCard.Name = "btnCard"
        Me.btnCard.Size = New System.Drawing.Size(116, 42)
        Me.btnCard.TabIndex = 0
        Me.btnCard.Text = "Issue card"
        Me.btnCard.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        '
        'btnExit
        '
        Me.btnExit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExit.Image = CType(resources.GetObject("btnExit.Image"), System.Drawing.Image)
        Me.btnExit.Location = New System.Drawing.Point(276, 167)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(116, 42)
        Me.btnExit.TabIndex = 176
        Me.btnExit.Text = "Exit"
        Me.btnExit.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnExit.UseVisualStyleBackColor = True
        '
        'rbAddMinutes
        '
        Me.rbAddMinutes.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.rbAddMinutes.Checked = True
        Me.rbAddMinutes.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbAddMinutes.Location = New System.Drawing.Point(6, 31)
        Me.rbAddMinutes.Name = "rbAddMinutes"
        Me.rbAddMinutes.Size = New System.Drawing.Size(142, 24)
        Me.rbAddMinutes.TabIndex = 52
        Me.rbAddMinutes.TabStop = True
        Me.rbAddMinutes.Text = "RadioButton1"
        Me.rbAddMinutes.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.rbAddMinutes.UseVisualStyleBackColor = True
        '
        'rbSpecificTime
        '
        Me.rbSpecificTime.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.rbSpecificTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbSpecificTime.Location = New System.Drawing.Point(6, 61)
        Me.rbSpecificTime.Name = "rbSpecificTime"
        Me.rbSpecificTime.Size = New System.Drawing.Size(142, 24)
        Me.rbSpecificTime.TabIndex = 53
        Me.rbSpecificTime.Text = "RadioButton2"
        Me.rbSpecificTime.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.rbSpecificTime.UseVisualStyleBackColor = True
        '
        'dtpTime
        '
        Me.dtpTime.CustomFormat = "HH:mm"
        Me.dtpTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpTime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpTime.Location = New System.Drawing.Point(5, 5)
        Me.dtpTime.Name = "dtpTime"
        Me.dtpTime.ShowUpDown = True
        Me.dtpTime.Size = New System.Drawing.Size(58, 21)
        Me.dtpTime.TabIndex = 54
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.pnlDate)
        Me.GroupBox1.Controls.Add(Me.rbSpecificTime)
        Me.GroupBox1.Controls.Add(Me.nudAddMin)
        Me.GroupBox1.Controls.Add(Me.rbAddMinutes)
        Me.GroupBox1.Location = New System.Drawing.Point(22, 44)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(381, 107)
        Me.GroupBox1.TabIndex = 178
        Me.GroupBox1.TabStop = False
        '
        'pnlDate
        '
        Me.pnlDate.Controls.Add(Me.dtpDate)
        Me.pnlDate.Controls.Add(Me.dtpTime)
        Me.pnlDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlDate.Location = New System.Drawing.Point(161, 56)
        Me.pnlDate.Name = "pnlDate"
        Me.pnlDate.Size = New System.Drawing.Size(209, 28)
        Me.pnlDate.TabIndex = 56
        '
        'dtpDate
        '
        Me.dtpDate.CustomFormat = "HH:mm   dd/MM/yyyy"
        Me.dtpDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpDate.Location = New System.Drawing.Point(69, 5)
        Me.dtpDate.Name = "dtpDate"
        Me.dtpDate.Size = New System.Drawing.Size(131, 21)
        Me.dtpDate.TabIndex = 55
        '
        'lblCurrentTime
        '
        Me.lblCurrentTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCurrentTime.Location = New System.Drawing.Point(12, 9)
        Me.lblCurrentTime.Name = "lblCurrentTime"
        Me.lblCurrentTime.Size = New System.Drawing.Size(170, 20)
        Me.lblCurrentTime.TabIndex = 179
        Me.lblCurrentTime.Text = "Label1"
        Me.lblCurrentTime.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 1000
        '
        'frmClockCard
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(415, 222)
        Me.Controls.Add(Me.lblCurrentTime)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnCard)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.picHelp)
        Me.Controls.Add(Me.lblTime)
        Me.Name = "frmClockCard"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmClockCard"
        CType(Me.nudAddMin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picHelp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.pnlDate.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents nudAddMin As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblTime As System.Windows.Forms.Label
    Friend WithEvents picHelp As System.Windows.Forms.PictureBox
    Friend WithEvents btnCard As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents dtpTime As System.Windows.Forms.DateTimePicker
    Friend WithEvents rbSpecificTime As System.Windows.Forms.RadioButton
    Friend WithEvents rbAddMinutes As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents dtpDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents pnlDate As System.Windows.Forms.Panel
    Friend WithEvents lblCurrentTime As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
End Class
