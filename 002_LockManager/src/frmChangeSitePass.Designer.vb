<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmChangeSitePass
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmChangeSitePass))
        Me.btnExit = New System.Windows.Forms.Button()
        Me.btnCreatePass = New System.Windows.Forms.Button()
        Me.btnRevert = New System.Windows.Forms.Button()
        Me.btnHelp1 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'btnExit
        '
        Me.btnExit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExit.Image = CType(resources.GetObject("btnExit.Image"), System.Drawing.Image)
        Me.btnExit.Location = New System.Drawing.Point(304, 49)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(103, 66)
        Me.btnExit.TabIndex = 2
        Me.btnExit.Text = "Exit"
        Me.btnExit.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnExit.UseVisualStyleBackColor = True
        '
        'btnCreatePass
        '
        Me.btnCreatePass.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCreatePass.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCreatePass.Image = CType(resources.GetObject("btnCreatePass.Image"), System.Drawing.Image)
        Me.btnCreatePass.Location = New System.Drawing.Point(86, 49)
        Me.btnCreatePass.Name = "btnCreatePass"
        Me.btnCreatePass.Size = New System.Drawing.Size(103, 66)
        Me.btnCreatePass.TabIndex = 0
        Me.btnCreatePass.Text = "Create new"
        Me.btnCreatePass.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnCreatePass.UseVisualStyleBackColor = True
        '
        'btnRevert
        '
        Me.btnRevert.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnRevert.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRevert.Image = CType(resources.GetObject("btnRevert.Image"), System.Drawing.Image)
        Me.btnRevert.Location = New System.Drawing.Point(195, 49)
        Me.btnRevert.Name = "btnRevert"
        Me.btnRevert.Size = New System.Drawing.Size(103, 66)
        Me.btnRevert.TabIndex = 1
        Me.btnRevert.Text = "Revert"
        Me.btnRevert.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnRevert.UseVisualStyleBackColor = True
        '
        'btnHelp1
        '
        Me.btnHelp1.Image = CType(resources.GetObject("btnHelp1.Image"), System.Drawing.Image)
        Me.btnHelp1.Location = New System.Drawing.Point(12, 105)
        Me.btnHelp1.Name = "btnHelp1"
        Me.btnHelp1.Size = New System.Drawing.Size(39, 38)
        Me.btnHelp1.TabIndex = 119
        Me.btnHelp1.UseVisualStyleBackColor = True
        '
        'frmChangeSitePass
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(477, 146)
        Me.Controls.Add(Me.btnHelp1)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnCreatePass)
        Me.Controls.Add(Me.btnRevert)
        Me.Name = "frmChangeSitePass"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Change site password"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents btnCreatePass As System.Windows.Forms.Button
    Friend WithEvents btnRevert As System.Windows.Forms.Button
    Friend WithEvents btnHelp1 As System.Windows.Forms.Button
End Class
