<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmProgressBar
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
        Me.gbReadEvents = New System.Windows.Forms.GroupBox
        Me.txtLog = New System.Windows.Forms.TextBox
        Me.pbReadEvents = New System.Windows.Forms.ProgressBar
        Me.gbReadEvents.SuspendLayout()
        Me.SuspendLayout()
        '
        'gbReadEvents
        '
        Me.gbReadEvents.BackColor = System.Drawing.Color.Transparent
        Me.gbReadEvents.Controls.Add(Me.pbReadEvents)
        Me.gbReadEvents.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbReadEvents.Location = New System.Drawing.Point(0, 0)
        Me.gbReadEvents.Name = "gbReadEvents"
        Me.gbReadEvents.Size = New System.Drawing.Size(400, 52)
        Me.gbReadEvents.TabIndex = 45
        Me.gbReadEvents.TabStop = False
        Me.gbReadEvents.Text = "Please wait. Do not remove the card from the reader"
        '
        'txtLog
        '
        Me.txtLog.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.txtLog.Location = New System.Drawing.Point(0, 58)
        Me.txtLog.Multiline = True
        Me.txtLog.Name = "txtLog"
        Me.txtLog.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtLog.Size = New System.Drawing.Size(400, 282)
        Me.txtLog.TabIndex = 2
        '
        'pbReadEvents
        '
        Me.pbReadEvents.BackColor = System.Drawing.Color.SpringGreen
        Me.pbReadEvents.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pbReadEvents.Location = New System.Drawing.Point(3, 26)
        Me.pbReadEvents.Name = "pbReadEvents"
        Me.pbReadEvents.Size = New System.Drawing.Size(394, 23)
        Me.pbReadEvents.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.pbReadEvents.TabIndex = 1
        Me.pbReadEvents.UseWaitCursor = True
        '
        'frmProgressBar
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(400, 340)
        Me.Controls.Add(Me.txtLog)
        Me.Controls.Add(Me.gbReadEvents)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmProgressBar"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Card is being formatted"
        Me.gbReadEvents.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents gbReadEvents As System.Windows.Forms.GroupBox
    Friend WithEvents pbReadEvents As System.Windows.Forms.ProgressBar
    Friend WithEvents txtLog As System.Windows.Forms.TextBox
End Class
