' Builds fixed 65-byte command packets for the USB card reader and exchanges them through
' USBLock.SendData. Each packet carries a command code in bytes 2 and 3, one or more 16-byte
' payload blocks from byte 4, and trailing checksum bytes from fnCSUM. Most blocks are encrypted
' with fnEncrypt and USBEncryptionPW; the holiday blocks and the battery request are sent as plain
' bytes. Every sender treats a Nothing response as no reader and a status byte at index 2 from 65
' to 254 as a rejection, and stops there. Configuration upload sends four packets in a fixed order
' and stops at the first failure; the other handlers each send a single kind of packet.
Imports System.Globalization
Imports USBDevice

Partial Public Class frmUSBLock
    Inherits System.Windows.Forms.Form

#Region "Configure USB cardreader"
    'Upload the configuration to the reader
    Private Sub btnUploadConfig_Click(sender As Object, e As EventArgs) Handles btnUploadConfig.Click
        Try


            If MessageBox.Show(My.Resources.msgUploadConfig, My.Resources.btnUploadConfig, MessageBoxButtons.YesNo) <> DialogResult.Yes Then
                Exit Sub
            End If
            If IsNothing(cboLock.SelectedValue) Then
                MsgBox(My.Resources.msgSelectValidLock)
                Exit Sub
            End If

            Dim byteResponse() As Byte
            ' A 65-byte buffer (indices 0 to 64) is reused for all four packets of this upload,
            ' and each packet overwrites only the bytes it sets.
            Dim byteTemp(64) As Byte

            'configuration 
            Dim intcontrol As Integer = 0
            'First packet configuration
            Dim strASCIIEnc As String = tblSistem.Select("Parameter = 'AccessPass'").First.Item("Value1").ToString
            ' The AccessPass row of tblSistem is decrypted with kluc into byteHotelPass, and its
            ' first three bytes go into two blocks below; First throws if the row is missing,
            ' which the Catch reports. btnClear_Click reads this same field but does not load it.
            byteHotelPass = fnDecrypt(fnStringToArray(strASCIIEnc), kluc)

            ' Time is captured once, so year, month, day, hour, minute and weekday all come from
            ' the same instant.
            Dim dtNow As Date = Now
            byteTemp(2) = &H35
            byteTemp(3) = &H15
            Dim Plain(15) As Byte
            Plain(0) = byteHotelPass(0) ' actual value hotelpass(0)
            Plain(1) = byteHotelPass(1) ' actual value hotelpass(1)
            Plain(2) = byteHotelPass(2) ' actual value hotelpass(2)
            Plain(3) = &H55
            Plain(4) = &H56
            Plain(5) = &HFF
            Plain(6) = &HFF
            Plain(7) = &HFF
            Plain(8) = &HFF
            Plain(9) = &HFF
            Plain(10) = &HFF
            ' Year minus 2000 is stored in a byte, so it must stay within 0 to 255; a value
            ' outside that range raises an overflow that the Catch reports.
            Plain(11) = dtNow.Year - 2000
            Plain(12) = dtNow.Month
            Plain(13) = dtNow.Day
            Plain(14) = dtNow.Hour
            Plain(15) = dtNow.Minute
            ' intcontrol is a running sum of the plaintext bytes over every block in the packet,
            ' taken before encryption.
            For i As Integer = 0 To 15
                intcontrol += Plain(i)
            Next
            ' The encrypted first block fills bytes 4 to 19.
            Plain = fnEncrypt(Plain, USBEncryptionPW)
            Array.Copy(Plain, 0, byteTemp, 4, 16)

            ' Plain now holds the array returned by fnEncrypt; all 16 positions are rewritten
            ' before it is used again.
            For i As Integer = 0 To 11
                Plain(i) = &H0

            Next
            Plain(12) = byteHotelPass(0) ' actual value hotelpass(0)
            Plain(13) = byteHotelPass(1) ' actual value hotelpass(1)
            Plain(14) = byteHotelPass(2) ' actual value hotelpass(2)
            Plain(15) = byteLockID

            For i As Integer = 0 To 15
                intcontrol += Plain(i)
            Next

            Plain = fnEncrypt(Plain, USBEncryptionPW)
            Array.Copy(Plain, 0, byteTemp, 20, 16)

            'time zone offset
            Array.Copy(g_byteDST, 0, Plain, 0, 9)
            ' A Byte shift keeps only the lowest bit of the ninth DST byte, moved into bit 7.
            ' Adding the weekday (Sunday = 0) fills the low bits, e.g. bit set and Wednesday gives
            ' &H80 + 3 = &H83.
            Plain(8) = Plain(8) << 7
            Plain(8) = Plain(8) + (Microsoft.VisualBasic.DateAndTime.Weekday(dtNow, vbSunday) - 1)
            ' The low three bytes of intWorkHours are stored low byte first, e.g. &H123456 gives
            ' &H56, &H34, &H12.
            Plain(9) = intWorkHours And &H000000FF
            Plain(10) = (intWorkHours >> 8) And &H000000FF
            Plain(11) = (intWorkHours >> 16) And &H000000FF
            Plain(12) = byteWorkDays
            Plain(13) = g_byteCardSector
            Plain(14) = &HFF
            Plain(15) = &HFF
            For i As Integer = 0 To 15
                intcontrol += Plain(i)
            Next

            Plain = fnEncrypt(Plain, USBEncryptionPW)
            Array.Copy(Plain, 0, byteTemp, 36, 16)

            ' The trailer is byte 52, the low byte of the plaintext sum over all three blocks,
            ' then byte 53, an fnCSUM over bytes 0 to 52 that includes byte 52.
            byteTemp(52) = intcontrol And &HFF
            byteTemp(53) = fnCSUM(byteTemp, 0, 52)

            byteResponse = USBLock.SendData(byteTemp, 0)


            If IsNothing(byteResponse) Then
                MsgBox(My.Resources.msgNoResponseReader)
                Exit Sub
            End If

            ' Status values 0 to 64 and 255 count as accepted.
            If byteResponse(2) < 255 And byteResponse(2) > 64 Then
                MsgBox(My.Resources.Commandrejected & byteResponse(2).ToString, , "Sector 1")
                Exit Sub
            End If

            ''Second packet configuration
            intcontrol = 0
            ' The second packet carries two encrypted blocks: the flags block here and the
            ' automatic-actions block below.
            byteTemp(2) = &H25
            byteTemp(3) = &H16

            Plain(0) = &H0
            Plain(1) = intLockRelay
            Plain(2) = &HFF
            If CreditEnabled Then

                Plain(3) = &HFF
            Else
                Plain(3) = &H0
            End If

            If CreditEnabled Then
                ' The low two bytes of intCreditReduce are stored low byte first; both bytes are
                ' zero when credit is disabled.
                Plain(4) = intCreditReduce And &HFF
                Plain(5) = intCreditReduce >> 8
            Else
                Plain(4) = &H0
                Plain(5) = &H0
            End If

            ' The first two bytes of intEvents are taken in BitConverter order, which is the
            ' machine's byte order.
            Plain(6) = BitConverter.GetBytes(intEvents)(0)
            Plain(7) = BitConverter.GetBytes(intEvents)(1)

            If Backlight Then
                Plain(8) = &H1
            Else
                Plain(8) = &H0
            End If

            If TimeAlarm Then
                Plain(9) = &HFF
            Else
                Plain(9) = &H0
            End If

            If Holidays Then
                Plain(10) = &H1
            Else
                Plain(10) = &H0
            End If

            For i As Integer = 11 To 15
                Plain(i) = &HFF
            Next
            For i As Integer = 0 To 15
                intcontrol += Plain(i)
            Next
            Plain = fnEncrypt(Plain, USBEncryptionPW)
            Array.Copy(Plain, 0, byteTemp, 4, 16)

            ''Third packet configuration
            Dim lck As DataRow = tblLocks.Select("LOCKID = " & byteLockID & "").FirstOrDefault

            ' Each of the four dgvAutoOpenINIT rows becomes a 4-byte entry: command, weekday mask,
            ' hour, minute.
            For i As Integer = 0 To 3

                cmdAction = dgvAutoOpenINIT.Rows(i).Cells("colaction1").Value.ToString

                ' The command is the dictionary key whose value matches the cell text. If no value
                ' matches, AutoOpenCMD(i) keeps its previous value.
                For Each item In dicAutomaticActions
                    If item.Value = cmdAction Then
                        AutoOpenCMD(i) = item.Key
                        Exit For
                    End If
                Next
                AutoOpenWD(i) = &H0

                ' Grid columns 2 to 8 are day checkboxes. Column 8 (k = 6) sets bit 0, and the
                ' others set bit k+1, e.g. column 2 sets &H02 and column 7 sets &H40. Column 9
                ' sets bit 7.
                For k As Integer = 0 To 6
                    If CBool(dgvAutoOpenINIT.Item(k + 2, i).Value) Then
                        If k = 6 Then
                            AutoOpenWD(i) = AutoOpenWD(i) Or &H1
                        Else
                            AutoOpenWD(i) = AutoOpenWD(i) Or CByte(1 << (k + 1))
                        End If
                    End If
                Next
                If CBool(dgvAutoOpenINIT.Item(9, i).Value) Then
                    AutoOpenWD(i) = AutoOpenWD(i) Or &H80
                End If

                ' The invariant "c" format parses e.g. "07:30:00" into hour 7 and minute 30. With
                ' a day part, "1.02:00:00" gives hour 2, and text that cannot be parsed throws
                ' into the Catch.
                AutoOpenHour(i) = TimeSpan.ParseExact(dgvAutoOpenINIT.Rows(i).Cells("coltime1").Value.ToString, "c", Nothing).Hours
                AutoOpenMinute(i) = TimeSpan.ParseExact(dgvAutoOpenINIT.Rows(i).Cells("coltime1").Value.ToString, "c", Nothing).Minutes

            Next

            Plain(0) = AutoOpenCMD(0)
            Plain(1) = AutoOpenWD(0)
            Plain(2) = AutoOpenHour(0)
            Plain(3) = AutoOpenMinute(0)
            Plain(4) = AutoOpenCMD(1)
            Plain(5) = AutoOpenWD(1)
            Plain(6) = AutoOpenHour(1)
            Plain(7) = AutoOpenMinute(1)
            Plain(8) = AutoOpenCMD(2)
            Plain(9) = AutoOpenWD(2)
            Plain(10) = AutoOpenHour(2)
            Plain(11) = AutoOpenMinute(2)
            Plain(12) = AutoOpenCMD(3)
            Plain(13) = AutoOpenWD(3)
            Plain(14) = AutoOpenHour(3)
            Plain(15) = AutoOpenMinute(3)

            For i As Integer = 0 To 15
                intcontrol += Plain(i)
            Next
            Plain = fnEncrypt(Plain, USBEncryptionPW)
            Array.Copy(Plain, 0, byteTemp, 20, 16)

            ' With only two blocks, the trailer moves to bytes 36 and 37, and the fnCSUM covers
            ' bytes 0 to 36.
            byteTemp(36) = intcontrol And &HFF
            byteTemp(37) = fnCSUM(byteTemp, 0, 36)
            byteResponse = USBLock.SendData(byteTemp, 0)


            If IsNothing(byteResponse) Then
                MsgBox(My.Resources.msgNoResponseReader)
                Exit Sub
            End If

            If byteResponse(2) < 255 And byteResponse(2) > 64 Then
                MsgBox(My.Resources.Commandrejected & byteResponse(2).ToString)
                Exit Sub
            End If

            Dim intHolidays As Integer = 0
            Dim holDF As Byte
            Dim holDT As Byte
            Dim holMF As Byte
            Dim holMT As Byte
            ' 97 slots, of which 96 are sent (two sectors of three 16-byte blocks). Each enabled
            ' holiday takes 4 bytes, so 24 fit; enabled rows past the 24th are not sent. Unused
            ' slots are sent as zero.
            Dim Days(96) As Byte
            For i As Integer = 0 To 96
                Days(i) = &H0
            Next
            intHolidays = 0
            For Each row As DataRow In tblHolidays.Rows
                If CBool(row("Enabled")) AndAlso intHolidays + 3 < 96 Then
                    Dim datefrom As Date = row("DateFrom")
                    Dim dateto As Date = row("DateTo")
                    ' Only the day and month of each end of the range are stored; the year is not
                    ' sent.
                    holDF = datefrom.Day
                    holMF = datefrom.Month
                    holDT = dateto.Day
                    holMT = dateto.Month
                    Days(intHolidays) = holDF
                    Days(intHolidays + 1) = holMF
                    Days(intHolidays + 2) = holDT
                    Days(intHolidays + 3) = holMT
                    intHolidays += 4
                End If

            Next
            Dim holidayindex As Integer = 0
            ' One packet per sector: g_byteCardSector+2 uses command byte &H17 and
            ' g_byteCardSector+3 uses &H18. Each packet resets intcontrol.
            For sector As Byte = CInt(g_byteCardSector + 2) To CInt(g_byteCardSector + 3)
                If sector = g_byteCardSector + 2 Then
                    intcontrol = 0
                    byteTemp(2) = &H35
                    byteTemp(3) = &H17
                ElseIf sector = g_byteCardSector + 3 Then
                    intcontrol = 0
                    byteTemp(2) = &H35
                    byteTemp(3) = &H18
                End If

                ' Three 16-byte blocks per packet go unencrypted into bytes 4, 20 and 36.
                ' holidayindex carries on across both packets, so they consume Days(0) to Days(95)
                ' in order.
                For pocetak As Byte = 0 To 2
                    For i As Integer = 0 To 15
                        Plain(i) = &H0
                    Next
                    For index As Integer = 0 To 15
                        Plain(index) = Days(holidayindex)
                        holidayindex += 1
                    Next
                    For i As Integer = 0 To 15
                        intcontrol += Plain(i)
                    Next
                    If pocetak = 0 Then
                        Array.Copy(Plain, 0, byteTemp, 4, 16)
                    ElseIf pocetak = 1 Then
                        Array.Copy(Plain, 0, byteTemp, 20, 16)
                    ElseIf pocetak = 2 Then
                        Array.Copy(Plain, 0, byteTemp, 36, 16)
                    End If
                Next

                ' Same trailer layout as the first configuration packet: low sum byte at 52, then
                ' the fnCSUM over 0 to 52 at 53.
                byteTemp(52) = intcontrol And &HFF
                byteTemp(53) = fnCSUM(byteTemp, 0, 52)

                byteResponse = USBLock.SendData(byteTemp, 0)

                If IsNothing(byteResponse) Then
                    MsgBox(My.Resources.msgNoResponseReader)
                    Exit Sub
                End If

                If byteResponse(2) < 255 And byteResponse(2) > 64 Then
                    MsgBox(My.Resources.Getproductcommandrejected & byteResponse(2).ToString)
                    Exit Sub
                End If

            Next
            ' Reached only after all four packets are accepted.
            MsgBox(My.Resources.msgConfigurationChanged)
        Catch ex As Exception
            MsgBox("Error in " & System.Reflection.MethodBase.GetCurrentMethod().Name() & ", Exception:  ," & ex.Message)
        End Try
    End Sub

    'Copy blacklist events from datagridview into a dataset
    Private Sub btnPrintBLEvents_Click(sender As Object, e As EventArgs) Handles btnPrintBLEvents.Click
        ' One DataSet table, dtBlacklist, gets a column per grid column named after it. Values are
        ' then copied by column index, so table order matches grid order.
        Dim dsTemp As New DataSet()
        dsTemp.Tables.Add("dtBlacklist")

        Try
            For Each column As DataGridViewColumn In dgvBLEvents.Columns
                Dim col As New DataColumn(column.Name)
                dsTemp.Tables("dtBlacklist").Columns.Add(col)
            Next

            Dim COLUMN_COUNT As Integer
            COLUMN_COUNT = dgvBLEvents.Columns.Count - 1
            Dim ROW_COUNT As Integer
            ' Rows.Count includes every grid row, including the new-row placeholder when the grid
            ' allows adding rows.
            ROW_COUNT = dgvBLEvents.Rows.Count - 1
            For j As Integer = 0 To ROW_COUNT
                Dim newRow As DataRow = dsTemp.Tables("dtBlacklist").Rows.Add()
                For Each column As DataGridViewColumn In dgvBLEvents.Columns
                    newRow(column.Index) = dgvBLEvents.Rows(j).Cells(column.Index).Value
                Next
            Next
            ' The new report document gets the copied DataSet as its data source before frmPrint
            ' is shown.
            rpt = New CrystalDecisions.CrystalReports.Engine.ReportDocument
            rpt.SetDataSource(dsTemp)
            frmPrint.Show()
        Catch ex As Exception
            MessageBox.Show("Error Converting from DataGridView" & If(ex.InnerException, ex).ToString, "Error Converting from DataGridView", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    'Set date and time on the reader
    Private Sub btnSetDateTime_Click(sender As Object, e As EventArgs) Handles btnSetDateTime.Click
        Try
            Dim dtNow As Date = Now
            Dim USBLockPacket(64) As Byte
            USBLockPacket(2) = &H15
            USBLockPacket(3) = &H6

            Dim plain As Byte()

            ' Starting from a clone of AllFFBytes leaves every payload byte that is not set at
            ' &HFF.
            plain = AllFFBytes.Clone()
            plain(0) = dtNow.Year - 2000
            plain(1) = dtNow.Month
            plain(2) = dtNow.Day
            plain(3) = dtNow.Hour
            ' Byte 4 is a fixed &H33 placed between hour and minute; the nine DST bytes then fill
            ' positions 7 to 15.
            plain(4) = &H33
            plain(5) = dtNow.Minute
            plain(6) = Microsoft.VisualBasic.DateAndTime.Weekday(dtNow, vbSunday) - 1

            Array.ConstrainedCopy(g_byteDST, 0, plain, 7, 9)
            ' Byte 20 holds the plaintext checksum over bytes 0 to 15, computed before encryption.
            ' It is the same low-byte sum that the upload stores as intcontrol.
            USBLockPacket(20) = fnCSUM(plain, 0, 15)

            plain = fnEncrypt(plain, USBEncryptionPW)
            Array.Copy(plain, 0, USBLockPacket, 4, 16)

            ' Byte 21 is the checksum of the whole header and encrypted block, bytes 0 to 20.
            USBLockPacket(21) = fnCSUM(USBLockPacket, 0, 20)
            Dim USBCardResponse() As Byte = USBLock.SendData(USBLockPacket, 0)

            If IsNothing(USBCardResponse) Then
                MsgBox(My.Resources.msgNoResponseReader)
                Exit Sub
            End If


            If USBCardResponse(2) < 255 And USBCardResponse(2) > 64 Then
                MsgBox("Command rejected, response = " & USBCardResponse(2).ToString)
                Exit Sub
            End If
            MsgBox(My.Resources.msgTimeSet)

        Catch ex As Exception
            MsgBox(System.Reflection.MethodBase.GetCurrentMethod().Name() & ", Exception: ," & ex.Message)
        End Try

    End Sub

    ' Upload blacklist to the reader
    Private Sub btnUploadBL_Click(sender As Object, e As EventArgs) Handles btnUploadBL.Click
        Try
            ' One packet is sent for each row marked "True" in colBlacklisted whose colBLUntil is
            ' not empty; other rows are skipped.
            For Each row As DataGridViewRow In dgvCards.Rows
                If row.Cells("colBlacklisted").Value.ToString = "True" Then
                    If row.Cells("colBLUntil").Value.ToString = "" Then
                        Continue For
                    End If
                    ' The whole upload stops silently if the grid has no current row.
                    If IsNothing(dgvCards.CurrentRow) Then
                        Exit Sub
                    End If
                    Dim USBCardPacket(64) As Byte
                    USBCardPacket(2) = &H15
                    USBCardPacket(3) = &H7

                    Dim cardID As UInteger
                    ' CUInt throws on card ID text that is not numeric, and the Catch ends the
                    ' whole upload.
                    cardID = CUInt(row.Cells("colCardID").Value.ToString)

                    Dim plain As Byte()
                    Dim responseCard As Byte()

                    plain = AllFFBytes.Clone()
                    ' The four card ID bytes go into bytes 0 to 3 in machine byte order. The date
                    ' bytes that follow are day, month and year minus 2000, all taken from dtpToD.
                    Array.Copy(BitConverter.GetBytes(cardID), plain, 4)
                    plain(4) = &H45 'blacklisting
                    plain(5) = dtpToD.Value.Day
                    plain(6) = dtpToD.Value.Month
                    plain(7) = dtpToD.Value.Year - 2000
                    USBCardPacket(20) = fnCSUM(plain, 0, 15)

                    plain = fnEncrypt(plain, USBEncryptionPW)
                    Array.Copy(plain, 0, USBCardPacket, 4, 16)

                    USBCardPacket(21) = fnCSUM(USBCardPacket, 0, 20)
                    responseCard = USBLock.SendData(USBCardPacket, 0)

                    If IsNothing(responseCard) Then
                        MsgBox(My.Resources.msgNoResponseReader)
                        Exit Sub
                    End If
                    If responseCard(2) < 255 And responseCard(2) > 64 Then
                        ' Status 248 gets its own message; any rejection ends the loop, leaving
                        ' later rows unsent.
                        If responseCard(2) = 248 Then
                            MsgBox(My.Resources.BlacklistmemoryIsfull)
                        Else
                            MsgBox(My.Resources.Commandrejected & responseCard(2).ToString)
                        End If
                        Exit Sub
                    Else
                        ' The database row is updated only after the reader accepts the card. The
                        ' date is written as M/d/yyyy in the invariant culture, so the SQL text
                        ' does not depend on the machine's culture.
                        cmd.CommandText = "update card set blacklisted = 1 , blacklisteduntil=#" & dtpToD.Value.Date.ToString("M/d/yyyy", CultureInfo.InvariantCulture) & "# where cardID = " & cardID.ToString & ""
                        ExecuteQuery()
                        ColorBlacklisted()
                    End If
                End If
            Next
            ' This message is shown after the loop even when no row qualified.
            MsgBox("Blacklist is uploaded to the reader")
        Catch ex As Exception
            MsgBox("Error in " & System.Reflection.MethodBase.GetCurrentMethod().Name() & ", Exception:  ," & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Sends an unencrypted three-byte request, then shows the battery voltage, the low-battery
    ''' flag and the opening counter from the response.
    ''' </summary>
    Private Sub btnBattery_Click(sender As Object, e As EventArgs) Handles btnBattery.Click
        Try
            lblBattery.Visible = True
            ProgressBar1.Visible = True
            With ProgressBar1
                ' The bar works in raw reader units, not volts; raw 120 shows "4.00 V" (120 ×
                ' 0.0333 = 3.996) and fills the bar at 120.
                .Minimum = 90
                .Maximum = 200
            End With

            Dim byteTemp(64) As Byte
            Dim byteResponse() As Byte
            byteTemp(2) = &H4
            byteTemp(3) = &HA3
            byteTemp(4) = &HA7

            byteResponse = USBLock.SendData(byteTemp, 0)

            If IsNothing(byteResponse) Then
                MsgBox(My.Resources.msgNoResponseReader)
                Exit Sub
            End If


            If byteResponse(2) < 255 And byteResponse(2) > 64 Then
                MsgBox("Get product command rejected, response = " & byteResponse(2).ToString)
                Exit Sub
            End If
            Dim battery As Double = byteResponse(4) * 0.0333

            lblBattery.Text = Format(battery, "0.00") & " V"
            Dim batteryValue As Byte = byteResponse(4)
            ' Clamping to 90 to 200 keeps ProgressBar.Value inside its range, since an
            ' out-of-range value would throw.
            If batteryValue > 200 Then
                batteryValue = 200
            End If
            If batteryValue < 90 Then
                batteryValue = 90
            End If
            ProgressBar1.Value = batteryValue

            ' Any nonzero byte 5 shows the low-battery label.
            If byteResponse(5) <> 0 Then
                lblBatteryLow.Visible = True
            Else
                lblBatteryLow.Visible = False
            End If
            ' Bytes 6 to 9 form a UInt32 low byte first, e.g. 10, 1, 0, 0 gives 266.
            Dim monStanje As UInt32 = byteResponse(9)
            monStanje = (monStanje << 8) + byteResponse(8)
            monStanje = (monStanje << 8) + byteResponse(7)
            monStanje = (monStanje << 8) + byteResponse(6)
            lblNoOpenings.Text = "Number of openings:" & monStanje.ToString
        Catch ex As Exception
            MsgBox(System.Reflection.MethodBase.GetCurrentMethod().Name() & ", Exception: ," & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Sums arrData from startByte to endByte, both ends included, so (0, 52) covers 53 bytes. The
    ''' result is the low 8 bits, e.g. a sum of &amp;H1A3 gives &amp;HA3. The array is only read.
    ''' </summary>
    Private Function fnCSUM(ByRef arrData() As Byte, startByte As Integer, endByte As Integer) As Byte
        Dim intCSUMTemp As Integer = 0

        For i As Integer = startByte To endByte
            intCSUMTemp = intCSUMTemp + arrData(i)
        Next
        fnCSUM = intCSUMTemp And &HFF

    End Function

    'Clear the reader
    Private Sub btnClear_Click(sender As Object, e As EventArgs) Handles btnClear.Click
        Try
            If MessageBox.Show(My.Resources.lblResetReader, My.Resources.lblClearReader, MessageBoxButtons.YesNo) <> DialogResult.Yes Then
                Exit Sub
            End If
            Dim USBLockPacket(64) As Byte
            USBLockPacket(2) = &H15
            USBLockPacket(3) = &H5
            Dim plain As Byte() = AllFFBytes.Clone()
            ' byteHotelPass must already hold the decrypted pass; this handler does not load it.
            plain(0) = byteHotelPass(0) ' actual value hotelpass(0)
            plain(1) = byteHotelPass(1) ' actual value hotelpass(1)
            plain(2) = byteHotelPass(2) ' actual value hotelpass(2)
            plain(3) = &HFF 'device type 255 = all
            plain(4) = &H22 'enter clear mode
            USBLockPacket(20) = fnCSUM(plain, 0, 15)

            plain = fnEncrypt(plain, USBEncryptionPW)
            Array.Copy(plain, 0, USBLockPacket, 4, 16)

            USBLockPacket(21) = fnCSUM(USBLockPacket, 0, 20)
            ' The wait cursor covers the blocking send and is reset on both the no-response path
            ' and the response path.
            Me.Cursor = Cursors.WaitCursor
            Dim USBCardResponse() As Byte = USBLock.SendData(USBLockPacket, 0)

            If IsNothing(USBCardResponse) Then
                Me.Cursor = Cursors.Default
                MsgBox(My.Resources.msgNoResponseReader)
                Exit Sub
            End If
            Me.Cursor = Cursors.Default
            If USBCardResponse(2) < 255 And USBCardResponse(2) > 64 Then
                ' The text is looked up under "USBError" plus the code, e.g. "USBError80". A
                ' missing resource key returns Nothing, which concatenates as empty.
                MsgBox(My.Resources.Commandrejected & My.Resources.ResourceManager.GetString("USBError" & USBCardResponse(2).ToString) & " " & USBCardResponse(2).ToString)
                Exit Sub
            Else
                ' The clear is logged only when the reader accepts the command.
                WriteProgramLOG("USBCLEAR", 0, 0)
                MsgBox(My.Resources.msgReaderCleared)
            End If

        Catch ex As Exception
            MsgBox(System.Reflection.MethodBase.GetCurrentMethod().Name() & ", Exception: ," & ex.Message)
        End Try

    End Sub

    'dgvAutoOpen error
    Private Sub dgvAutoOpen_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles dgvAutoOpenINIT.DataError, dgvAutoOpen.DataError
        ' Compares exact types, so only a plain ArgumentException sets Cancel; derived types such
        ' as ArgumentOutOfRangeException, and all other exceptions, leave it False.
        Dim exp As Boolean = e.Exception.GetType.Equals(GetType(ArgumentException))

        e.Cancel = exp
    End Sub

#End Region

End Class
