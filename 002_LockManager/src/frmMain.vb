Imports System.IO
Imports System.Reflection

''' <summary>
''' The main window: frmLogin enables its buttons by the operator's permissions and shows it. Each
''' item opens the screen of its name; the status strip shows the site and the time.
''' </summary>
Public Class frmMain

    Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        subResourcesInitialization(Me, 0, Me.Name)
    End Sub

    Private Sub frmMain_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        g_FormSettings(Me)
        If Not String.IsNullOrEmpty(OEM.SoftwareName) Then Me.Text = OEM.SoftwareName
        tsSite.Text = g_SiteName
        ' The item of the language chosen for this start is ticked.
        For Each item As ToolStripMenuItem In tsbLanguage.DropDownItems
            item.Checked = (Languages(tsbLanguage.DropDownItems.IndexOf(item)).Value = My.Settings.Language)
        Next
        tmrTime_Tick(Nothing, Nothing)
        tmrTime.Start()
    End Sub

    Private Sub tmrTime_Tick(sender As Object, e As EventArgs) Handles tmrTime.Tick
        tslTime.Text = Now.ToString
    End Sub

    ''' <summary>
    ''' Shows the screen as a dialog. A closed dialog is only hidden, so it is disposed: the default
    ''' instance is then made anew, with its Load, at the next opening.
    ''' </summary>
    Private Sub subOpen(frm As Form)
        Try
            frm.ShowDialog(Me)
            frm.Dispose()
        Catch ex As Exception
            MsgBox("Error in " & MethodBase.GetCurrentMethod().Name & ", Exception:  ," & ex.Message)
        End Try
    End Sub

    Private Sub tsbSites_Click(sender As Object, e As EventArgs) Handles tsbSites.Click
        subOpen(frmSite)
        tsSite.Text = g_SiteName
    End Sub

    Private Sub tsbLocks_Click(sender As Object, e As EventArgs) Handles tsbLocks.Click
        subOpen(frmLocks)
    End Sub

    Private Sub tsbAL_Click(sender As Object, e As EventArgs) Handles tsbAL.Click
        subOpen(frmAccessLevels)
    End Sub

    Private Sub tsbDepartments_Click(sender As Object, e As EventArgs) Handles tsbDepartments.Click
        subOpen(frmDepartments)
    End Sub

    Private Sub tsbUsers_ButtonClick(sender As Object, e As EventArgs) Handles tsbUsers.ButtonClick
        subOpen(frmUsers)
    End Sub

    Private Sub ImportUsers_Click(sender As Object, e As EventArgs) Handles ImportUsers.Click
        subOpen(frmImportUsers)
    End Sub

    Private Sub tsbBlacklist_Click(sender As Object, e As EventArgs) Handles tsbBlacklist.Click
        subOpen(frmBlacklistCard)
    End Sub

    Private Sub tsbClockCard_Click(sender As Object, e As EventArgs) Handles tsbClockCard.Click
        subOpen(frmClockCard)
    End Sub

    Private Sub tsbEventCollectCard_Click(sender As Object, e As EventArgs) Handles tsbEventCollectCard.Click
        subOpen(frmEventCollectCard)
    End Sub

    Private Sub tsbReadCard_Click(sender As Object, e As EventArgs) Handles tsbReadCard.Click
        subOpen(frmReadCard)
    End Sub

    Private Sub tsbCardPrint_Click(sender As Object, e As EventArgs) Handles tsbCardPrint.Click
        subOpen(frmCardPrint)
    End Sub

    ''' <summary>
    ''' Starts the Card designer from the program folder.
    ''' </summary>
    Private Sub tsbCardDesign_Click(sender As Object, e As EventArgs) Handles tsbCardDesign.Click
        Try
            Process.Start(New ProcessStartInfo(Path.Combine(My.Application.Info.DirectoryPath, "Card designer.exe")) With {.WorkingDirectory = My.Application.Info.DirectoryPath})
        Catch ex As Exception
            MsgBox("Error in " & MethodBase.GetCurrentMethod().Name & ", Exception:  ," & ex.Message)
        End Try
    End Sub

    Private Sub tsbUSB_Click(sender As Object, e As EventArgs) Handles tsbUSB.Click
        subOpen(frmUSBLock)
    End Sub

    Private Sub tsbReports_Click(sender As Object, e As EventArgs) Handles tsbReports.Click
        subOpen(frmReports)
    End Sub

    Private Sub tsbOperators_Click(sender As Object, e As EventArgs) Handles tsbOperators.Click
        subOpen(frmOperators)
    End Sub

    Private Sub tsbTokens_Click(sender As Object, e As EventArgs) Handles tsbTokens.Click
        subOpen(frmTokens)
    End Sub

    Private Sub tsbHolidays_Click(sender As Object, e As EventArgs) Handles tsbHolidays.Click
        subOpen(frmHolidays)
    End Sub

    Private Sub tsbDB_Click(sender As Object, e As EventArgs) Handles tsbDB.Click
        subOpen(frmDatabase)
    End Sub

    Private Sub RepositoryConfiguration_Click(sender As Object, e As EventArgs) Handles RepositoryConfiguration.Click
        subOpen(frmRepositoryOptions)
    End Sub

    Private Sub Upload1_Click(sender As Object, e As EventArgs) Handles Upload1.Click
        subOpen(frmUpload)
    End Sub

    Private Sub Download1_Click(sender As Object, e As EventArgs) Handles Download1.Click
        subOpen(frmDownload)
    End Sub

    Private Sub RestorePreviousVersion_Click(sender As Object, e As EventArgs) Handles RestorePreviousVersion.Click
        subOpen(frmRestore)
    End Sub

    Private Sub tsbChangePass_Click(sender As Object, e As EventArgs) Handles tsbChangePass.Click
        subOpen(frmChangeSitePass)
    End Sub

    Private Sub FirmwareUpgrade_Click(sender As Object, e As EventArgs) Handles FirmwareUpgrade.Click
        subOpen(frmPROX_USB_X)
    End Sub

    Private Sub tsbOptions_Click(sender As Object, e As EventArgs) Handles tsbOptions.Click
        subOpen(frmOptions)
    End Sub

    ''' <summary>
    ''' The language items stand in the order of Languages; the chosen code is kept for the next
    ''' start, which reads it in MyApplication Startup.
    ''' </summary>
    Private Sub tsbLanguageItem_Click(sender As Object, e As EventArgs) Handles tsbEnglish.Click, tsbItalian.Click, tsbEspanol.Click, tsbNederland.Click, tsbFrench.Click, tsbGerman.Click, tsbPortuges.Click, tsbCzech.Click
        Dim item As ToolStripMenuItem = CType(sender, ToolStripMenuItem)
        My.Settings.Language = Languages(tsbLanguage.DropDownItems.IndexOf(item)).Value
        subSaveSettings()
        For Each it As ToolStripMenuItem In tsbLanguage.DropDownItems
            it.Checked = (it Is item)
        Next
        MsgBox(My.Resources.msgRestartSoftware)
    End Sub

    Private Sub ChecksoftwareUpdate_Click(sender As Object, e As EventArgs) Handles ChecksoftwareUpdate.Click
        subOpen(frmUpdate)
    End Sub

    Private Sub tsbAbout_Click(sender As Object, e As EventArgs) Handles tsbAbout.Click
        subOpen(frmAbout)
    End Sub

    Private Sub tsbExit_Click(sender As Object, e As EventArgs) Handles tsbExit.Click
        Me.Close()
    End Sub

End Class
