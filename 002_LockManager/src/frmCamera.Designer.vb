Partial Class frmCamera
    Inherits System.Windows.Forms.Form

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then components.Dispose()
        MyBase.Dispose(disposing)
    End Sub

    'Erforderlich für den Designer
    Private components As System.ComponentModel.IContainer = Nothing

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As ComponentModel.ComponentResourceManager = New ComponentModel.ComponentResourceManager(GetType(frmCamera))
        Me.buttonSnapshotOutputFrame = New System.Windows.Forms.Button()
        Me.buttonUnZoom = New System.Windows.Forms.Button()
        Me.pictureBoxScreenshot = New System.Windows.Forms.PictureBox()
        Me.labelCameraTitle = New System.Windows.Forms.Label()
        Me.tableLayoutPanelForm = New System.Windows.Forms.TableLayoutPanel()
        Me.comboBoxResolutionList = New System.Windows.Forms.ComboBox()
        Me.panelCamera = New System.Windows.Forms.Panel()
        Me.cameraControl = New Camera_NET.CameraControl()
        Me.comboBoxCameraList = New System.Windows.Forms.ComboBox()
        Me.labelResolutionTitle = New System.Windows.Forms.Label()
        Me.buttonCameraSettings = New System.Windows.Forms.Button()
        Me.buttonClearSnapshotFrame = New System.Windows.Forms.Button()
        CType(Me.pictureBoxScreenshot, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tableLayoutPanelForm.SuspendLayout()
        Me.panelCamera.SuspendLayout()
        Me.SuspendLayout()
        '
        'buttonSnapshotOutputFrame
        '
        Me.buttonSnapshotOutputFrame.Location = New System.Drawing.Point(11, 477)
        Me.buttonSnapshotOutputFrame.Name = "buttonSnapshotOutputFrame"
        Me.buttonSnapshotOutputFrame.Size = New System.Drawing.Size(250, 28)
        Me.buttonSnapshotOutputFrame.TabIndex = 1
        Me.buttonSnapshotOutputFrame.Text = "Take snapshot"
        Me.buttonSnapshotOutputFrame.UseVisualStyleBackColor = True
        '
        'buttonUnZoom
        '
        Me.buttonUnZoom.Image = CType(resources.GetObject("buttonUnZoom.Image"), System.Drawing.Image)
        Me.buttonUnZoom.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.buttonUnZoom.Location = New System.Drawing.Point(11, 141)
        Me.buttonUnZoom.Name = "buttonUnZoom"
        Me.buttonUnZoom.Size = New System.Drawing.Size(250, 28)
        Me.buttonUnZoom.TabIndex = 1
        Me.buttonUnZoom.Text = "Reset zoom"
        Me.buttonUnZoom.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.buttonUnZoom.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.buttonUnZoom.UseVisualStyleBackColor = True
        Me.buttonUnZoom.Visible = False
        '
        'pictureBoxScreenshot
        '
        Me.pictureBoxScreenshot.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.pictureBoxScreenshot.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pictureBoxScreenshot.Location = New System.Drawing.Point(12, 175)
        Me.pictureBoxScreenshot.Name = "pictureBoxScreenshot"
        Me.pictureBoxScreenshot.Size = New System.Drawing.Size(248, 296)
        Me.pictureBoxScreenshot.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pictureBoxScreenshot.TabIndex = 2
        Me.pictureBoxScreenshot.TabStop = False
        '
        'labelCameraTitle
        '
        Me.labelCameraTitle.AutoSize = True
        Me.labelCameraTitle.Location = New System.Drawing.Point(11, 16)
        Me.labelCameraTitle.Margin = New System.Windows.Forms.Padding(3, 8, 3, 0)
        Me.labelCameraTitle.Name = "labelCameraTitle"
        Me.labelCameraTitle.Size = New System.Drawing.Size(91, 13)
        Me.labelCameraTitle.TabIndex = 4
        Me.labelCameraTitle.Text = "Camera selection:"
        '
        'tableLayoutPanelForm
        '
        Me.tableLayoutPanelForm.ColumnCount = 2
        Me.tableLayoutPanelForm.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.tableLayoutPanelForm.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 648.0!))
        Me.tableLayoutPanelForm.Controls.Add(Me.comboBoxResolutionList, 0, 3)
        Me.tableLayoutPanelForm.Controls.Add(Me.panelCamera, 1, 0)
        Me.tableLayoutPanelForm.Controls.Add(Me.comboBoxCameraList, 0, 1)
        Me.tableLayoutPanelForm.Controls.Add(Me.labelCameraTitle, 0, 0)
        Me.tableLayoutPanelForm.Controls.Add(Me.labelResolutionTitle, 0, 2)
        Me.tableLayoutPanelForm.Controls.Add(Me.buttonCameraSettings, 0, 4)
        Me.tableLayoutPanelForm.Controls.Add(Me.buttonUnZoom, 0, 5)
        Me.tableLayoutPanelForm.Controls.Add(Me.pictureBoxScreenshot, 0, 6)
        Me.tableLayoutPanelForm.Controls.Add(Me.buttonSnapshotOutputFrame, 0, 7)
        Me.tableLayoutPanelForm.Controls.Add(Me.buttonClearSnapshotFrame, 0, 8)
        Me.tableLayoutPanelForm.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tableLayoutPanelForm.Location = New System.Drawing.Point(0, 0)
        Me.tableLayoutPanelForm.Name = "tableLayoutPanelForm"
        Me.tableLayoutPanelForm.Padding = New System.Windows.Forms.Padding(8)
        Me.tableLayoutPanelForm.RowCount = 10
        Me.tableLayoutPanelForm.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tableLayoutPanelForm.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tableLayoutPanelForm.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tableLayoutPanelForm.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tableLayoutPanelForm.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tableLayoutPanelForm.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tableLayoutPanelForm.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tableLayoutPanelForm.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tableLayoutPanelForm.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tableLayoutPanelForm.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tableLayoutPanelForm.Size = New System.Drawing.Size(920, 563)
        Me.tableLayoutPanelForm.TabIndex = 0
        '
        'comboBoxResolutionList
        '
        Me.comboBoxResolutionList.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comboBoxResolutionList.FormattingEnabled = True
        Me.comboBoxResolutionList.Location = New System.Drawing.Point(11, 80)
        Me.comboBoxResolutionList.Name = "comboBoxResolutionList"
        Me.comboBoxResolutionList.Size = New System.Drawing.Size(250, 21)
        Me.comboBoxResolutionList.TabIndex = 6
        '
        'panelCamera
        '
        Me.panelCamera.Controls.Add(Me.cameraControl)
        Me.panelCamera.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panelCamera.Location = New System.Drawing.Point(267, 11)
        Me.panelCamera.Name = "panelCamera"
        Me.tableLayoutPanelForm.SetRowSpan(Me.panelCamera, 10)
        Me.panelCamera.Size = New System.Drawing.Size(642, 541)
        Me.panelCamera.TabIndex = 1
        '
        'cameraControl
        '
        Me.cameraControl.DirectShowLogFilepath = ""
        Me.cameraControl.Location = New System.Drawing.Point(0, 0)
        Me.cameraControl.Name = "cameraControl"
        Me.cameraControl.Size = New System.Drawing.Size(640, 480)
        Me.cameraControl.TabIndex = 2
        '
        'comboBoxCameraList
        '
        Me.comboBoxCameraList.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comboBoxCameraList.FormattingEnabled = True
        Me.comboBoxCameraList.Location = New System.Drawing.Point(11, 32)
        Me.comboBoxCameraList.Name = "comboBoxCameraList"
        Me.comboBoxCameraList.Size = New System.Drawing.Size(250, 21)
        Me.comboBoxCameraList.TabIndex = 3
        '
        'labelResolutionTitle
        '
        Me.labelResolutionTitle.AutoSize = True
        Me.labelResolutionTitle.Location = New System.Drawing.Point(11, 64)
        Me.labelResolutionTitle.Margin = New System.Windows.Forms.Padding(3, 8, 3, 0)
        Me.labelResolutionTitle.Name = "labelResolutionTitle"
        Me.labelResolutionTitle.Size = New System.Drawing.Size(105, 13)
        Me.labelResolutionTitle.TabIndex = 7
        Me.labelResolutionTitle.Text = "Resolution selection:"
        '
        'buttonCameraSettings
        '
        Me.buttonCameraSettings.Location = New System.Drawing.Point(11, 107)
        Me.buttonCameraSettings.Name = "buttonCameraSettings"
        Me.buttonCameraSettings.Size = New System.Drawing.Size(250, 28)
        Me.buttonCameraSettings.TabIndex = 1
        Me.buttonCameraSettings.Text = "Camera settings"
        Me.buttonCameraSettings.UseVisualStyleBackColor = True
        '
        'buttonClearSnapshotFrame
        '
        Me.buttonClearSnapshotFrame.Location = New System.Drawing.Point(11, 511)
        Me.buttonClearSnapshotFrame.Name = "buttonClearSnapshotFrame"
        Me.buttonClearSnapshotFrame.Size = New System.Drawing.Size(250, 28)
        Me.buttonClearSnapshotFrame.TabIndex = 1
        Me.buttonClearSnapshotFrame.Text = "Use image"
        Me.buttonClearSnapshotFrame.UseVisualStyleBackColor = True
        '
        'frmCamera
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(920, 563)
        Me.Controls.Add(Me.tableLayoutPanelForm)
        Me.MinimumSize = New System.Drawing.Size(600, 600)
        Me.Name = "frmCamera"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Capture user image"
        CType(Me.pictureBoxScreenshot, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tableLayoutPanelForm.ResumeLayout(False)
        Me.tableLayoutPanelForm.PerformLayout()
        Me.panelCamera.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents buttonSnapshotOutputFrame As System.Windows.Forms.Button
    Private pictureBoxScreenshot As System.Windows.Forms.PictureBox
    Private WithEvents buttonUnZoom As System.Windows.Forms.Button
    Private labelCameraTitle As System.Windows.Forms.Label
    Private tableLayoutPanelForm As System.Windows.Forms.TableLayoutPanel
    Private WithEvents comboBoxCameraList As System.Windows.Forms.ComboBox
    Private WithEvents comboBoxResolutionList As System.Windows.Forms.ComboBox
    Private labelResolutionTitle As System.Windows.Forms.Label
    Private WithEvents buttonClearSnapshotFrame As System.Windows.Forms.Button
    Private WithEvents buttonCameraSettings As System.Windows.Forms.Button
    Private WithEvents panelCamera As System.Windows.Forms.Panel
    Private WithEvents cameraControl As Camera_NET.CameraControl


End Class
