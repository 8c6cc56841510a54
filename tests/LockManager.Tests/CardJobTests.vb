Imports LockManager

''' <summary>
''' The card jobs, pressed through their forms' own buttons against the desktop reader's stand-in:
''' the card on it is DesktopCard.txt, the attached reader DesktopReader.txt (program folder).
''' Message boxes are answered Yes by a timer, which keeps their texts.
''' </summary>
Public Class CardJobTests
    Implements IDisposable

    ''' <summary>
    ''' The test output folder. It holds the card and reader files, Blank Database, Database and
    ''' Firmware.
    ''' </summary>
    Private ReadOnly folder As String = AppDomain.CurrentDomain.BaseDirectory
    ''' <summary>
    ''' The text of each message box the timer answered, in order. Tests check it with Contains and
    ''' Last.
    ''' </summary>
    Private ReadOnly seen As New List(Of String)
    ''' <summary>
    ''' Ticks only while the UI thread pumps messages, that is, in Application.DoEvents or inside a
    ''' modal dialog's loop. That is how a modal message box or credit dialog opened by a button
    ''' press gets answered.
    ''' </summary>
    Private WithEvents tmrAnswer As New Timer With {.Interval = 50}
    ' The amount the timer types into the credit dialog and saves.
    Private creditAmount As String

    Public Sub New()
        ' Removing the card and reader files means no card or reader setting left by an earlier
        ' test carries into this one.
        File.Delete(Path.Combine(folder, "DesktopCard.txt"))
        File.Delete(Path.Combine(folder, "DesktopReader.txt"))
        File.Copy(Path.Combine(folder, "Blank Database", "AccessLock.accdb"), Path.Combine(folder, "Database", "CardJobTests.accdb"), True)
        g_SiteName = "CardJobTests"
        ConnectionStringAccess(g_SiteName)
        ' Loads the program's texts before any form is created in this test.
        Global.LockManager.My.MyApplication.subLoadTexts()
        intOperator = 1
        USBReader = New DesktopReader.Reader
        PROX_USB_X_Reader = New PROX_USB_X
        ' User 1, Anna, valid to 12/31/2030 and with CREDITENABLED -1, is the row that several
        ' tests issue cards and credit for.
        cmd.CommandText = "INSERT INTO USERS (REDBR,NAME,DEPARTMENT,ACCESSLEVEL,VALIDFROM,VALIDTO,Token,Color,CREDITENABLED) VALUES (1,'Anna',1,1,#1/1/2026#,#12/31/2030#,1,'-1',-1)"
        ExecuteQuery()
        ' The timer is started last, once the database, readers and texts are ready.
        tmrAnswer.Start()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Stopping the timer first keeps a tick from answering dialogs while the forms are being
        ' closed.
        tmrAnswer.Stop()
        For Each f In Application.OpenForms.Cast(Of Form).ToList
            f.Close()
        Next
        ' Deleting the reader file here keeps a reader setting such as 43 or 255 from reaching the
        ' next test. The constructor removes the card file.
        File.Delete(Path.Combine(folder, "DesktopReader.txt"))
    End Sub

    Private Sub tmrAnswer_Tick(sender As Object, e As EventArgs) Handles tmrAnswer.Tick
        ' Answers every open message box with Yes after recording its text, which the test reads
        ' through the private msgbox_text field.
        For Each f In Application.OpenForms.Cast(Of Form).Where(Function(x) x.GetType.Name = "MessageBoxForm").ToList
            seen.Add(CStr(f.GetType.GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f)))
            f.DialogResult = DialogResult.Yes
        Next
        Dim c = Application.OpenForms.OfType(Of frmCredit).FirstOrDefault
        ' The amount is typed only into a modal frmCredit, and only once: clearing creditAmount
        ' before clicking Save keeps a later tick from saving the same amount again.
        If c IsNot Nothing AndAlso c.Modal AndAlso creditAmount IsNot Nothing Then
            c.txtAmount.Text = creditAmount
            creditAmount = Nothing
            c.btnSave.PerformClick()
        End If
    End Sub

    Private Shared Sub Press(ByVal frm As Form, ByVal btn As Button)
        ' Show raises the form's Load before the button is pressed. The DoEvents calls before and
        ' after let the form finish drawing and let the timer answer any dialog the click raised.
        If Not frm.Visible Then frm.Show()
        Application.DoEvents()
        btn.PerformClick()
        Application.DoEvents()
    End Sub

    Private Shared Function UID() As Byte()
        Dim id = DesktopReadersDispatcher.GetCardID()
        ' Takes ID when UIDLength is 32 and IDConverted7to4 otherwise. Block copies four bytes
        ' from the result.
        Return If(id.UIDLength = 32, id.ID, id.IDConverted7to4)
    End Function

    ''' <summary>A block of the card, decrypted with the card's key (12 bytes of first, then the UID).</summary>
    Private Shared Function Block(ByVal sector As Byte, ByVal blk As Byte, ByVal first As Byte()) As Byte()
        ' The key is the first 12 bytes of first followed by the 4 bytes from UID. The block is
        ' read with key argument 13 and must return code 255 before it is decrypted.
        Dim key(15) As Byte
        Array.Copy(first, key, 12)
        Array.Copy(UID(), 0, key, 12, 4)
        Dim r = DesktopReadersDispatcher.ReadMifareClassicBlock(&H60, 13, sector, blk)
        Assert.Equal(255, r.ErrorCode)
        Return fnDecrypt(r.BlockData, key)
    End Function

    Private Shared Function CardType(ByVal id As UInteger) As Integer
        cmd.CommandText = "select * from CARD where cardID = " & id
        FillTable("CARD")
        ' Rows(0) throws when the card ID has no CARD row, so a missing row fails the test here.
        Return CInt(tblCard.Rows(0)("type"))
    End Function

    <Fact>
    Public Sub BlockWrittenAndReadBackOnBothReadersAndWrongKeyRefused()
        Dim data = Enumerable.Range(1, 16).Select(Function(i) CByte(i)).ToArray
        ' The card is formatted with arguments 1, 3 and 13. Afterwards block 2 of sector 1 reads
        ' back with 13, while reading with 3 gives AuthenticationFailed.
        Assert.True(DesktopReadersDispatcher.FormatClassicCard(1, 3, 13))
        Assert.Equal(255, DesktopReadersDispatcher.WriteMifareClassicBlock(&H60, 13, 1, 2, fnEncrypt(data, HEP)))
        Assert.Equal(data, fnDecrypt(DesktopReadersDispatcher.ReadMifareClassicBlock(&H60, 13, 1, 2).BlockData, HEP))
        Dim wrong = DesktopReadersDispatcher.ReadMifareClassicBlock(&H60, 3, 1, 2)
        Assert.Equal("AuthenticationFailed", DesktopReadersDispatcher.GetErrorString(wrong.ErrorCode))
        ' With 43 in the reader file, the same block still reads back with 13, and a write with 3
        ' is refused.
        File.WriteAllText(Path.Combine(folder, "DesktopReader.txt"), "43")
        Assert.Equal(data, fnDecrypt(DesktopReadersDispatcher.ReadMifareClassicBlock(&H60, 13, 1, 2).BlockData, HEP))
        Assert.NotEqual(255, DesktopReadersDispatcher.WriteMifareClassicBlock(&H60, 3, 1, 2, data))
    End Sub

    <Fact>
    Public Sub InitCardAndConfigCardForALock()
        Dim f As New frmLocks
        f.Show()
        ' The current cell and the selection both point to row 1 of the locks grid.
        f.dgvLocks.CurrentCell = f.dgvLocks.Rows(1).Cells(1)
        f.dgvLocks.Rows(1).Selected = True
        Press(f, f.btnInitCard)
        Assert.Contains(Global.LockManager.My.Resources.msgInitCardCreated, seen)
        Assert.Equal(2, Block(1, 1, kluc)(15))
        ' Credit off and backlight as set: nothing left over from the block before.
        Assert.Equal({0, 0}, Block(2, 0, kluc).Skip(4).Take(2).Select(Function(b) CInt(b)))
        Assert.InRange(Block(2, 0, kluc)(8), 0, 1)
        Press(f, f.btnConfigCard)
        Assert.Contains(Global.LockManager.My.Resources.msgConfigCardCreated, seen)
        Assert.Equal({&H55, &H56}, Block(g_byteCardSector, 0, HEP).Skip(3).Take(2).ToArray)
        Assert.Equal(2, Block(g_byteCardSector, 1, HEP)(15))
        ' The config card's row in CARD, looked up by the UID of the card on the reader, must
        ' carry type 85.
        Assert.Equal(85, CardType(BitConverter.ToUInt32(UID, 0)))
    End Sub

    ''' <summary>The card's blacklisted flag in the site database.</summary>
    Private Shared Function Blacklisted(ByVal cardID As UInteger) As Boolean
        cmd.CommandText = "select blacklisted from card where cardID = ?"
        cmd.Parameters.AddWithValue("?", cardID)
        FillTable("TEMP")
        ' Clearing the parameters matters because cmd is shared: a leftover ? parameter would go
        ' with the next command text.
        cmd.Parameters.Clear()
        Return CBool(tblTEMP.Rows(0)(0))
    End Function

    <Fact>
    Public Sub UserCardIssuedThenReplaced()
        cmd.CommandText = "INSERT INTO USERS (REDBR,NAME,DEPARTMENT,ACCESSLEVEL,VALIDFROM,VALIDTO,Token,Color) VALUES (2,'Adam',1,1,#1/1/2026#,#12/31/2099#,1,'-1')"
        ExecuteQuery()
        Dim f As New frmUsers
        f.Show()
        ' Adam's VALIDTO is 12/31/2099 and Anna's 12/31/2030. The blacklisteduntil asserted below
        ' is 12/31/2030, so the row picked here at index 1 must be Anna's.
        f.dgvUsers.CurrentCell = f.dgvUsers("colName", 1)
        Press(f, f.btnCard)
        Assert.Contains(Global.LockManager.My.Resources.msgCardCreated, seen)
        Dim first = BitConverter.ToUInt32(UID, 0)
        Assert.Equal(22, Block(g_byteCardSector, 0, HEP)(4))
        Assert.Equal(first.ToString, f.txtCardID.Text)
        ' With the card file removed, btnReplace writes to a different card. Block 2 of its sector
        ' must then hold the first card's ID, and the first card must be blacklisted.
        File.Delete(Path.Combine(folder, "DesktopCard.txt"))
        Press(f, f.btnReplace)
        Dim second = BitConverter.ToUInt32(UID, 0)
        Assert.Equal(second.ToString, f.txtCardID.Text)
        Assert.Equal(first, BitConverter.ToUInt32(DesktopReadersDispatcher.ReadMifareClassicBlock(&H60, 13, g_byteCardSector, 2).BlockData, 0))
        Assert.True(Blacklisted(first))
        ' Until the end date of its own user, not of the grid's first row.
        cmd.CommandText = "select blacklisteduntil from card where cardID = " & first
        FillTable("TEMP")
        Assert.Equal(#12/31/2030#, CDate(tblTEMP.Rows(0)(0)))
    End Sub

    <Fact>
    Public Sub CreditOnTheCardAndItsHistory()
        ' The default frmUsers and frmCredit instances are used, so the label checks read the very
        ' forms the buttons opened.
        Dim f = Global.LockManager.My.MyProject.Forms.frmUsers
        Press(f, f.btnCard)
        creditAmount = "150"
        Press(f, f.btnManageCredit)
        Assert.Equal(150, BitConverter.ToUInt16(Block(g_byteCardSector, 1, HEP), 0))
        creditAmount = "50"
        Press(f, f.btnManageCredit)
        ' The credit dialog's initial balance is the 150 already on the card. Adding 50 gives 200
        ' on the card, in the users form and in the history total.
        Assert.Equal("150", Global.LockManager.My.MyProject.Forms.frmCredit.lblInitial1.Text)
        Assert.Equal(200, BitConverter.ToUInt16(Block(g_byteCardSector, 1, HEP), 0))
        Assert.Equal("200", f.lblCreditAmount1.Text)
        Dim h As New frmCreditHistory
        h.Show()
        Assert.Equal("200", h.lblTotal1.Text)
        h.Close()
        Global.LockManager.My.MyProject.Forms.frmCredit.cbRemove.Checked = True
        creditAmount = "200"
        Press(f, f.btnManageCredit)
        Assert.Equal(0, BitConverter.ToUInt16(Block(g_byteCardSector, 1, HEP), 0))
        cmd.CommandText = "select CREDITAMOUNT from USERS where REDBR = 1"
        FillTable("TEMP")
        Assert.Equal(0, CInt(tblTEMP.Rows(0)(0)))
        ' A card whose sector no longer opens with the site's key: the history gains no row.
        Dim card = Path.Combine(folder, "DesktopCard.txt")
        ' The trailer line of the card sector is sector * 4 + 3, so sector 1 gives the prefix 7=.
        ' Overwriting the 12 characters after the prefix changes the key stored there, and the
        ' site's key no longer opens the sector.
        Dim trailer = (g_byteCardSector * 4 + 3) & "="
        File.WriteAllLines(card, File.ReadAllLines(card).Select(Function(l) If(l.StartsWith(trailer), trailer & "111111111111" & l.Substring(trailer.Length + 12), l)))
        Dim c = Global.LockManager.My.MyProject.Forms.frmCredit
        c.cbAdd.Checked = True
        c.txtAmount.Text = "10"
        Press(c, c.btnSave)
        cmd.CommandText = "select * from CREDIT"
        FillTable("TEMP")
        ' Three rows: the adds of 150 and 50 and the removal of 200. The add of 10 on the changed
        ' card adds none.
        Assert.Equal(3, tblTEMP.Rows.Count)
    End Sub

    <Fact>
    Public Sub BlacklistCardForAnIssuedCard()
        ' Card 305419896 is already issued to user 1, with its own validity. The blacklist card
        ' written below must carry this ID.
        cmd.CommandText = "insert into CARD (cardID,type,[USER],issuedate,Operator,validfrom,validto) values (305419896,22,1,#1/1/2026#,1,#1/1/2026#,#12/31/2030#)"
        ExecuteQuery()
        ' The card on the reader was a clock card before; its row is reused.
        Dim c As New frmClockCard
        Press(c, c.btnCard)
        Dim f As New frmBlacklistCard
        Press(f, f.btnAddBL)
        Assert.Contains(Global.LockManager.My.Resources.msgBlacklistCardCreated, seen)
        Dim data = Block(g_byteCardSector, 0, HEP)
        Assert.Equal(305419896UI, BitConverter.ToUInt32(data, 0))
        ' Block 0 of the blacklist card starts with the blacklisted card's ID and has type 69 at
        ' byte 4. The CARD row found by the reader card's UID becomes type 69.
        Assert.Equal(69, data(4))
        Assert.True(Blacklisted(305419896UI))
        Assert.Equal(69, CardType(BitConverter.ToUInt32(UID, 0)))
    End Sub

    <Fact>
    Public Sub ClockCardThenNoReaderAndWrongCardRefused()
        ' A user's card first: the clock card's row in the program log then names no user.
        Dim u As New frmUsers
        Press(u, u.btnCard)
        File.Delete(Path.Combine(folder, "DesktopCard.txt"))
        Dim f As New frmClockCard
        Press(f, f.btnCard)
        Dim data = Block(g_byteCardSector, 0, HEP)
        ' Byte 0 holds the year less 2000, so 2026 gives 26, and byte 4 holds 51.
        Assert.Equal({CByte(Now.Year - 2000), CByte(51)}, {data(0), data(4)})
        Assert.Equal(51, CardType(BitConverter.ToUInt32(UID, 0)))
        cmd.CommandText = "select * from ProgramLog where cardtype = 51"
        FillTable("TEMP")
        ' The clock card is written after a user card was issued on another card, yet its log row
        ' has user 0.
        Assert.Equal(0, CInt(tblTEMP.Rows(0)("user")))
        ' With 255 in the reader file, pressing the button only shows the reader-not-connected
        ' message.
        File.WriteAllText(Path.Combine(folder, "DesktopReader.txt"), "255")
        Press(f, f.btnCard)
        Assert.Equal(Global.LockManager.My.Resources.DesktopReaderNotConnected, seen.Last)
        File.Delete(Path.Combine(folder, "DesktopReader.txt"))
        Dim card = Path.Combine(folder, "DesktopCard.txt")
        ' Replacing TYPE=8 with TYPE=0 in the card file makes the reader report a MifareUltralight
        ' card. The clock card job refuses it and names that type on the line after the message.
        File.WriteAllText(card, File.ReadAllText(card).Replace("TYPE=8", "TYPE=0"))
        Press(f, f.btnCard)
        Assert.Equal(Global.LockManager.My.Resources.CardTypeWrong & vbNewLine & "MifareUltralight", seen.Last)
    End Sub

    ''' <summary>The Read card screen's text for the card now on the reader; OK closes it.</summary>
    Private Shared Function ReadCard() As String
        Dim r As New frmReadCard
        r.Show()
        Dim text = r.lblCardInfo.Text
        ' btnOk is the form's CancelButton, so Escape closes it too. Clicking it must dispose the
        ' form, shown here without a modal loop.
        Assert.Same(r.btnOk, r.CancelButton)
        r.btnOk.PerformClick()
        Assert.True(r.IsDisposed)
        Return text
    End Function

    <Fact>
    Public Sub ReadCardShowsUserClockAndBlankCardOrWhyNot()
        Dim u As New frmUsers
        Press(u, u.btnCard)
        Dim text = ReadCard()
        Assert.Contains("Type: User card" & vbCrLf & "Card owner: Anna", text)
        Assert.EndsWith(Global.LockManager.My.Resources.msgNotBlacklisted, text)
        Dim c As New frmClockCard
        Press(c, c.btnCard)
        Assert.Contains("Type: Clock card", ReadCard())
        File.Delete(Path.Combine(folder, "DesktopCard.txt"))
        ' A blank card shows only its ID and the not-written text. The card file with TYPE=0 gives
        ' CannotReadCard, and reader setting 255 gives the reader message.
        Assert.Equal("Card ID: " & BitConverter.ToUInt32(UID, 0) & vbCrLf & Global.LockManager.My.Resources.msgNotCALRENO, ReadCard())
        Dim card = Path.Combine(folder, "DesktopCard.txt")
        File.WriteAllText(card, File.ReadAllText(card).Replace("TYPE=8", "TYPE=0"))
        Assert.Equal(Global.LockManager.My.Resources.CannotReadCard, ReadCard())
        File.WriteAllText(Path.Combine(folder, "DesktopReader.txt"), "255")
        Assert.Equal(Global.LockManager.My.Resources.DesktopReaderNotConnected, ReadCard())
    End Sub

    <Fact>
    Public Sub EventCardWrittenThenReadIntoTheEventLog()
        Dim f As New frmEventCollectCard
        Press(f, f.btnCard)
        Assert.Contains(Global.LockManager.My.Resources.msgCardCreated, seen)
        ' The lock's part: one event of lock 1 in sector 2, read with the transport key.
        Dim ev As Byte() = {1, 0, 0, 0, 5, 30, 9, 14, 12, 26, 22, 1, 0, 0, 0, 7}
        ' Written with key argument 3 into block 0 of sector 2. The asserted EventID 7 and date 14
        ' December 2026 09:30:05 are what btnReadEvents must make of this block.
        Assert.Equal(255, DesktopReadersDispatcher.WriteMifareClassicBlock(&H60, 3, 2, 0, ev))
        Press(f, f.btnReadEvents)
        Dim dt As New DataTable
        fnSet_DA_Events(dt, "SELECT * FROM EventLog")
        Assert.Equal(7, CInt(dt.Rows.Cast(Of DataRow).Single()("EventID")))
        Assert.Equal(New Date(2026, 12, 14, 9, 30, 5), CDate(dt.Rows(0)("Datum")))
    End Sub

    <Fact>
    Public Sub ProxReaderFirmwareUpdateMovesTheBar()
        ' With 43 in the reader file, the firmware files come from the Firmware\43 folder.
        File.WriteAllText(Path.Combine(folder, "DesktopReader.txt"), "43")
        ' Beside the shipped 1.0, a newer and an older file: listed in order, the newest chosen.
        Dim fw = Path.Combine(folder, "Firmware", "43", "p263_v")
        File.Copy(fw & "1.0.xha", fw & "1.1.xha", True)
        File.Copy(fw & "1.0.xha", fw & "0.9.xha", True)
        Dim f As New frmPROX_USB_X
        Press(f, f.btnUpdate)
        ' The extra files are deleted right after the press, so they do not outlast the test. The
        ' combo box was filled from the folder before the deletion.
        File.Delete(fw & "1.1.xha")
        File.Delete(fw & "0.9.xha")
        Assert.Equal({"0.9", "1.0", "1.1"}, f.comboFirmware.Items.Cast(Of String))
        Assert.Equal("1.1", f.comboFirmware.Text)
        Assert.True(f.pbFirmware.Maximum > 1)
        ' The bar's maximum is above 1, and its value equals that maximum once the update has run.
        Assert.Equal(f.pbFirmware.Maximum, f.pbFirmware.Value)
    End Sub

End Class
