' Issues and reads event-collection cards on a desktop card reader for one chosen lock. Issuing
' checks the form input and the card, formats a sector, writes two blocks encrypted with a key
' built from a shared 12-byte prefix and the card UID, then inserts or updates the CARD row.
' Reading rebuilds the same key and decrypts those two blocks to confirm the marker byte and the
' lock. It then scans the other sectors for event blocks tagged with that lock and stores the
' events not already in EventLog. Both handlers share the module-level cmd, FillTable and data
' tables, so each query text is set right before the fill that uses it.
Option Explicit On
Imports System.Data.OleDb
Imports System.Globalization
Imports LockManager.modEventsDatabase
Imports LockManager.modFunkcii
Imports LockManager.modVarijabli
Imports LockManager.modDB
Imports LockManager.modDataTables
Imports DesktopReader

Public Class frmEventCollectCard

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()
        ' Runs after InitializeComponent so the controls reached through Me already exist.
        subResourcesInitialization(Me, 0, Name)

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub frmEventCollectCard_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        g_FormSettings(Me)
        ' Defaults the validity window to start one month before the current date.
        dtpFromD.Value = dtpFromD.Value.AddMonths(-1)
        ' The shared cmd must hold the LOCKS query before FillTable runs, because FillTable fills
        ' tblLocks from whatever text cmd carries.
        cmd.CommandText = "select * from locks"
        FillTable("LOCKS")
        ' The lock list binds to tblLocks, so SelectedValue is a LOCKID; the issue handler later
        ' stores it as a single byte on the card.
        cboLocks.DataSource = tblLocks
        cboLocks.DisplayMember = "NAME"
        cboLocks.ValueMember = "LOCKID"
    End Sub

    ''' <summary>
    ''' Issues an event-collection card: validates input, reads the card UID, formats the card
    ''' sector, writes the validity and lock blocks, then records the card in CARD and the program
    ''' log.
    ''' </summary>
    Private Sub btnCard_Click(sender As System.Object, e As System.EventArgs) Handles btnCard.Click
        Try
            If dtpFromD.Value > dtpToD.Value Then
                MsgBox(My.Resources.msgWrongDate)
                Exit Sub
            End If
            If cboLocks.Text = "" Or cboLocks.SelectedValue Is Nothing Then
                MsgBox(My.Resources.msgSelectLock)
                Exit Sub
            End If
            ' Stops only when both reader types report &HFF, so issuing proceeds if either reader
            ' is attached.
            If USBReader.AttachedDevice = &HFF AndAlso PROX_USB_X_Reader.AttachedDevice = &HFF Then
                MsgBox(My.Resources.DesktopReaderNotConnected)
                Exit Sub
            End If

            ' The button stays disabled during the card operations to prevent a second click;
            ' every exit path below re-enables it, and so does the final line after the Catch.
            btnCard.Enabled = False
            Dim idResault = DesktopReadersDispatcher.GetCardID()
            ' 255 is the only reader code treated as success; any other code picks the resource
            ' message named "USBError" plus that code.
            If idResault.ErrorCode <> 255 Then
                MsgBox(My.Resources.ResourceManager.GetString("USBError" & idResault.ErrorCode.ToString))
                btnCard.Enabled = True
                Exit Sub
            End If

            '-------------------- pocetak brisanja samo za Classic  type = 24 -------------
            If idResault.MifareType <> 8 AndAlso idResault.MifareType <> 24 Then
                MsgBox(My.Resources.CardTypeWrong & vbNewLine & [Enum].GetName(GetType(ConstantsUSB.MifareTypes), idResault.MifareType))
                btnCard.Enabled = True
                Exit Sub
            End If

            ' A 32-length UID is read directly, otherwise the converted 4-byte form is used;
            ' BitConverter reads the bytes in machine order, so 01 02 03 04 becomes &H04030201 on
            ' a little-endian machine.
            Dim intCardID = If(idResault.UIDLength = 32, BitConverter.ToUInt32(idResault.ID, 0), BitConverter.ToUInt32(idResault.IDConverted7to4, 0))

            If CheckIfBlacklisted(intCardID) Then
                MsgBox(My.Resources.CardIsBlacklisted)
                btnCard.Enabled = True
                Exit Sub
            End If


            ' If formatting the card sector fails, the handler returns quietly and leaves any
            ' message to the dispatcher.
            Dim formatClassicCardResault = DesktopReadersDispatcher.FormatClassicCard(g_byteCardSector, 3, 13)
            If formatClassicCardResault = False Then
                btnCard.Enabled = True
                Exit Sub
            End If

            ' The 16-byte card key is the first 12 bytes of HEP followed by the same 4 UID bytes
            ' chosen above; the read handler builds it the same way, so both must stay in step.
            Dim g_cardKey(15) As Byte

            Array.Copy(HEP, g_cardKey, 12)
            Array.ConstrainedCopy(If(idResault.UIDLength = 32, idResault.ID, idResault.IDConverted7to4), 0, g_cardKey, 12, 4)

            ' First() throws if tblSistem has no AccessPass row, which ends in the outer Catch
            ' message; the decrypted value supplies three bytes to block 1.
            Dim g_byteAccPass() As Byte = fnStringToArray(tblSistem.Select("Parameter = 'AccessPass'").First()("Value1").ToString())
            Dim g_AccessPass() As Byte = fnDecrypt(g_byteAccPass, kluc)

            ' Byte conversion throws for a LOCKID above 255, and the outer Catch reports it.
            Dim room As Byte = cboLocks.SelectedValue
            ' Date comes from the date picker and hour and minute from the time picker; seconds
            ' are always zero because the card keeps no seconds.
            Dim datefrom As DateTime = New DateTime(dtpFromD.Value.Year, dtpFromD.Value.Month, dtpFromD.Value.Day, dtpFromT.Value.Hour, dtpFromT.Value.Minute, 0)
            Dim dateto As DateTime = New DateTime(dtpToD.Value.Year, dtpToD.Value.Month, dtpToD.Value.Day, dtpToT.Value.Hour, dtpToT.Value.Minute, 0)
            ' Block 0 layout: bytes 0–3 and 5 are &HFF, byte 4 is the &HBB (187) marker that the
            ' read handler checks, bytes 6–10 hold the from minute, hour, day, month and year
            ' offset, and bytes 11–15 hold the same fields for the to time.
            Dim block12(15) As Byte
            block12(0) = &HFF
            block12(1) = &HFF
            block12(2) = &HFF
            block12(3) = &HFF
            block12(4) = &HBB
            block12(5) = &HFF
            block12(6) = datefrom.Minute
            block12(7) = datefrom.Hour
            block12(8) = datefrom.Day
            block12(9) = datefrom.Month
            ' The year is stored as its offset from 2000, so only years 2000 to 2255 fit in the
            ' byte; others throw during conversion.
            block12(10) = datefrom.Year - 2000 'proveri da vracja godini od 2000 i ne bi trebalo -1900
            block12(11) = dateto.Minute
            block12(12) = dateto.Hour
            block12(13) = dateto.Day
            block12(14) = dateto.Month
            block12(15) = dateto.Year - 2000 'proovri da vraja god od 2000 i ne bi trebalo -1900
            ' Encryption uses the per-card key, so the block can only be decrypted with this
            ' card's UID.
            block12 = fnEncrypt(block12, g_cardKey)
            ' Data block 0 of g_byteCardSector; the read handler reads it back as block12.
            Dim writeBlockResault = DesktopReadersDispatcher.WriteMifareClassicBlock(96, 13, g_byteCardSector, 0, block12)
            If writeBlockResault <> 255 Then
                MsgBox(My.Resources.ErrorWritingBlock & "0" & vbNewLine & My.Resources.ResourceManager.GetString("USBError" & writeBlockResault.ToString))
                btnCard.Enabled = True
                Exit Sub
            End If
            ' Block 1 reuses the buffer: bytes 0–2 are the access pass, byte 3 is the lock ID the
            ' read handler looks up, and the rest are &HFF.
            block12(0) = g_AccessPass(0)
            block12(1) = g_AccessPass(1)
            block12(2) = g_AccessPass(2)
            block12(3) = room
            block12(4) = &HFF
            block12(5) = &HFF
            For i = 6 To 15
                block12(i) = &HFF
            Next
            block12 = fnEncrypt(block12, g_cardKey)
            writeBlockResault = DesktopReadersDispatcher.WriteMifareClassicBlock(96, 13, g_byteCardSector, 1, block12)
            If writeBlockResault <> 255 Then
                MsgBox(My.Resources.ErrorWritingBlock & "1" & vbNewLine & My.Resources.ResourceManager.GetString("USBError" & writeBlockResault.ToString))
                btnCard.Enabled = True
                Exit Sub
            End If
            '-------------------- kraj brisanje samo za Classic -------------------------------------
            '----------------------kraj formatiranja---------------------

            MsgBox(My.Resources.msgCardCreated)
            ' The success message has already been shown when this runs, so a database failure
            ' after this point leaves a written card with no matching CARD row.
            cmd.CommandText = "select * from CARD where cardID = " & intCardID
            FillTable("CARD")
            findRow = tblCard.Select("cardID = " & intCardID)
            If findRow.Length = 0 Then
                ' New card: inserted with type 187, issue time now, the current operator and the
                ' picker dates only, as invariant M/d/yyyy literals between # delimiters.
                cmd.CommandText = "insert into CARD (cardID,type,issuedate,Operator,validfrom,validto) values (" & intCardID & "," & 187 & ",#" & DateTime.Now.ToString("M/d/yyyy HH:mm", CultureInfo.InvariantCulture) & "#," & intOperator & ",#" & dtpFromD.Value.Date.ToString("M/d/yyyy", CultureInfo.InvariantCulture) & "#,#" & dtpToD.Value.Date.ToString("M/d/yyyy", CultureInfo.InvariantCulture) & "#)"
            Else
                ' Existing card: ResetCard runs first, then the row is updated with the same
                ' fields as the insert.
                ResetCard(intCardID)
                cmd.CommandText = "update card set type=" & 187 & ",issuedate=#" & DateTime.Now.ToString("M/d/yyyy HH:mm", CultureInfo.InvariantCulture) & "#,Operator=" & intOperator & ",validfrom=#" & dtpFromD.Value.Date.ToString("M/d/yyyy", CultureInfo.InvariantCulture) & "#,validto=#" & dtpToD.Value.Date.ToString("M/d/yyyy", CultureInfo.InvariantCulture) & "# where cardID=" & intCardID & ""
            End If
            ExecuteQuery()
            ' Logged as ISSUECARD with the card ID and type 187 only after ExecuteQuery returns.
            WriteProgramLOG("ISSUECARD", intCardID, 187)

        Catch ex As Exception
            MsgBox(System.Reflection.MethodBase.GetCurrentMethod().Name & ", Exception: ," & ex.Message)
        End Try
        btnCard.Enabled = True
    End Sub

    Private Sub btnExit_Click(sender As System.Object, e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Reads an event-collection card: checks the card and its marker, gathers events for the
    ''' card's lock from every other sector, saves the new ones to EventLog and presets the form for
    ''' issuing the next card.
    ''' </summary>
    Private Sub btnReadEvents_Click(sender As System.Object, e As System.EventArgs) Handles btnReadEvents.Click
        Try
            If USBReader.AttachedDevice = &HFF AndAlso PROX_USB_X_Reader.AttachedDevice = &HFF Then
                MsgBox(My.Resources.DesktopReaderNotConnected)
                Exit Sub
            End If

            ' The whole panel is disabled during the read; each exit re-enables it and resets the
            ' cursor.
            TableLayoutPanelMain.Enabled = False

            Dim idResault = DesktopReadersDispatcher.GetCardID()

            If idResault.ErrorCode <> 255 Then
                MsgBox(My.Resources.ResourceManager.GetString("USBError" & idResault.ErrorCode.ToString))
                TableLayoutPanelMain.Enabled = True
                Me.Cursor = Cursors.Default
                Exit Sub
            End If

            '-------------------- pocetak brisanja samo za Classic  type = 24 -------------
            If idResault.MifareType <> 8 AndAlso idResault.MifareType <> 24 Then
                MsgBox(My.Resources.CardTypeWrong & vbNewLine & [Enum].GetName(GetType(ConstantsUSB.MifareTypes), idResault.MifareType))
                TableLayoutPanelMain.Enabled = True
                Me.Cursor = Cursors.Default
                Exit Sub
            End If

            Dim intCardID = If(idResault.UIDLength = 32, BitConverter.ToUInt32(idResault.ID, 0), BitConverter.ToUInt32(idResault.IDConverted7to4, 0))

            Dim i As Integer = 0
            Dim room As Integer = 0
            Dim card As Integer = 0
            Dim eventcount As Integer = 0
            Dim eventmincount As Integer = 0
            ' OldEventDate starts at the earliest value and rises to the latest event;
            ' NewEventDate starts at Now and falls to the earliest event.
            Dim OldEventDate As DateTime = New DateTime(2000, 1, 1)
            Dim NewEventDate As DateTime = Now
            Dim start As DateTime
            Dim stop_ As DateTime

            Me.gbReadEvents.Visible = True

            cmd.CommandText = "select * from card"
            FillTable("CARD")
            cmd.CommandText = "select * from locks"
            FillTable("LOCKS")
            cmd.CommandText = "select max(EventID) from EventLog"
            ' The query text asks for the largest EventID in EventLog.
            GetMaxID()

            ' The key must be built exactly as in btnCard_Click or the decrypted blocks are
            ' meaningless.
            Dim g_cardKey(15) As Byte

            Array.Copy(HEP, g_cardKey, 12)
            Array.ConstrainedCopy(If(idResault.UIDLength = 32, idResault.ID, idResault.IDConverted7to4), 0, g_cardKey, 12, 4)

            Dim readBlockResault = DesktopReadersDispatcher.ReadMifareClassicBlock(96, 13, g_byteCardSector, 0)

            If readBlockResault.ErrorCode <> 255 Then
                MsgBox(DesktopReadersDispatcher.GetErrorString(readBlockResault.ErrorCode))
                TableLayoutPanelMain.Enabled = True
                Me.Cursor = Cursors.Default

                Exit Sub
            End If

            Dim block12(15) As Byte
            Dim block13(15) As Byte
            Dim block14(15) As Byte
            Array.ConstrainedCopy(readBlockResault.BlockData, 0, block12, 0, 16)
            block12 = fnDecrypt(block12, g_cardKey)

            readBlockResault = DesktopReadersDispatcher.ReadMifareClassicBlock(96, 13, g_byteCardSector, 1)
            If readBlockResault.ErrorCode <> 255 Then
                MsgBox(DesktopReadersDispatcher.GetErrorString(readBlockResault.ErrorCode))
                TableLayoutPanelMain.Enabled = True
                Me.Cursor = Cursors.Default

                Exit Sub
            End If
            Array.ConstrainedCopy(readBlockResault.BlockData, 0, block13, 0, 16)
            block13 = fnDecrypt(block13, g_cardKey)

            ' Byte 3 of decrypted block 1 is the lock ID; no matching lock means this is not an
            ' event-collection card.
            Dim rowLocks As DataRow = tblLocks.Select("LOCKID = " & block13(3)).FirstOrDefault()

            If rowLocks Is Nothing Then
                'non event card was used
                MsgBox(My.Resources.msgNotEventCollectCard)
                Me.Cursor = Cursors.Default
                TableLayoutPanelMain.Enabled = True
                Exit Sub
            End If

            Dim room_name As String = rowLocks("NAME").ToString

            ' Byte 4 of decrypted block 0 must be the 187 marker written at issue.
            If block12(4) <> 187 Then
                'non event card was used
                MsgBox(My.Resources.msgNotEventCollectCard)
                Me.Cursor = Cursors.Default
                TableLayoutPanelMain.Enabled = True
                Exit Sub
            End If
            room = block13(3)

            ' Type 8 cards scan sectors 1–15, type 24 cards scan sectors 1–39.
            Dim maxBlockCount As Byte = If(idResault.MifareType = 8, 15, 39)

            ' One step per scanned sector except the card sector, so the bar stays below its
            ' maximum.
            ProgressBar1.Maximum = maxBlockCount + 1
            ProgressBar1.Value = 0

            Dim list As New List(Of stEvent)
            Dim readCounter As Integer = 0

            For sector As Byte = 1 To maxBlockCount
                ' Sectors below 32 are read as blocks 0–2, higher ones as blocks 0–14.
                Dim maxBlockInSector As Byte = If(sector < 32, 2, 14)
                If sector <> g_byteCardSector Then
                    For block As Byte = 0 To maxBlockInSector
                        ' Event blocks are read with the other key selector, and blocks that fail
                        ' to read are skipped silently.
                        readBlockResault = DesktopReadersDispatcher.ReadMifareClassicBlock(96, 3, sector, block)
                        readCounter += 1
                        If readBlockResault.ErrorCode = 255 Then
                            Try

                                ' Event block layout: bytes 0–3 card ID, 4–9 second, minute, hour,
                                ' day, month and year offset, 10 card type, 11 lock ID, 15 event
                                ' ID; only blocks whose lock byte equals the card's lock are kept.
                                If room = readBlockResault.BlockData(11) Then
                                    Dim evnt As New stEvent
                                    ' A block holding an impossible date throws here and the empty
                                    ' Catch skips it, so blank or foreign blocks are ignored.
                                    evnt.EventDate = New DateTime(CInt(readBlockResault.BlockData(9)) + 2000,
                                                              readBlockResault.BlockData(8),
                                                              readBlockResault.BlockData(7),
                                                              readBlockResault.BlockData(6),
                                                              readBlockResault.BlockData(5),
                                                              readBlockResault.BlockData(4))
                                    evnt.EventID = readBlockResault.BlockData(15)
                                    evnt.CardType = readBlockResault.BlockData(10)
                                    evnt.CardID = BitConverter.ToUInt32(readBlockResault.BlockData, 0)
                                    If OldEventDate < evnt.EventDate Then OldEventDate = evnt.EventDate
                                    If NewEventDate > evnt.EventDate Then NewEventDate = evnt.EventDate
                                    list.Add(evnt)
                                    eventmincount += 1
                                End If
                            Catch
                            End Try
                        Else
                        End If

                    Next
                    ProgressBar1.PerformStep()
                ElseIf sector = g_byteCardSector Then
                    ' The card sector is not scanned for events; its decrypted block 0 supplies
                    ' the validity start and stop, laid out as written at issue.
                    start = New DateTime(block12(10) + 2000, block12(9), block12(8), block12(7), block12(6), 0)
                    stop_ = New DateTime(block12(15) + 2000, block12(14), block12(13), block12(12), block12(11), 0)

                End If
            Next

            If list.Count > 0 Then
                Dim rowsaffected As Integer = 0
                Dim dt As New DataTable
                ' Loads existing EventLog rows for this lock from one day before the earliest
                ' event to one day after the latest, so the duplicate check below needs only this
                ' range.
                Dim sqlselect As String = "SELECT * FROM EventLog WHERE (PubRoomID = " + room.ToString + ") AND Datum BETWEEN #" + NewEventDate.AddDays(-1).ToString("M/d/yyyy", CultureInfo.InvariantCulture) + "# AND #" + OldEventDate.AddDays(1).ToString("M/d/yyyy", CultureInfo.InvariantCulture) + "#"
                fnSet_DA_Events(dt, sqlselect)
                For Each stevent As stEvent In list
                    ' An event counts as a duplicate only when EventID, date and time, CardID and
                    ' CardType all match an existing row; only events without a match become new
                    ' rows.
                    Dim row As DataRow = dt.Select("(EventID = " + stevent.EventID.ToString + ") AND (Datum = #" + stevent.EventDate.ToString("yyyy-MM-dd HH:mm:ss") + "#) AND (CardID = " +
                                                   stevent.CardID.ToString + ") AND (CardType = " + stevent.CardType.ToString + ")").FirstOrDefault()
                    If IsNothing(row) Then
                        Dim rowd = dt.NewRow
                        rowd("EventID") = stevent.EventID
                        rowd("Datum") = stevent.EventDate
                        rowd("CardID") = stevent.CardID
                        rowd("CardType") = stevent.CardType
                        rowd("PubRoomID") = room
                        rowd("RedBr") = 0
                        dt.Rows.Add(rowd)
                    End If
                Next
                ' Update writes the added rows and returns how many were saved.
                rowsaffected = gACC_DA_Events.Update(dt)
                ' Title shows blocks read / events for this lock / rows saved, for example 45 / 12
                ' / 3 when nine events were already stored.
                Me.Text = readCounter & " / " & eventmincount & " / " & rowsaffected
                ' Presets the form so the next card starts at the latest collected event and ends
                ' at this card's stop time, for the same lock.
                dtpFromD.Value = OldEventDate
                dtpFromT.Value = OldEventDate
                dtpToD.Value = stop_
                dtpToT.Value = stop_
                cboLocks.SelectedValue = room
                MsgBox(My.Resources.msgEventCardPeriod & " " & start & " - " & stop_ & vbNewLine &
                           eventmincount.ToString & " " & My.Resources.msgEventCardNoEvents1 & " " & room_name & " " &
                           My.Resources.msgEventCardNoEvents2 & " " & start & " - " & OldEventDate & "." & vbNewLine &
                           My.Resources.msgCreateNewEventCard1 & " " & room_name & " " & My.Resources.msgCreateNewEventCard2 & " " & OldEventDate & " - " & stop_ & " " & My.Resources.msgCreateNewEventCard3 & start & "-" & stop_ & ") " & My.Resources.msgCreateNewEventCard4 & ".")
            Else
                MsgBox(My.Resources.msgNoEventsOnCard)
            End If


        Catch ex As Exception
            MsgBox(System.Reflection.MethodBase.GetCurrentMethod().Name & ", Exception: ," & ex.Message)
        End Try
        ' Reached on success, on the no-events path and after the Catch, so the form is always
        ' left usable.
        ProgressBar1.Value = 0
        Me.Cursor = Cursors.Default
        TableLayoutPanelMain.Enabled = True
    End Sub

    Private Sub picHelp_Click(sender As System.Object, e As System.EventArgs) Handles picHelp.Click
        Try
            ' Uses the help file named for the current language if it exists, otherwise the
            ' PROAen.chm file; both open the EventCollect.html topic.
            Dim strURL As String = Application.StartupPath & "\Help\CALRENO" & My.Settings.Language & ".chm"
            If (IO.File.Exists(strURL)) Then
                Help.ShowHelp(Me, strURL, HelpNavigator.Topic, "EventCollect.html")
            Else
                Help.ShowHelp(Me, Application.StartupPath & "\Help\PROAen.chm", HelpNavigator.Topic, "EventCollect.html")
            End If
        Catch ex As Exception
            MsgBox("Error in " & System.Reflection.MethodBase.GetCurrentMethod().Name & ", Exception:  ," & ex.Message)
        End Try
    End Sub

    Private Sub picHelp_MouseMove(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles picHelp.MouseMove
        ' Highlights the help icon while the mouse is over it; MouseLeave restores the default
        ' color.
        picHelp.BackColor = Color.Aqua
    End Sub

    Private Sub picHelp_MouseLeave(sender As System.Object, e As System.EventArgs) Handles picHelp.MouseLeave
        picHelp.BackColor = Control.DefaultBackColor
    End Sub

    ''' <summary>
    ''' Pads a value below 10 with one leading zero, so 7 gives "07" and 12 gives "12".
    ''' </summary>
    Function Addzero(ByVal thebyte As Byte) As String
        If thebyte < 10 Then
            Return "0" & thebyte.ToString
        Else
            Return thebyte.ToString
        End If
    End Function

End Class
