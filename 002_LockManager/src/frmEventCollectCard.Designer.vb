<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEventCollectCard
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEventCollectCard))
        Me.gbEventParam = New System.Windows.Forms.GroupBox()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.lblDoor = New System.Windows.Forms.Label()
        Me.cboLocks = New System.Windows.Forms.ComboBox()
        Me.lblFrom = New System.Windows.Forms.Label()
        Me.dtpFromD = New System.Windows.Forms.DateTimePicker()
        Me.dtpFromT = New System.Windows.Forms.DateTimePicker()
        Me.lblTo = New System.Windows.Forms.Label()
        Me.dtpToD = New System.Windows.Forms.DateTimePicker()
        Me.dtpToT = New System.Windows.Forms.DateTimePicker()
        Me.btnCard = New System.Windows.Forms.Button()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.gbReadEvents = New System.Windows.Forms.GroupBox()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.btnReadEvents = New System.Windows.Forms.Button()
        Me.picHelp = New System.Windows.Forms.PictureBox()
        Me.lblEventCardFW4k = New System.Windows.Forms.Label()
        Me.TableLayoutPanelMain = New System.Windows.Forms.TableLayoutPanel()
        Me.gbEventParam.SuspendLayout()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.gbReadEvents.SuspendLayout()
        CType(Me.picHelp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanelMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'gbEventParam
        '
        Me.TableLayoutPanelMain.SetColumnSpan(Me.gbEventParam, 4)
        Me.gbEventParam.Controls.Add(Me.FlowLayoutPanel1)
        Me.gbEventParam.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbEventParam.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbEventParam.Location = New System.Drawing.Point(3, 3)
        Me.gbEventParam.Name = "gbEventParam"
        Me.gbEventParam.Size = New System.Drawing.Size(437, 166)
        Me.gbEventParam.TabIndex = 107
        Me.gbEventParam.TabStop = False
        Me.gbEventParam.Text = "Events period"
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.AutoSize = True
        Me.FlowLayoutPanel1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.FlowLayoutPanel1.Controls.Add(Me.lblDoor)
        Me.FlowLayoutPanel1.Controls.Add(Me.cboLocks)
        Me.FlowLayoutPanel1.Controls.Add(Me.lblFrom)
        Me.FlowLayoutPanel1.Controls.Add(Me.dtpFromD)
        Me.FlowLayoutPanel1.Controls.Add(Me.dtpFromT)
        Me.FlowLayoutPanel1.Controls.Add(Me.lblTo)
        Me.FlowLayoutPanel1.Controls.Add(Me.dtpToD)
        Me.FlowLayoutPanel1.Controls.Add(Me.dtpToT)
        Me.FlowLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(3, 18)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(431, 145)
        Me.FlowLayoutPanel1.TabIndex = 0
        '
        'lblDoor
        '
        Me.lblDoor.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblDoor.AutoSize = True
        Me.lblDoor.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDoor.Location = New System.Drawing.Point(3, 7)
        Me.lblDoor.Name = "lblDoor"
        Me.lblDoor.Size = New System.Drawing.Size(42, 16)
        Me.lblDoor.TabIndex = 34
        Me.lblDoor.Text = "Room"
        Me.lblDoor.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboLocks
        '
        Me.cboLocks.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cboLocks.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cboLocks.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboLocks.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.FlowLayoutPanel1.SetFlowBreak(Me.cboLocks, True)
        Me.cboLocks.FormattingEnabled = True
        Me.cboLocks.Location = New System.Drawing.Point(51, 3)
        Me.cboLocks.MaxDropDownItems = 10
        Me.cboLocks.Name = "cboLocks"
        Me.cboLocks.Size = New System.Drawing.Size(166, 24)
        Me.cboLocks.TabIndex = 35
        '
        'lblFrom
        '
        Me.lblFrom.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblFrom.AutoSize = True
        Me.lblFrom.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFrom.Location = New System.Drawing.Point(3, 37)
        Me.lblFrom.Name = "lblFrom"
        Me.lblFrom.Size = New System.Drawing.Size(33, 16)
        Me.lblFrom.TabIndex = 21
        Me.lblFrom.Text = "from"
        Me.lblFrom.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dtpFromD
        '
        Me.dtpFromD.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.dtpFromD.CalendarFont = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpFromD.CustomFormat = "dd/MM/yyyy"
        Me.dtpFromD.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpFromD.Location = New System.Drawing.Point(42, 36)
        Me.dtpFromD.MinDate = New Date(2014, 1, 1, 0, 0, 0, 0)
        Me.dtpFromD.Name = "dtpFromD"
        Me.dtpFromD.Size = New System.Drawing.Size(125, 22)
        Me.dtpFromD.TabIndex = 22
        '
        'dtpFromT
        '
        Me.dtpFromT.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.dtpFromT.CalendarFont = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpFromT.CustomFormat = "HH:mm"
        Me.FlowLayoutPanel1.SetFlowBreak(Me.dtpFromT, True)
        Me.dtpFromT.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpFromT.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpFromT.Location = New System.Drawing.Point(173, 33)
        Me.dtpFromT.Name = "dtpFromT"
        Me.dtpFromT.ShowUpDown = True
        Me.dtpFromT.Size = New System.Drawing.Size(79, 25)
        Me.dtpFromT.TabIndex = 32
        Me.dtpFromT.Value = New Date(2013, 2, 27, 12, 0, 0, 0)
        '
        'lblTo
        '
        Me.lblTo.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblTo.AutoSize = True
        Me.lblTo.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTo.Location = New System.Drawing.Point(3, 68)
        Me.lblTo.Name = "lblTo"
        Me.lblTo.Size = New System.Drawing.Size(19, 16)
        Me.lblTo.TabIndex = 23
        Me.lblTo.Text = "to"
        Me.lblTo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dtpToD
        '
        Me.dtpToD.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.dtpToD.CalendarFont = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpToD.CustomFormat = "dd/MM/yyyy"
        Me.dtpToD.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpToD.Location = New System.Drawing.Point(28, 67)
        Me.dtpToD.Name = "dtpToD"
        Me.dtpToD.Size = New System.Drawing.Size(125, 22)
        Me.dtpToD.TabIndex = 24
        '
        'dtpToT
        '
        Me.dtpToT.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.dtpToT.CalendarFont = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpToT.CustomFormat = "HH:mm"
        Me.dtpToT.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpToT.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpToT.Location = New System.Drawing.Point(159, 64)
        Me.dtpToT.Name = "dtpToT"
        Me.dtpToT.ShowUpDown = True
        Me.dtpToT.Size = New System.Drawing.Size(79, 25)
        Me.dtpToT.TabIndex = 33
        Me.dtpToT.Value = New Date(2013, 2, 27, 12, 0, 0, 0)
        '
        'btnCard
        '
        Me.btnCard.AutoSize = True
        Me.btnCard.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnCard.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnCard.Image = CType(resources.GetObject("btnCard.Image"), System.Drawing.Image)
        Me.btnCard.Location = New System.Drawing.Point(275, 329)
        Me.btnCard.Name = "btnCard"
        Me.btnCard.Size = New System.Drawing.Size(90, 38)
        Me.btnCard.TabIndex = 175
        Me.btnCard.Text = "Issue card"
        Me.btnCard.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        '
        'btnExit
        '
        Me.btnExit.AutoSize = True
        Me.btnExit.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnExit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnExit.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExit.Image = CType(resources.GetObject("btnExit.Image"), System.Drawing.Image)
        Me.btnExit.Location = New System.Drawing.Point(371, 329)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(69, 38)
        Me.btnExit.TabIndex = 108
        Me.btnExit.Text = "Exit"
        Me.btnExit.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnExit.UseVisualStyleBackColor = True
        '
        'gbReadEvents
        '
        Me.gbReadEvents.BackColor = System.Drawing.Color.Transparent
        Me.TableLayoutPanelMain.SetColumnSpan(Me.gbReadEvents, 4)
        Me.gbReadEvents.Controls.Add(Me.ProgressBar1)
        Me.gbReadEvents.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbReadEvents.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbReadEvents.Location = New System.Drawing.Point(3, 279)
        Me.gbReadEvents.Name = "gbReadEvents"
        Me.gbReadEvents.Size = New System.Drawing.Size(437, 44)
        Me.gbReadEvents.TabIndex = 173
        Me.gbReadEvents.TabStop = False
        Me.gbReadEvents.Text = "Reading events, please wait"
        Me.gbReadEvents.Visible = False
        '
        'ProgressBar1
        '
        Me.ProgressBar1.BackColor = System.Drawing.Color.SpringGreen
        Me.ProgressBar1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.ProgressBar1.Location = New System.Drawing.Point(3, 18)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(431, 23)
        Me.ProgressBar1.Step = 1
        Me.ProgressBar1.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.ProgressBar1.TabIndex = 1
        Me.ProgressBar1.UseWaitCursor = True
        '
        'btnReadEvents
        '
        Me.btnReadEvents.AutoSize = True
        Me.btnReadEvents.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnReadEvents.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnReadEvents.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnReadEvents.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnReadEvents.Image = Global.LockManager.My.Resources.Resources.ReadEvents
        Me.btnReadEvents.Location = New System.Drawing.Point(152, 329)
        Me.btnReadEvents.Name = "btnReadEvents"
        Me.btnReadEvents.Size = New System.Drawing.Size(117, 38)
        Me.btnReadEvents.TabIndex = 172
        Me.btnReadEvents.Text = "Read events"
        Me.btnReadEvents.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnReadEvents.UseVisualStyleBackColor = True
        '
        'picHelp
        '
        Me.picHelp.Image = CType(resources.GetObject("picHelp.Image"), System.Drawing.Image)
        Me.picHelp.Location = New System.Drawing.Point(3, 329)
        Me.picHelp.Name = "picHelp"
        Me.picHelp.Size = New System.Drawing.Size(32, 32)
        Me.picHelp.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picHelp.TabIndex = 174
        Me.picHelp.TabStop = False
        '
        'lblEventCardFW4k
        '
        Me.lblEventCardFW4k.AutoSize = True
        Me.TableLayoutPanelMain.SetColumnSpan(Me.lblEventCardFW4k, 4)
        Me.lblEventCardFW4k.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEventCardFW4k.ForeColor = System.Drawing.Color.Red
        Me.lblEventCardFW4k.Location = New System.Drawing.Point(3, 172)
        Me.lblEventCardFW4k.Name = "lblEventCardFW4k"
        Me.lblEventCardFW4k.Size = New System.Drawing.Size(47, 16)
        Me.lblEventCardFW4k.TabIndex = 176
        Me.lblEventCardFW4k.Text = "Label1"
        '
        'TableLayoutPanelMain
        '
        Me.TableLayoutPanelMain.ColumnCount = 4
        Me.TableLayoutPanelMain.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanelMain.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanelMain.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanelMain.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanelMain.Controls.Add(Me.gbEventParam, 0, 0)
        Me.TableLayoutPanelMain.Controls.Add(Me.btnExit, 3, 3)
        Me.TableLayoutPanelMain.Controls.Add(Me.btnCard, 2, 3)
        Me.TableLayoutPanelMain.Controls.Add(Me.btnReadEvents, 1, 3)
        Me.TableLayoutPanelMain.Controls.Add(Me.picHelp, 0, 3)
        Me.TableLayoutPanelMain.Controls.Add(Me.lblEventCardFW4k, 0, 1)
        Me.TableLayoutPanelMain.Controls.Add(Me.gbReadEvents, 0, 2)
        Me.TableLayoutPanelMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanelMain.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanelMain.Name = "TableLayoutPanelMain"
        Me.TableLayoutPanelMain.RowCount = 4
        Me.TableLayoutPanelMain.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanelMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanelMain.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanelMain.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanelMain.Size = New System.Drawing.Size(443, 370)
        Me.TableLayoutPanelMain.TabIndex = 177
        '
        'frmEventCollectCard
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(443, 370)
        Me.Controls.Add(Me.TableLayoutPanelMain)
        Me.Name = "frmEventCollectCard"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Event collect card"
        Me.gbEventParam.ResumeLayout(False)
        Me.gbEventParam.PerformLayout()
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.FlowLayoutPanel1.PerformLayout()
        Me.gbReadEvents.ResumeLayout(False)
        CType(Me.picHelp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanelMain.ResumeLayout(False)
        Me.TableLayoutPanelMain.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents gbEventParam As System.Windows.Forms.GroupBox
    Friend WithEvents dtpToT As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpFromT As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblTo As System.Windows.Forms.Label
    Friend WithEvents dtpFromD As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblFrom As System.Windows.Forms.Label
    Friend WithEvents dtpToD As System.Windows.Forms.DateTimePicker
    Friend WithEvents btnCard As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents gbReadEvents As System.Windows.Forms.GroupBox
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents btnReadEvents As System.Windows.Forms.Button
    Friend WithEvents cboLocks As System.Windows.Forms.ComboBox
    Friend WithEvents lblDoor As System.Windows.Forms.Label
    Friend WithEvents picHelp As System.Windows.Forms.PictureBox
    Friend WithEvents lblEventCardFW4k As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanelMain As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents FlowLayoutPanel1 As System.Windows.Forms.FlowLayoutPanel
End Class
