Imports LockManager

''' <summary>
''' The main window (frmMain) and what the program's start reads: Info.txt (ReadOEM), the automatic
''' actions and weekday names (subLoadTexts). Dialogs and message boxes are closed by a timer, which
''' notes what opened.
''' </summary>
Public Class MainWindowTests
    Implements IDisposable

    ''' <summary>
    ''' Test output directory, holding the blank database and the per-class database.
    ''' </summary>
    Private ReadOnly folder As String = AppDomain.CurrentDomain.BaseDirectory
    ''' <summary>
    ''' Type names of the modal forms the timer closed; tests check that a given screen opened.
    ''' </summary>
    Private ReadOnly seen As New List(Of String)
    Private WithEvents tmrAnswer As New Timer With {.Interval = 50}
    ''' <summary>
    ''' The main window built in the constructor and shared by this instance's tests.
    ''' </summary>
    Private ReadOnly frm As frmMain

    Public Sub New()
        ' Each test instance starts from a fresh copy of the blank database.
        File.Copy(Path.Combine(folder, "Blank Database", "AccessLock.accdb"), Path.Combine(folder, "Database", "MainWindowTests.accdb"), True)
        g_SiteName = "MainWindowTests"
        ConnectionStringAccess(g_SiteName)
        ReadOEM()
        ' Set before the main window is built.
        SyncOptions.Folder = folder
        Global.LockManager.My.MyApplication.subLoadTexts()
        tmrAnswer.Start()
        ' Built after the timer starts, so any dialog opened while it is shown is answered.
        frm = New frmMain
        frm.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        tmrAnswer.Stop()
        For Each f In Application.OpenForms.Cast(Of Form).ToList
            f.Close()
        Next
    End Sub

    Private Sub tmrAnswer_Tick(sender As Object, e As EventArgs) Handles tmrAnswer.Tick
        ' No record of answered forms here: each tick cancels every modal form still open. A slow
        ' one can be noted twice, which Contains tolerates.
        For Each f In Application.OpenForms.Cast(Of Form).Where(Function(x) x.Modal).ToList
            seen.Add(f.GetType.Name)
            f.DialogResult = DialogResult.Cancel
        Next
    End Sub

    <Fact>
    Public Sub EachItemOpensTheScreenOfItsName()
        ' Each item paired with the type name of the screen it should open. That screen must open
        ' modally, or the timer never records it.
        Dim items As New List(Of KeyValuePair(Of ToolStripItem, String)) From {
            New KeyValuePair(Of ToolStripItem, String)(frm.tsbSites, "frmSite"),
            New KeyValuePair(Of ToolStripItem, String)(frm.tsbLocks, "frmLocks"),
            New KeyValuePair(Of ToolStripItem, String)(frm.tsbAL, "frmAccessLevels"),
            New KeyValuePair(Of ToolStripItem, String)(frm.tsbDepartments, "frmDepartments"),
            New KeyValuePair(Of ToolStripItem, String)(frm.ImportUsers, "frmImportUsers"),
            New KeyValuePair(Of ToolStripItem, String)(frm.tsbBlacklist, "frmBlacklistCard"),
            New KeyValuePair(Of ToolStripItem, String)(frm.tsbClockCard, "frmClockCard"),
            New KeyValuePair(Of ToolStripItem, String)(frm.tsbEventCollectCard, "frmEventCollectCard"),
            New KeyValuePair(Of ToolStripItem, String)(frm.tsbReadCard, "frmReadCard"),
            New KeyValuePair(Of ToolStripItem, String)(frm.tsbCardPrint, "frmCardPrint"),
            New KeyValuePair(Of ToolStripItem, String)(frm.tsbUSB, "frmUSBLock"),
            New KeyValuePair(Of ToolStripItem, String)(frm.tsbReports, "frmReports"),
            New KeyValuePair(Of ToolStripItem, String)(frm.tsbOperators, "frmOperators"),
            New KeyValuePair(Of ToolStripItem, String)(frm.tsbTokens, "frmTokens"),
            New KeyValuePair(Of ToolStripItem, String)(frm.tsbHolidays, "frmHolidays"),
            New KeyValuePair(Of ToolStripItem, String)(frm.tsbDB, "frmDatabase"),
            New KeyValuePair(Of ToolStripItem, String)(frm.RepositoryConfiguration, "frmRepositoryOptions"),
            New KeyValuePair(Of ToolStripItem, String)(frm.Upload1, "frmUpload"),
            New KeyValuePair(Of ToolStripItem, String)(frm.Download1, "frmDownload"),
            New KeyValuePair(Of ToolStripItem, String)(frm.RestorePreviousVersion, "frmRestore"),
            New KeyValuePair(Of ToolStripItem, String)(frm.tsbChangePass, "frmChangeSitePass"),
            New KeyValuePair(Of ToolStripItem, String)(frm.FirmwareUpgrade, "frmPROX_USB_X"),
            New KeyValuePair(Of ToolStripItem, String)(frm.tsbOptions, "frmOptions"),
            New KeyValuePair(Of ToolStripItem, String)(frm.ChecksoftwareUpdate, "frmUpdate"),
            New KeyValuePair(Of ToolStripItem, String)(frm.tsbAbout, "frmAbout")}
        ' Users is a split button; PerformButtonClick clicks its button part rather than opening
        ' its drop-down.
        frm.tsbUsers.PerformButtonClick()
        Assert.Contains("frmUsers", seen)
        For Each item In items
            ' PerformClick returns only after the timer has cancelled the dialog, so seen already
            ' holds its name.
            item.Key.PerformClick()
            Assert.Contains(item.Value, seen)
        Next
        ' The status strip shows the current site's name.
        Assert.Equal("MainWindowTests", frm.tsSite.Text)
        frm.tsbExit.PerformClick()
        Assert.True(frm.IsDisposed)
    End Sub

    <Fact>
    Public Sub SitesOpenedByTheLoginWithNoSiteAreMadeAnewForTheMainWindow()
        ' With no site in its list, Login opens Sites; that screen is disposed, so that the main
        ' window's Sites is made anew with the sites as they are then.
        Dim login As New frmLogin
        login.Show()
        ' The default instance is taken before Login, so the check below refers to the form Login
        ' showed.
        Dim sites = Global.LockManager.My.MyProject.Forms.frmSite
        ' Emptying the site list and its text gives Login no site.
        login.cboSite.Items.Clear()
        login.cboSite.Text = ""
        ' The blank database's administrator, whose password is admin.
        login.txtUsername.Text = "admin"
        login.txtPassword.Text = "admin"
        login.btnLogin.PerformClick()
        Assert.Contains("frmSite", seen)
        Assert.True(sites.IsDisposed)
    End Sub

    <Fact>
    Public Sub LanguageItemStoresTheLanguageForTheNextStart()
        frm.tsbGerman.PerformClick()
        ' The choice is stored as a culture code in the settings for the next start.
        Assert.Equal("de", Global.LockManager.My.MySettings.Default.Language)
        Assert.True(frm.tsbGerman.Checked)
        frm.tsbEnglish.PerformClick()
        Assert.Equal("en", Global.LockManager.My.MySettings.Default.Language)
    End Sub

    <Fact>
    Public Sub ReadOEMReadsInfoTxt()
        Assert.Equal("Lock Manager", OEM.SoftwareName)
        Assert.StartsWith("file:///", OEM.UpdateURL)
        ' Info.txt lists a USB reader under key 43.
        Assert.Contains(OEM.USBReaders, Function(r) r.Key = 43)
    End Sub

    <Fact>
    Public Sub StartFillsTheActionsAndWeekdayNames()
        ' Each action code has a different text.
        Assert.Equal(dicAutomaticActions.Count, dicAutomaticActions.Values.Distinct.Count)
        Assert.True(dicAutomaticActions.ContainsKey(0) AndAlso dicAutomaticActions.ContainsKey(170) AndAlso dicAutomaticActions.ContainsKey(204))
        ' &H41 sets bits 0 and 6 (0100 0001), giving Monday and Sunday, so bit 0 is Monday and bit
        ' 6 is Sunday.
        Assert.Equal("Monday, Sunday", modFunkcii.fnWeekdaysStringFromByte(&H41))
    End Sub

    <Fact>
    Public Sub UpdateCheckShowsTheHistoryOfANewerVersion()
        File.WriteAllText(New Uri(OEM.UpdateURL).LocalPath, "<Version>" & vbLf & "99.0.0.0" & vbLf & "<History>" & vbLf & "99.0.0.0 New locks" & vbLf & "<History end>" & vbLf)
        Dim upd As New frmUpdate
        upd.Show()
        ' The check runs as the screen opens, with no button pressed.
        Assert.Contains("99.0.0.0 New locks", upd.TextBoxUpdteDetails.Text)
        ' An older version number makes the next check report that no update is available.
        File.WriteAllText(New Uri(OEM.UpdateURL).LocalPath, "<Version>" & vbLf & "0.0.0.1" & vbLf)
        upd.btnCheck.PerformClick()
        Assert.Equal(Global.LockManager.My.Resources.NoUpdateAvailable, upd.TextBoxUpdteDetails.Text)
    End Sub

End Class
