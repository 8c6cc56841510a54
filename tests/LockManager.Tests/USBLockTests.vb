Imports LockManager

''' <summary>
''' Each job of the USB lock screen (frmUSBLock), pressed through its own buttons against the lock's
''' stand-in, which keeps its memory in USBLock.txt in the program folder. Message boxes and dialogs
''' are answered by a timer: Yes, except No to the print and firmware questions.
''' </summary>
Public Class USBLockTests
    Implements IDisposable

    Private ReadOnly folder As String = AppDomain.CurrentDomain.BaseDirectory
    Private ReadOnly seen As New List(Of String)
    Private WithEvents tmrAnswer As New Timer With {.Interval = 50}
    ''' <summary>
    ''' Open replaces this screen, so a test can make it load the database again.
    ''' </summary>
    Private frm As frmUSBLock

    Public Sub New()
        ' Clearing the memory file and the unplugged marker gives each test a new, plugged-in
        ' lock; File.Delete does nothing when a file is missing.
        File.Delete(Path.Combine(folder, "USBLock.txt"))
        File.Delete(Path.Combine(folder, "USBLock.unplugged"))
        File.Copy(Path.Combine(folder, "Blank Database", "AccessLock.accdb"), Path.Combine(folder, "Database", "USBLockTests.accdb"), True)
        g_SiteName = "USBLockTests"
        ConnectionStringAccess(g_SiteName)
        Global.LockManager.My.MyApplication.subLoadTexts()
        Exec("INSERT INTO USERS (REDBR, NAME, ACTIVE) VALUES (?, ?, ?)", 1, "Anna", True)
        ' Card 4660, type 22, belongs to Anna (user 1) and is valid for 30 days; the blacklist and
        ' event tests use it.
        Exec("INSERT INTO CARD (CARDID, TYPE, [USER], ISSUEDATE, VALIDFROM, VALIDTO) VALUES (?, ?, ?, ?, ?, ?)", 4660, 22, 1, Now, Now, Now.AddDays(30))
        tmrAnswer.Start()
        ' The screen is opened after seeding, so it lists the card.
        Open()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        tmrAnswer.Stop()
        For Each f In Application.OpenForms.Cast(Of Form).ToList
            f.Close()
        Next
        ' The marker is removed so a later test does not start unplugged.
        File.Delete(Path.Combine(folder, "USBLock.unplugged"))
    End Sub

    Private Sub tmrAnswer_Tick(sender As Object, e As EventArgs) Handles tmrAnswer.Tick
        For Each f In Application.OpenForms.Cast(Of Form).Where(Function(x) x.Modal).ToList
            Dim fld = f.GetType.GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            ' A message box is recorded by its text and any other modal form by its type name,
            ' such as frmFirmwareWarning.
            seen.Add(If(fld Is Nothing, f.GetType.Name, CStr(fld.GetValue(f))))
            ' The questions are matched by the form's caption.
            Dim no As Boolean = f.Text = "Print?" OrElse f.Text = Global.LockManager.My.Resources.ThisActionWillReset
            f.DialogResult = If(no, DialogResult.No, DialogResult.Yes)
        Next
    End Sub

    ''' <summary>
    ''' Does the same as ReportTests' Exec, without returning a result.
    ''' </summary>
    Private Shared Sub Exec(ByVal sql As String, ByVal ParamArray values() As Object)
        cmd.CommandText = sql
        cmd.Parameters.Clear()
        For Each v In values
            cmd.Parameters.AddWithValue("?", v)
        Next
        con.Open()
        Try
            cmd.ExecuteNonQuery()
        Finally
            cmd.Parameters.Clear()
            con.Close()
        End Try
    End Sub

    Private Sub Open()
        ' The null-conditional skips the close on the first call; after that the old screen is
        ' closed so only one is open.
        frm?.Close()
        frm = New frmUSBLock
        frm.Show()
        Application.DoEvents()
    End Sub

    Private Sub Press(ByVal btn As Button)
        btn.PerformClick()
        Application.DoEvents()
    End Sub

    ''' <summary>Connects to the new lock and initialises it as lock 3.</summary>
    Private Sub InitLock3()
        Press(frm.btnConnect)
        frm.cboLock.SelectedValue = 3
        Press(frm.btnInit)
    End Sub

    ''' <summary>The Blacklist tab with its first card chosen.</summary>
    Private Sub BlacklistTab()
        frm.tabMain.SelectedTab = frm.tabBlacklist
        Application.DoEvents()
        ' Sets the current cell so that adding and removing act on card 4660.
        frm.dgvCards.CurrentCell = frm.dgvCards.Rows(0).Cells(0)
    End Sub

    Private Function BlacklistOnLock() As String()
        Press(frm.btnGetBL)
        ' Loads the lock's blacklist into the grid and returns its card IDs as text.
        Return frm.dgvBLEvents.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells("colCard_ID").Value.ToString).ToArray
    End Function

    Private Function Row(ByVal sql As String) As DataRow
        cmd.CommandText = sql
        ' FillTable loads the query into tblTEMP; Row returns its first row and throws when the
        ' table is empty.
        FillTable("TEMP")
        Return tblTEMP.Rows(0)
    End Function

    <Fact>
    Public Sub InitThenConnectShowsTheLockItsConfigurationAndBattery()
        Press(frm.btnConnect)
        Assert.Equal(Global.LockManager.My.Resources.lblUnknown, frm.lblLockName.Text)
        frm.cboLock.SelectedValue = 3
        Press(frm.btnInit)
        Assert.Equal("Lock 3", frm.lblLockName.Text)
        Assert.Equal("3.12", frm.lblFWVer.Text)
        Assert.Equal("3 sec", frm.txtLTO.Text)
        Assert.Equal("5.99 V", frm.lblBattery.Text)
    End Sub

    <Fact>
    Public Sub GetEventsPutsTheLocksEventsInTheEventLog()
        InitLock3()
        ' Appends an event with a time, card 4660, type 22 and event 1, separated by semicolons.
        File.AppendAllText(Path.Combine(folder, "USBLock.txt"), "Event=2026-12-14 18:05:10;4660;22;1" & vbNewLine)
        Press(frm.btnGetEvents)
        Dim r = Row("SELECT CardID, PubRoomID, EventID FROM EVENTLOG")
        ' The lock's ID, 3, is stored as PubRoomID.
        Assert.Equal({4660L, 3L, 1L}, r.ItemArray.Select(Function(x) CLng(x)).ToArray)
    End Sub

    <Fact>
    Public Sub BlacklistAddGetRemoveAndRemoveAll()
        InitLock3()
        BlacklistTab()
        Press(frm.btnAddBL)
        Assert.Equal({"4660"}, BlacklistOnLock())
        ' Adding a card also flags it as blacklisted in the database.
        Assert.True(CBool(Row("SELECT blacklisted FROM CARD")(0)))
        Press(frm.btnRemoveBL)
        Assert.Empty(BlacklistOnLock())
        Press(frm.btnAddBL)
        ' The card is added again so that remove-all has something to remove.
        Press(frm.btnRemoveAllBL)
        Assert.Empty(BlacklistOnLock())
    End Sub

    <Fact>
    Public Sub PrintBlacklistEventsShowsTheLocksBlacklist()
        InitLock3()
        BlacklistTab()
        Press(frm.btnAddBL)
        ' Fills the grid first, because the print job reads its rows.
        BlacklistOnLock()
        Press(frm.btnPrintBLEvents)
        Assert.True(Application.OpenForms.OfType(Of frmPrint).Any)
        Assert.Equal("4660", rpt.DataSource.Tables(0).Rows(0)("colCard_ID").ToString)
    End Sub

    <Fact>
    Public Sub UploadBlacklistSendsTheBlacklistedCards()
        Exec("UPDATE CARD SET blacklisted = ?, blacklistedUntil = ?", True, Now.AddDays(5))
        ' Reopening makes the screen read the card now flagged as blacklisted, until five days
        ' ahead.
        Open()
        InitLock3()
        BlacklistTab()
        Press(frm.btnUploadBL)
        Assert.Equal({"4660"}, BlacklistOnLock())
    End Sub

    <Fact>
    Public Sub UploadConfigChangesWhatTheLockReturns()
        InitLock3()
        Exec("UPDATE LOCKS SET LockRelay = ? WHERE LOCKID = ?", 7, 3)
        ' Reopening makes the screen read lock 3's new LockRelay of 7.
        Open()
        Press(frm.btnConnect)
        Press(frm.btnUploadConfig)
        Press(frm.btnConnect)
        Assert.Equal("7 sec", frm.txtLTO.Text)
    End Sub

    <Fact>
    Public Sub SetTimeThenGetTimeShowsThePcsDate()
        InitLock3()
        Dim memory = Path.Combine(folder, "USBLock.txt")
        ' A clock offset of -864000 seconds is ten days back (864000 / 86400 = 10).
        File.WriteAllLines(memory, File.ReadAllLines(memory).Select(Function(l) If(l.StartsWith("Clock="), "Clock=-864000", l)))
        Press(frm.btnGetDateTime)
        ' The date is compared as day/month/two-digit year in the invariant culture.
        Assert.Contains(Now.AddDays(-10).ToString("dd/MM/yy", Globalization.CultureInfo.InvariantCulture), frm.txtLock.Text)
        Press(frm.btnSetDateTime)
        Press(frm.btnGetDateTime)
        Assert.Contains(Now.ToString("dd/MM/yy", Globalization.CultureInfo.InvariantCulture), frm.txtLock.Text)
    End Sub

    <Fact>
    Public Sub ClearReaderLeavesAnUnknownLock()
        InitLock3()
        ' Pressing Init on a lock that is already initialised clears it.
        Press(frm.btnInit)
        Assert.Contains(Global.LockManager.My.Resources.msgReaderCleared, seen)
        Assert.Equal(Global.LockManager.My.Resources.lblUnknown, frm.lblLockName.Text)
    End Sub

    <Fact>
    Public Sub FirmwareNoticeAndWarningAreShown()
        Press(frm.btnFirmwareInfo)
        ' Firmware info shows only the warning form and no message box.
        Assert.Equal({"frmFirmwareWarning"}, seen.ToArray)
        ' Turns the warning back on so that connecting shows it again.
        Global.LockManager.My.Settings.ShowFWWarning_102 = True
        Press(frm.btnConnect)
        Press(frm.btnFirmwareUpdate)
        Assert.Equal({"frmFirmwareWarning", "frmFirmwareWarning", Global.LockManager.My.Resources.ChangeFWQuestion}, seen.ToArray)
    End Sub

    <Fact>
    Public Sub NoLockPluggedInIsRefused()
        InitLock3()
        ' Clears the list so that only the messages from the unplugged attempt remain.
        seen.Clear()
        File.WriteAllText(Path.Combine(folder, "USBLock.unplugged"), "")
        Press(frm.btnGetEvents)
        Assert.Equal({Global.LockManager.My.Resources.msgLockNotFound}, seen.ToArray)
        Open()
        ' Reopened with no lock plugged in, the screen disables Connect.
        Assert.False(frm.btnConnect.Enabled)
    End Sub

End Class
