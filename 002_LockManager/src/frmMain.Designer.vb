<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.tsMain = New System.Windows.Forms.ToolStrip()
        Me.ssMain = New System.Windows.Forms.StatusStrip()
        Me.tmrTime = New System.Windows.Forms.Timer(Me.components)
        Me.tsbSites = New System.Windows.Forms.ToolStripButton()
        Me.tsbLocks = New System.Windows.Forms.ToolStripButton()
        Me.tsbAL = New System.Windows.Forms.ToolStripButton()
        Me.tsbDepartments = New System.Windows.Forms.ToolStripButton()
        Me.tsbUsers = New System.Windows.Forms.ToolStripSplitButton()
        Me.ImportUsers = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsbCards = New System.Windows.Forms.ToolStripDropDownButton()
        Me.tsbBlacklist = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsbClockCard = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsbEventCollectCard = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsbReadCard = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbCardPrint = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsbCardDesign = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsbUSB = New System.Windows.Forms.ToolStripButton()
        Me.tsbReports = New System.Windows.Forms.ToolStripButton()
        Me.tsbSystem = New System.Windows.Forms.ToolStripDropDownButton()
        Me.tsbOperators = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsbTokens = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsbHolidays = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsbDB = New System.Windows.Forms.ToolStripMenuItem()
        Me.Repository1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.RepositoryConfiguration = New System.Windows.Forms.ToolStripMenuItem()
        Me.Upload1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Download1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.RestorePreviousVersion = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsbChangePass = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsbReaders = New System.Windows.Forms.ToolStripMenuItem()
        Me.FirmwareUpgrade = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsbOptions = New System.Windows.Forms.ToolStripButton()
        Me.tsbLanguage = New System.Windows.Forms.ToolStripDropDownButton()
        Me.tsbEnglish = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsbItalian = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsbEspanol = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsbNederland = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsbFrench = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsbGerman = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsbPortuges = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsbCzech = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsbHelp = New System.Windows.Forms.ToolStripDropDownButton()
        Me.ChecksoftwareUpdate = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsbAbout = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsbExit = New System.Windows.Forms.ToolStripButton()
        Me.tslSite = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tsSite = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tslTime = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tsMain.SuspendLayout()
        Me.ssMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'tsMain
        '
        Me.tsMain.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.tsMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbSites, Me.tsbLocks, Me.tsbAL, Me.tsbDepartments, Me.tsbUsers, Me.tsbCards, Me.tsbUSB, Me.tsbReports, Me.tsbSystem, Me.tsbOptions, Me.tsbLanguage, Me.tsbHelp, Me.tsbExit})
        Me.tsMain.Location = New System.Drawing.Point(0, 0)
        Me.tsMain.Name = "tsMain"
        Me.tsMain.Size = New System.Drawing.Size(1000, 55)
        Me.tsMain.TabIndex = 0

        '
        'tsbSites
        '
        Me.tsbSites.Image = Global.LockManager.My.Resources.Resources.site
        Me.tsbSites.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbSites.Name = "tsbSites"
        Me.tsbSites.Text = "Sites"
        Me.tsbSites.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'tsbLocks
        '
        Me.tsbLocks.Image = Global.LockManager.My.Resources.Resources.login_lock
        Me.tsbLocks.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbLocks.Name = "tsbLocks"
        Me.tsbLocks.Text = "Locks"
        Me.tsbLocks.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'tsbAL
        '
        Me.tsbAL.Image = Global.LockManager.My.Resources.Resources.access
        Me.tsbAL.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbAL.Name = "tsbAL"
        Me.tsbAL.Text = "Access levels"
        Me.tsbAL.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'tsbDepartments
        '
        Me.tsbDepartments.Image = Global.LockManager.My.Resources.Resources.Department
        Me.tsbDepartments.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbDepartments.Name = "tsbDepartments"
        Me.tsbDepartments.Text = "Departments"
        Me.tsbDepartments.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ImportUsers
        '
        Me.ImportUsers.Image = Global.LockManager.My.Resources.Resources.imgExcel
        Me.ImportUsers.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ImportUsers.Name = "ImportUsers"
        Me.ImportUsers.Text = "Import users"
        '
        'tsbUsers
        '
        Me.tsbUsers.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ImportUsers})
        Me.tsbUsers.Image = Global.LockManager.My.Resources.Resources.Users
        Me.tsbUsers.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbUsers.Name = "tsbUsers"
        Me.tsbUsers.Text = "Users"
        Me.tsbUsers.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'tsbBlacklist
        '
        Me.tsbBlacklist.Image = Global.LockManager.My.Resources.Resources.Blacklist
        Me.tsbBlacklist.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbBlacklist.Name = "tsbBlacklist"
        Me.tsbBlacklist.Text = "Blacklist"
        '
        'tsbClockCard
        '
        Me.tsbClockCard.Image = Global.LockManager.My.Resources.Resources.clock_card
        Me.tsbClockCard.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbClockCard.Name = "tsbClockCard"
        Me.tsbClockCard.Text = "Clock card"
        '
        'tsbEventCollectCard
        '
        Me.tsbEventCollectCard.Image = Global.LockManager.My.Resources.Resources.eventcard
        Me.tsbEventCollectCard.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbEventCollectCard.Name = "tsbEventCollectCard"
        Me.tsbEventCollectCard.Text = "Event collect card"
        '
        'tsbReadCard
        '
        Me.tsbReadCard.Image = Global.LockManager.My.Resources.Resources.read_card
        Me.tsbReadCard.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbReadCard.Name = "tsbReadCard"
        Me.tsbReadCard.Text = "Read card"
        '
        'tsbCardPrint
        '
        Me.tsbCardPrint.Image = Global.LockManager.My.Resources.Resources.CardPrint
        Me.tsbCardPrint.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbCardPrint.Name = "tsbCardPrint"
        Me.tsbCardPrint.Text = "Card print"
        '
        'tsbCardDesign
        '
        Me.tsbCardDesign.Image = Global.LockManager.My.Resources.Resources.CardDesign
        Me.tsbCardDesign.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbCardDesign.Name = "tsbCardDesign"
        Me.tsbCardDesign.Text = "Card design"
        '
        'tsbCards
        '
        Me.tsbCards.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbBlacklist, Me.tsbClockCard, Me.tsbEventCollectCard, Me.tsbReadCard, Me.ToolStripSeparator1, Me.tsbCardPrint, Me.tsbCardDesign})
        Me.tsbCards.Image = Global.LockManager.My.Resources.Resources.cards
        Me.tsbCards.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbCards.Name = "tsbCards"
        Me.tsbCards.Text = "Cards"
        Me.tsbCards.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'tsbUSB
        '
        Me.tsbUSB.Image = Global.LockManager.My.Resources.Resources.connecttolock
        Me.tsbUSB.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbUSB.Name = "tsbUSB"
        Me.tsbUSB.Text = "Lock on USB"
        Me.tsbUSB.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'tsbReports
        '
        Me.tsbReports.Image = Global.LockManager.My.Resources.Resources.reports
        Me.tsbReports.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbReports.Name = "tsbReports"
        Me.tsbReports.Text = "Reports"
        Me.tsbReports.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'tsbOperators
        '
        Me.tsbOperators.Image = Global.LockManager.My.Resources.Resources.ChangeOperator
        Me.tsbOperators.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbOperators.Name = "tsbOperators"
        Me.tsbOperators.Text = "Operators"
        '
        'tsbTokens
        '
        Me.tsbTokens.Image = Global.LockManager.My.Resources.Resources.card2
        Me.tsbTokens.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbTokens.Name = "tsbTokens"
        Me.tsbTokens.Text = "Tokens"
        '
        'tsbHolidays
        '
        Me.tsbHolidays.Image = Global.LockManager.My.Resources.Resources.Events
        Me.tsbHolidays.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbHolidays.Name = "tsbHolidays"
        Me.tsbHolidays.Text = "Holidays"
        '
        'tsbDB
        '
        Me.tsbDB.Image = Global.LockManager.My.Resources.Resources.DBManag
        Me.tsbDB.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbDB.Name = "tsbDB"
        Me.tsbDB.Text = "Database"
        '
        'RepositoryConfiguration
        '
        Me.RepositoryConfiguration.Image = Global.LockManager.My.Resources.Resources.repository_configuration
        Me.RepositoryConfiguration.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.RepositoryConfiguration.Name = "RepositoryConfiguration"
        Me.RepositoryConfiguration.Text = "Repository configuration"
        '
        'Upload1
        '
        Me.Upload1.Image = Global.LockManager.My.Resources.Resources.Upload
        Me.Upload1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Upload1.Name = "Upload1"
        Me.Upload1.Text = "Upload"
        '
        'Download1
        '
        Me.Download1.Image = Global.LockManager.My.Resources.Resources.imgDownload
        Me.Download1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Download1.Name = "Download1"
        Me.Download1.Text = "Download"
        '
        'RestorePreviousVersion
        '
        Me.RestorePreviousVersion.Image = Global.LockManager.My.Resources.Resources.restore_previous_version
        Me.RestorePreviousVersion.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.RestorePreviousVersion.Name = "RestorePreviousVersion"
        Me.RestorePreviousVersion.Text = "Restore previous version"
        '
        'Repository1
        '
        Me.Repository1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RepositoryConfiguration, Me.Upload1, Me.Download1, Me.RestorePreviousVersion})
        Me.Repository1.Image = Global.LockManager.My.Resources.Resources.repository
        Me.Repository1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Repository1.Name = "Repository1"
        Me.Repository1.Text = "Repository"
        '
        'tsbChangePass
        '
        Me.tsbChangePass.Image = Global.LockManager.My.Resources.Resources.change_password
        Me.tsbChangePass.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbChangePass.Name = "tsbChangePass"
        Me.tsbChangePass.Text = "Change site password"
        '
        'FirmwareUpgrade
        '
        Me.FirmwareUpgrade.Image = Global.LockManager.My.Resources.Resources.firmware_update
        Me.FirmwareUpgrade.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.FirmwareUpgrade.Name = "FirmwareUpgrade"
        Me.FirmwareUpgrade.Text = "Firmware upgrade"
        '
        'tsbReaders
        '
        Me.tsbReaders.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FirmwareUpgrade})
        Me.tsbReaders.Image = Global.LockManager.My.Resources.Resources.imgDesktopReader_40
        Me.tsbReaders.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbReaders.Name = "tsbReaders"
        Me.tsbReaders.Text = "Desktop readers"
        '
        'tsbSystem
        '
        Me.tsbSystem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbOperators, Me.tsbTokens, Me.tsbHolidays, Me.tsbDB, Me.Repository1, Me.tsbChangePass, Me.tsbReaders})
        Me.tsbSystem.Image = Global.LockManager.My.Resources.Resources.system_settings
        Me.tsbSystem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbSystem.Name = "tsbSystem"
        Me.tsbSystem.Text = "System"
        Me.tsbSystem.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'tsbOptions
        '
        Me.tsbOptions.Image = Global.LockManager.My.Resources.Resources.options
        Me.tsbOptions.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbOptions.Name = "tsbOptions"
        Me.tsbOptions.Text = "Options"
        Me.tsbOptions.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'tsbEnglish
        '
        Me.tsbEnglish.Image = Global.LockManager.My.Resources.Resources.imgen
        Me.tsbEnglish.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbEnglish.Name = "tsbEnglish"
        Me.tsbEnglish.Text = "English"
        '
        'tsbItalian
        '
        Me.tsbItalian.Image = Global.LockManager.My.Resources.Resources.imgit
        Me.tsbItalian.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbItalian.Name = "tsbItalian"
        Me.tsbItalian.Text = "Italiano"
        '
        'tsbEspanol
        '
        Me.tsbEspanol.Image = Global.LockManager.My.Resources.Resources.imges
        Me.tsbEspanol.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbEspanol.Name = "tsbEspanol"
        Me.tsbEspanol.Text = "Español"
        '
        'tsbNederland
        '
        Me.tsbNederland.Image = Global.LockManager.My.Resources.Resources.imgnl
        Me.tsbNederland.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbNederland.Name = "tsbNederland"
        Me.tsbNederland.Text = "Nederlands"
        '
        'tsbFrench
        '
        Me.tsbFrench.Image = Global.LockManager.My.Resources.Resources.imgfr
        Me.tsbFrench.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbFrench.Name = "tsbFrench"
        Me.tsbFrench.Text = "Français"
        '
        'tsbGerman
        '
        Me.tsbGerman.Image = Global.LockManager.My.Resources.Resources.imgde
        Me.tsbGerman.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbGerman.Name = "tsbGerman"
        Me.tsbGerman.Text = "Deutsch"
        '
        'tsbPortuges
        '
        Me.tsbPortuges.Image = Global.LockManager.My.Resources.Resources.imgpt
        Me.tsbPortuges.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbPortuges.Name = "tsbPortuges"
        Me.tsbPortuges.Text = "Português"
        '
        'tsbCzech
        '
        Me.tsbCzech.Image = Global.LockManager.My.Resources.Resources.imgcs
        Me.tsbCzech.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbCzech.Name = "tsbCzech"
        Me.tsbCzech.Text = "Český"
        '
        'tsbLanguage
        '
        Me.tsbLanguage.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbEnglish, Me.tsbItalian, Me.tsbEspanol, Me.tsbNederland, Me.tsbFrench, Me.tsbGerman, Me.tsbPortuges, Me.tsbCzech})
        Me.tsbLanguage.Image = Global.LockManager.My.Resources.Resources.visual_style
        Me.tsbLanguage.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbLanguage.Name = "tsbLanguage"
        Me.tsbLanguage.Text = "Language"
        Me.tsbLanguage.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ChecksoftwareUpdate
        '
        Me.ChecksoftwareUpdate.Image = Global.LockManager.My.Resources.Resources.imgUpdateSoftware
        Me.ChecksoftwareUpdate.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ChecksoftwareUpdate.Name = "ChecksoftwareUpdate"
        Me.ChecksoftwareUpdate.Text = "Check for software update"
        '
        'tsbAbout
        '
        Me.tsbAbout.Image = Global.LockManager.My.Resources.Resources.login_blue
        Me.tsbAbout.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbAbout.Name = "tsbAbout"
        Me.tsbAbout.Text = "About"
        '
        'tsbHelp
        '
        Me.tsbHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ChecksoftwareUpdate, Me.tsbAbout})
        Me.tsbHelp.Image = Global.LockManager.My.Resources.Resources.help
        Me.tsbHelp.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbHelp.Name = "tsbHelp"
        Me.tsbHelp.Text = "Help"
        Me.tsbHelp.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'tsbExit
        '
        Me.tsbExit.Image = Global.LockManager.My.Resources.Resources.exit_program
        Me.tsbExit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbExit.Name = "tsbExit"
        Me.tsbExit.Text = "Exit"
        Me.tsbExit.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'tslSite
        '
        Me.tslSite.Name = "tslSite"
        Me.tslSite.Text = "Site"
        '
        'tsSite
        '
        Me.tsSite.Name = "tsSite"
        Me.tsSite.Text = ""
        '
        'tslTime
        '
        Me.tslTime.Name = "tslTime"
        Me.tslTime.Text = "Time"
        '
        'ssMain
        '
        Me.ssMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tslSite, Me.tsSite, Me.tslTime})
        Me.ssMain.Location = New System.Drawing.Point(0, 538)
        Me.ssMain.Name = "ssMain"
        Me.ssMain.Size = New System.Drawing.Size(1000, 22)
        Me.ssMain.TabIndex = 1
        Me.tsSite.Spring = True
        Me.tsSite.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tmrTime
        '
        Me.tmrTime.Interval = 1000
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1000, 560)
        Me.Controls.Add(Me.ssMain)
        Me.Controls.Add(Me.tsMain)
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Lock Manager"
        Me.tsMain.ResumeLayout(False)
        Me.tsMain.PerformLayout()
        Me.ssMain.ResumeLayout(False)
        Me.ssMain.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents tsMain As System.Windows.Forms.ToolStrip
    Friend WithEvents ssMain As System.Windows.Forms.StatusStrip
    Friend WithEvents tmrTime As System.Windows.Forms.Timer
    Friend WithEvents tsbSites As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbLocks As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbAL As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbDepartments As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbUsers As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents ImportUsers As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsbCards As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents tsbBlacklist As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsbClockCard As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsbEventCollectCard As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsbReadCard As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbCardPrint As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsbCardDesign As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsbUSB As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbReports As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbSystem As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents tsbOperators As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsbTokens As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsbHolidays As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsbDB As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Repository1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RepositoryConfiguration As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Upload1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Download1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RestorePreviousVersion As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsbChangePass As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsbReaders As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FirmwareUpgrade As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsbOptions As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbLanguage As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents tsbEnglish As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsbItalian As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsbEspanol As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsbNederland As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsbFrench As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsbGerman As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsbPortuges As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsbCzech As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsbHelp As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents ChecksoftwareUpdate As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsbAbout As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsbExit As System.Windows.Forms.ToolStripButton
    Friend WithEvents tslSite As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tsSite As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tslTime As System.Windows.Forms.ToolStripStatusLabel
End Class
