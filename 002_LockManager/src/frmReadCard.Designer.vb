<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmReadCard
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
        Me.lblCardInfo = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'lblCardInfo
        '
        Me.lblCardInfo.AutoSize = True
        Me.lblCardInfo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblCardInfo.Location = New System.Drawing.Point(0, 0)
        Me.lblCardInfo.MaximumSize = New System.Drawing.Size(500, 0)
        Me.lblCardInfo.Name = "lblCardInfo"
        Me.lblCardInfo.Size = New System.Drawing.Size(39, 13)
        Me.lblCardInfo.TabIndex = 0
        Me.lblCardInfo.Text = "Label1"
        '
        'frmReadCard
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.ClientSize = New System.Drawing.Size(223, 68)
        Me.Controls.Add(Me.lblCardInfo)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmReadCard"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "frmReadCard"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblCardInfo As System.Windows.Forms.Label
End Class
