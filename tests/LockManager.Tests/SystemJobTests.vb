Imports LockManager
Imports Ionic.Zip

''' <summary>
''' The system jobs: database backup, compaction and restore, the repository, options and settings,
''' the site password, the update check and the about screen, driven through their forms' own
''' buttons on a new site. A timer answers what opens modally: a message box is noted and answered
''' Yes, a file or folder dialog gets the next answer of the queue and OK, any other screen the next
''' action of its queue.
''' </summary>
Public Class SystemJobTests
    Implements IDisposable

    Private Const Site As String = "SystemJobTests"
    Private ReadOnly folder As String = AppDomain.CurrentDomain.BaseDirectory
    ''' <summary>
    ''' Holds the text of each message box the timer answered, in order; the asserts search it for
    ''' resource texts.
    ''' </summary>
    Private ReadOnly seen As New List(Of String)
    ''' <summary>
    ''' Holds one answer per file or folder dialog, used in the order the dialogs open; a dialog
    ''' that opens when the queue is empty stays open.
    ''' </summary>
    Private ReadOnly dialogAnswers As New Queue(Of Action(Of CommonDialog))
    ''' <summary>
    ''' Holds one action per other modal screen, such as the restore list, an input box or the about
    ''' screen, taken in order.
    ''' </summary>
    Private ReadOnly onModal As New Queue(Of Action(Of Form))
    ''' <summary>
    ''' A Windows Forms timer ticks on the UI thread, so it also runs inside a modal loop or
    ''' DoEvents and can reach the forms a button click is blocked on.
    ''' </summary>
    Private WithEvents tmrAnswer As New Timer With {.Interval = 50}

    Public Sub New()
        File.Copy(Path.Combine(folder, "Blank Database", "AccessLock.accdb"), Path.Combine(folder, "Database", Site & ".accdb"), True)
        g_SiteName = Site
        ' Loads the site, the OEM values (the update test reads its URL) and the texts that the
        ' forms read when they load.
        subLoadSite(g_SiteName)
        ReadOEM()
        Global.LockManager.My.MyApplication.subLoadTexts()
        intOperator = 1
        strPassword = "admin"
        ' The timer is started last, once the globals are in place.
        tmrAnswer.Start()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The timer is stopped first, so no tick answers forms while they are being closed.
        tmrAnswer.Stop()
        For Each f In Application.OpenForms.Cast(Of Form).ToList
            f.Close()
        Next
    End Sub

    Private Sub tmrAnswer_Tick(sender As Object, e As EventArgs) Handles tmrAnswer.Tick
        For Each f In Application.OpenForms.Cast(Of Form).Where(Function(x) x.Modal).ToList
            If f.GetType.Name = "MessageBoxForm" Then
                ' The message box form's type is not public, so it is matched by name and its text
                ' is read through its private field.
                seen.Add(CStr(f.GetType.GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f)))
                f.DialogResult = DialogResult.Yes
            ElseIf f.GetType.Name = "DialogForm" AndAlso dialogAnswers.Count > 0 Then
                ' The dialog form keeps its CommonDialog in a private field; the first field of
                ' that type is taken and passed to the queued answer.
                Dim owner = f.GetType.GetFields(Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).First(Function(x) GetType(CommonDialog).IsAssignableFrom(x.FieldType)).GetValue(f)
                dialogAnswers.Dequeue()(CType(owner, CommonDialog))
                If TypeOf owner Is FileDialog Then
                    ' A file dialog takes its name as typed and its Open button.
                    Dim field = Function(n As String) GetType(FileDialog).GetField(n, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(owner)
                    CType(field("fileNameComboBox"), ComboBox).Text = CType(owner, FileDialog).FileName
                    ' The button is clicked, rather than DialogResult being set, so the dialog
                    ' accepts the typed name in its own way.
                    CType(field("openSaveButton"), Button).PerformClick()
                Else
                    ' A folder dialog only needs OK, because the queued answer has already set
                    ' SelectedPath.
                    f.DialogResult = DialogResult.OK
                End If
            ElseIf f.GetType.Name <> "DialogForm" AndAlso onModal.Count > 0 Then
                ' Run after the tick, so that the timer goes on answering message boxes meanwhile.
                f.BeginInvoke(onModal.Dequeue(), f)
            End If
        Next
    End Sub

    ''' <summary>Types the text into an input box and presses its OK button.</summary>
    Private Shared Sub Answer(ByVal box As Form, ByVal text As String)
        ' Searches the top-level controls and their direct children, one level deep, so a text box
        ' or button inside a panel is still found.
        Dim controls = box.Controls.Cast(Of Control).SelectMany(Function(c) c.Controls.Cast(Of Control).Concat({c}))
        controls.OfType(Of TextBox).First.Text = text
        controls.OfType(Of Button).First(Function(b) b.Text = "OK").PerformClick()
    End Sub

    Private Shared Sub Press(ByVal frm As Form, ByVal btn As Button)
        ' The form is shown first so that its Load handling has run before the click.
        If Not frm.Visible Then frm.Show()
        Application.DoEvents()
        btn.PerformClick()
        ' The second DoEvents runs the work the click queued, such as BeginInvoke answers and
        ' timer ticks, before the caller asserts.
        Application.DoEvents()
    End Sub

    Private Shared Sub ClickCell(ByVal grid As DataGridView, ByVal col As Integer, ByVal row As Integer)
        ' OnCellClick is protected, so it is invoked by reflection; it raises CellClick as a mouse
        ' click on that cell would.
        GetType(DataGridView).GetMethod("OnCellClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(grid, {New DataGridViewCellEventArgs(col, row)})
        Application.DoEvents()
    End Sub

    Private Shared Function RowOf(ByVal grid As DataGridView, ByVal text As String) As Integer
        ' Matches the first column's text; First throws if no row matches, which fails the test.
        Return grid.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells(0).Value) = text).Index
    End Function

    ''' <summary>
    ''' Saves the value through the options screen, so a later restore can be detected by the sector
    ''' coming back to an older value.
    ''' </summary>
    Private Shared Sub SetCardSector(ByVal value As Integer)
        Dim f As New frmOptions
        f.Show()
        f.nudCardSector.Value = value
        Press(f, f.btnSave)
        f.Close()
    End Sub

    ''' <summary>The card sector the site's database holds, read as the login reads it.</summary>
    Private Shared Function CardSector() As Byte
        ' Reconnecting reloads the site's values into g_byteCardSector, so the result reflects the
        ' file on disk.
        ConnectionStringAccess(g_SiteName)
        Return g_byteCardSector
    End Function

    <Fact>
    Public Sub DatabaseBackedUpCompactedAndRestored()
        Dim target = Path.Combine(folder, "SystemJobBackup")
        ' The backup lands in a subfolder of the chosen folder that ends with today's date as
        ' zero-padded year_month_day.
        Dim dated = Path.Combine(target, "CALRENO MS Backup " & Now.ToString("yyyy_MM_dd"))
        Dim siteFile = Path.Combine(folder, "Database", Site & ".accdb")
        Dim db As New frmDatabase
        dialogAnswers.Enqueue(Sub(d) CType(d, FolderBrowserDialog).SelectedPath = target)
        Press(db, db.btnBackup)
        Assert.Contains(Global.LockManager.My.Resources.msgBackupCreated, seen)
        Assert.True(File.Exists(Path.Combine(dated, Site & ".accdb")))

        ' The backup was taken from the fresh copy, which holds sector 1; sector 7 now marks the
        ' live file, so compacting must keep it.
        SetCardSector(7)
        dialogAnswers.Enqueue(Sub(d) CType(d, OpenFileDialog).FileName = siteFile)
        ' The compact job opens two file dialogs, and both are answered with the live site file.
        dialogAnswers.Enqueue(Sub(d) CType(d, OpenFileDialog).FileName = siteFile)
        Press(db, db.btnCompact)
        Assert.Contains(Global.LockManager.My.Resources.msgCompactDB, seen)
        ' Compacting works through a .temp file beside the site file, which must be gone
        ' afterwards.
        Assert.False(File.Exists(siteFile & ".temp"))
        Assert.Equal(7, CardSector)

        ' A backup folder of today's in the chosen folder is not the program's own.
        Dim ownBackup = Path.Combine(folder, "Database", "Backup", "System created backup")
        If Directory.Exists(ownBackup) Then Directory.Delete(ownBackup, True)
        ' This folder's date is joined without zero padding, so month 3 is written as 3 and not
        ' 03, unlike the padded dated folder above.
        Directory.CreateDirectory(Path.Combine(dated, "Backup", "System created backup", Now.Year & "_" & Now.Month & "_" & Now.Day))
        dialogAnswers.Enqueue(Sub(d) CType(d, FolderBrowserDialog).SelectedPath = dated)
        ' Ticks the site's row and presses OK; it runs through BeginInvoke, so the timer still
        ' answers the confirmation boxes meanwhile.
        onModal.Enqueue(Sub(f)
                            Dim r = CType(f, frmRestoreDB)
                            r.dgvRestore.Rows(RowOf(r.dgvRestore, Site)).Cells("colSelect").Value = True
                            r.btnOk.PerformClick()
                        End Sub)
        Press(db, db.btnRestoreDB)
        Assert.Contains(Global.LockManager.My.Resources.msgFilesRestored, seen)
        ' Restoring the backup taken before sector 7 was saved brings the sector back to 1.
        Assert.Equal(1, CardSector)
        ' The restore first copies the live file into the program's own backup folder, under
        ' today's unpadded date.
        Assert.True(File.Exists(Path.Combine(folder, "Database", "Backup", "System created backup", Now.Year & "_" & Now.Month & "_" & Now.Day, Site & ".accdb")))

        ' The live Database folder, as the dialog gives it, is refused (were it offered, the restore
        ' screen is closed unanswered).
        dialogAnswers.Enqueue(Sub(d) CType(d, FolderBrowserDialog).SelectedPath = Path.Combine(folder, "Database"))
        onModal.Enqueue(Sub(f) f.Close())
        Press(db, db.btnRestoreDB)
        ' The refusal must be the last message box shown.
        Assert.Equal(Global.LockManager.My.Resources.msgDefaultDBLocation, seen.Last)
    End Sub

    <Fact>
    Public Sub SitesUploadedAsProtectedZipsDownloadedAndRestored()
        Dim repo = Path.Combine(folder, "SystemJobRepository")
        Directory.CreateDirectory(repo)
        Dim opt As New frmRepositoryOptions
        ' The live Database folder is ignored: the label keeps its folder.
        Dim before = opt.lblFolder.Text
        dialogAnswers.Enqueue(Sub(d) CType(d, FolderBrowserDialog).SelectedPath = Path.Combine(folder, "Database"))
        Press(opt, opt.btnFolder)
        Assert.Equal(before, opt.lblFolder.Text)
        dialogAnswers.Enqueue(Sub(d) CType(d, FolderBrowserDialog).SelectedPath = repo)
        Press(opt, opt.btnFolder)
        opt.txtZIPPassword.Text = "s3cret"
        ' Saving stores the folder and the ZIP password in SyncOptions, which the upload and
        ' download screens read.
        Press(opt, opt.btnSave)
        Assert.Equal(repo, SyncOptions.Folder)
        Assert.Equal("s3cret", SyncOptions.ZIPPassword)

        Dim up As New frmUpload
        up.Show()
        ' Clicking the commit cell of the site's row starts the upload.
        ClickCell(up.dgvSites, up.colCommit.Index, RowOf(up.dgvSites, Site))
        Assert.Contains(Global.LockManager.My.Resources.DatabaseUploadedText, seen)
        ' The repository holds one ZIP named after the site, with the database as its first entry.
        Using zip = ZipFile.Read(Path.Combine(repo, Site & ".zip"))
            Assert.Equal(Site & ".accdb", zip(0).FileName)
            ' Because a ZIP password was set, the entry is AES-256 encrypted.
            Assert.Equal(EncryptionAlgorithm.WinZipAes256, zip(0).Encryption)
        End Using

        ' Sector 5 is saved after the upload, so the download shows the uploaded 1, and the copy
        ' kept before the download holds 5.
        SetCardSector(5)
        Dim down As New frmDownload
        down.Show()
        ClickCell(down.dgvSites, down.colUpdate.Index, RowOf(down.dgvSites, Site))
        Assert.Contains(Global.LockManager.My.Resources.DatabaseUpdatedText, seen)
        Assert.Equal(1, CardSector)
        ' The download keeps the replaced file in RepositoryBackup, under the site name followed
        ' by a space and a suffix.
        Assert.NotEmpty(Directory.GetFiles(Path.Combine(folder, "Database", "RepositoryBackup"), Site & " *.accdb"))

        Dim rest As New frmRestore
        rest.Show()
        rest.comboSites.SelectedItem = Site
        ' The copies are sorted by their first column's text and the last one is taken as the
        ' newest, which holds when that text sorts in time order.
        Dim newest = rest.dgvCopies.Rows.Cast(Of DataGridViewRow).OrderBy(Function(r) CStr(r.Cells(0).Value)).Last.Index
        ClickCell(rest.dgvCopies, rest.colRestore.Index, newest)
        Assert.Contains(Global.LockManager.My.Resources.RestoreDoneText, seen)
        ' The newest copy is the one kept before the download, so restoring it gives 5.
        Assert.Equal(5, CardSector)
    End Sub

    <Fact>
    Public Sub OptionsAndSettingsKeptForTheNextStart()
        SetCardSector(6)
        Assert.Contains(Global.LockManager.My.Resources.msgSettingsSaved, seen)
        Assert.Equal(6, CardSector)

        Dim main As New frmMain
        main.Show()
        main.tsbGerman.PerformClick()
        ' Reload rereads the stored settings, so the check shows the language was saved and not
        ' only set in memory.
        Global.LockManager.My.Settings.Reload()
        Assert.Equal("de", Global.LockManager.My.Settings.Language)
        ' Switches back to English so the stored language does not carry into later runs.
        main.tsbEnglish.PerformClick()

        Global.LockManager.My.Settings.LastSiteOpen = ""
        Global.LockManager.My.Settings.ShowFWWarning_104 = True
        gstrDefaultCardPrinter = ""
        ' Clears the three values and saves them, so each one must be written again by the screens
        ' below.
        subSaveSettings()
        Dim login As New frmLogin
        login.Show()
        login.cboSite.SelectedItem = Site
        ' Closing warning 104 must turn ShowFWWarning_104 off; it is shown modeless, so the timer
        ' does not touch it.
        Dim warning As New frmFirmwareWarning(104)
        warning.Show()
        warning.Close()
        Dim print As New frmCardPrint
        print.Show()
        ' Takes the first listed printer, which needs at least one printer installed.
        Dim printer = CStr(print.tscomboPrinters.Items(0))
        print.tscomboPrinters.SelectedIndex = 0
        Global.LockManager.My.Settings.Reload()
        ' subGetSettings reloads gstrDefaultCardPrinter from the saved settings.
        subGetSettings()
        Assert.Equal(Site, Global.LockManager.My.Settings.LastSiteOpen)
        Assert.False(Global.LockManager.My.Settings.ShowFWWarning_104)
        Assert.Equal(printer, gstrDefaultCardPrinter)
        Global.LockManager.My.Settings.ShowFWWarning_104 = True
        ' Turns the warning back on and saves it, so later runs see it again.
        subSaveSettings()
    End Sub

    ' With the right operator password both buttons end in Application.Restart and End, which would
    ' end the test run itself; those paths are run in the program.
    <Fact>
    Public Sub SitePasswordKeptWhenTheOperatorPasswordIsWrong()
        Dim before = tblSistem.Select("Parameter = 'AccessPass'").First.Item("Value1")
        Dim f As New frmChangeSitePass
        ' Each button asks for the operator password in an input box, which gets a wrong answer.
        onModal.Enqueue(Sub(box) Answer(box, "wrong"))
        Press(f, f.btnCreatePass)
        onModal.Enqueue(Sub(box) Answer(box, "wrong"))
        Press(f, f.btnRevert)
        Assert.Equal(2, seen.FindAll(Function(s) s = Global.LockManager.My.Resources.msgWrongPass).Count)
        ConnectionStringAccess(g_SiteName)
        ' Reconnecting reloads tblSistem from the file, so the stored site password is compared,
        ' not the one in memory.
        Assert.Equal(before, tblSistem.Select("Parameter = 'AccessPass'").First.Item("Value1"))
    End Sub

    <Fact>
    Public Sub UpdateCheckTellsANewerVersionTheSameOneAndAFailure()
        Assert.StartsWith("file://", OEM.UpdateURL)
        Dim updateFile = Path.Combine(folder, "SystemJobUpdate.txt")
        ' The check reads a local file, so the URL is pointed at a file that this test writes.
        OEM.UpdateURL = New Uri(updateFile).AbsoluteUri
        Dim version = Global.LockManager.My.Application.Info.Version
        ' The version follows "<Version>" and the history lines sit between "<History>" and
        ' "<History end>"; a major version one higher is newer, so a 2.x program is offered
        ' 3.0.0.0.
        File.WriteAllText(updateFile, "<Version>" & vbLf & (version.Major + 1) & ".0.0.0" & vbLf & "<History>" & vbLf & "Faster cards" & vbLf & "New locks" & vbLf & "<History end>" & vbLf)
        Dim f As New frmUpdate
        f.Show()
        Application.DoEvents()
        Assert.Contains(Global.LockManager.My.Resources.NewVersionAvailable, seen)
        ' The history lines come back joined with CRLF, each one ending with it.
        Assert.Equal("Faster cards" & vbCrLf & "New locks" & vbCrLf, f.TextBoxUpdteDetails.Text)
        File.WriteAllText(updateFile, "<Version>" & vbLf & version.ToString & vbLf)
        Press(f, f.btnCheck)
        Assert.Equal(Global.LockManager.My.Resources.NoUpdateAvailable, f.TextBoxUpdteDetails.Text)
        ' With the file gone the read fails, which shows FailToGetUpdate.
        File.Delete(updateFile)
        Press(f, f.btnCheck)
        Assert.Equal(Global.LockManager.My.Resources.FailToGetUpdate, f.TextBoxUpdteDetails.Text)
    End Sub

    <Fact>
    Public Sub AboutShowsTheNamesAndVersionFromInfoTxt()
        Dim main As New frmMain
        main.Show()
        Dim texts As New List(Of String)
        onModal.Enqueue(Sub(f)
                            Dim a = CType(f, frmAbout)
                            ' The texts are read inside the action, because btnExit closes the
                            ' form.
                            texts.AddRange({a.lblAppInfo.Text, a.lblCompany.Text, a.lblWeb.Text, CStr(a.PictureBox1.Image IsNot Nothing)})
                            a.btnExit.PerformClick()
                        End Sub)
        main.tsbAbout.PerformClick()
        Dim info = File.ReadAllLines(Path.Combine(folder, "Info.txt"))
        ' The app label is Info.txt's third line followed by the version, the company label its
        ' second line and the web label its fourth.
        Assert.Equal({info(2) & " " & Global.LockManager.My.Application.Info.Version.ToString, info(1), info(3), "True"}, texts)
    End Sub

End Class
