<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFirmwareWarning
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
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.CheckBoxShowWarning = New System.Windows.Forms.CheckBox()
        Me.ButtonClose = New System.Windows.Forms.Button()
        Me.TextBoxDetails = New System.Windows.Forms.TextBox()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel1.Controls.Add(Me.CheckBoxShowWarning, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.ButtonClose, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.TextBoxDetails, 0, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(371, 298)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'CheckBoxShowWarning
        '
        Me.CheckBoxShowWarning.AutoSize = True
        Me.CheckBoxShowWarning.Location = New System.Drawing.Point(4, 268)
        Me.CheckBoxShowWarning.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.CheckBoxShowWarning.Name = "CheckBoxShowWarning"
        Me.CheckBoxShowWarning.Size = New System.Drawing.Size(171, 20)
        Me.CheckBoxShowWarning.TabIndex = 0
        Me.CheckBoxShowWarning.Text = "CheckBoxShowWarning"
        Me.CheckBoxShowWarning.UseVisualStyleBackColor = True
        '
        'ButtonClose
        '
        Me.ButtonClose.AutoSize = True
        Me.ButtonClose.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.ButtonClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ButtonClose.Location = New System.Drawing.Point(277, 268)
        Me.ButtonClose.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.ButtonClose.Name = "ButtonClose"
        Me.ButtonClose.Size = New System.Drawing.Size(90, 26)
        Me.ButtonClose.TabIndex = 1
        Me.ButtonClose.Text = "ButtonClose"
        Me.ButtonClose.UseVisualStyleBackColor = True
        '
        'TextBoxDetails
        '
        Me.TableLayoutPanel1.SetColumnSpan(Me.TextBoxDetails, 2)
        Me.TextBoxDetails.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextBoxDetails.Location = New System.Drawing.Point(4, 4)
        Me.TextBoxDetails.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TextBoxDetails.Multiline = True
        Me.TextBoxDetails.Name = "TextBoxDetails"
        Me.TextBoxDetails.Size = New System.Drawing.Size(363, 256)
        Me.TextBoxDetails.TabIndex = 2
        '
        'frmFirmwareWarning
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.ButtonClose
        Me.ClientSize = New System.Drawing.Size(371, 298)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Name = "frmFirmwareWarning"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents CheckBoxShowWarning As CheckBox
    Friend WithEvents ButtonClose As Button
    Friend WithEvents TextBoxDetails As TextBox
End Class
