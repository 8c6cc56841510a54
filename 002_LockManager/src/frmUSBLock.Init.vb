' Initializes a connected USB lock reader from the form's settings, or clears and reconnects it
' when a lock is already identified. It also copies a card's valid-to date into a date picker when
' the card grid's current cell changes. Initialization sends four packets in order through
' USBLock.SendData: one with three fnEncrypt-ed blocks built from byteHotelPass, HEP, byteLockID,
' the clock and work-time fields; one with the option and auto-open blocks; and two with the
' holiday periods. Every packet carries the low byte of the sum of its plain block bytes and an
' fnCSUM value, and a missing or rejected reply stops the sequence at that packet.
Partial Public Class frmUSBLock
    Inherits System.Windows.Forms.Form

    Private Sub btnInit_Click(sender As Object, e As EventArgs) Handles btnInit.Click
        Try

            'For Clear Device
            If lblLockName.Text <> My.Resources.lblUnknown Then
                btnClear_Click(Nothing, Nothing)
                btnConnect_Click(Nothing, Nothing)
                Exit Sub
            End If

            'Check if selected lock
            If IsNothing(cboLock.SelectedValue) Then
                MsgBox(My.Resources.msgSelectValidLock)
                Exit Sub
            End If

            Dim intCheck As Integer = 0
            ' The fnEncrypt argument used for every encrypted block below is 16 bytes: the first
            ' 12 bytes of kluc followed by four &HFF bytes.
            Dim AES As Byte() = New Byte(15) {}
            Array.Copy(kluc, AES, 12)
            For intByte As Integer = 12 To 15
                AES(intByte) = &HFF
            Next
            ' First throws if tblSistem has no AccessPass row, which ends in the Catch below. The
            ' stored hex text is turned into bytes and decrypted with kluc, and only its first
            ' three bytes are used in the blocks below.
            Dim strHex As String = tblSistem.Select("Parameter = 'AccessPass'").First.Item("Value1").ToString
            byteHotelPass = fnDecrypt(fnStringToArray(strHex), kluc)

            'Prepare Current Date
            Dim dtNow As Date = Now

            'Paket za vnesuvanje na zakluchuvanjeto
            Dim byPaket As Byte() = New Byte(64) {}
            byPaket(2) = &H35
            byPaket(3) = 3
            Dim byMACB As Byte() = AllFFBytes.Clone()
            'Pasivni MACB
            byMACB(0) = byteHotelPass(0)
            byMACB(1) = byteHotelPass(1)
            byMACB(2) = byteHotelPass(2)
            byMACB(3) = &H55
            byMACB(4) = &H55
            byMACB(5) = &HFF
            byMACB(6) = &HFF
            byMACB(7) = &HFF
            byMACB(8) = &HFF
            byMACB(9) = &HFF
            byMACB(10) = &HFF
            ' The year is sent as an offset from 2000, so 2025 is sent as 25.
            byMACB(11) = dtNow.Year - 2000
            byMACB(12) = dtNow.Month
            byMACB(13) = dtNow.Day
            byMACB(14) = dtNow.Hour
            byMACB(15) = dtNow.Minute
            'Checksum
            For intByte As Integer = 0 To 15
                ' intCheck sums the plain bytes of all three blocks before each is encrypted. Only
                ' its low byte is sent, so a total of &H1A3 goes out as &HA3.
                intCheck += byMACB(intByte)
            Next
            byMACB = fnEncrypt(byMACB, AES)
            ' Passing Nothing for an Integer index parameter gives 0, so this copies the whole
            ' block into packet bytes 4 to 19.
            Array.Copy(byMACB, Nothing, byPaket, 4, 16)
            'Aktiven MACB
            Array.Copy(HEP, Nothing, byMACB, Nothing, 12)
            byMACB(12) = byteHotelPass(0)
            byMACB(13) = byteHotelPass(1)
            byMACB(14) = byteHotelPass(2)
            byMACB(15) = byteLockID
            'Checksum
            For intByte As Integer = 0 To 15
                intCheck += byMACB(intByte)
            Next
            byMACB = fnEncrypt(byMACB, AES)
            Array.Copy(byMACB, Nothing, byPaket, 20, 16)
            Dim byteCardSector As Byte = tblOptions.Select("Parameter = 'CardSector'").First.Item("Value1")
            Array.Copy(g_byteDST, Nothing, byMACB, Nothing, 9)
            ' The shift keeps only bit 0 of the ninth g_byteDST byte, moved to bit 7. Adding the
            ' day of week, counted from 0 for Sunday, fills the low bits: a set bit on a Wednesday
            ' gives &H80 + 3 = &H83.
            byMACB(8) <<= 7
            byMACB(8) += Weekday(dtNow, FirstDayOfWeek.Sunday) - 1
            ' intWorkHours is split into three bytes, low byte first, so &H123456 is sent as &H56,
            ' &H34, &H12.
            byMACB(9) = intWorkHours And 255
            byMACB(10) = ((intWorkHours >> 8) And 255)
            byMACB(11) = ((intWorkHours >> 16) And 255)
            byMACB(12) = byteWorkDays
            byMACB(13) = byteCardSector
            byMACB(14) = &HFF
            byMACB(15) = &HFF
            'Checksum
            For intByte As Integer = 0 To 15
                intCheck += byMACB(intByte)
            Next
            byMACB = fnEncrypt(byMACB, AES)
            Array.Copy(byMACB, Nothing, byPaket, 36, 16)
            byPaket(52) = intCheck And 255
            ' The packet checksum covers bytes 0 to 51, so it must be computed after the intCheck
            ' byte is stored at 52.
            byPaket(53) = fnCSUM(byPaket, 0, 52)

            Dim byResponse As Byte() = USBLock.SendData(byPaket, 0)
            If IsNothing(byResponse) Then
                MsgBox(My.Resources.msgNoResponseReader)
                Exit Sub
            End If
            ' Reply codes 65 to 254 count as a rejection; 0 to 64 and 255 are accepted.
            If byResponse(2) < 255 AndAlso byResponse(2) > 64 Then
                MsgBox(My.Resources.Commandrejected & byResponse(2).ToString, , "Sector 1")
                Exit Sub
            End If

            'Paket za inicijalizacija
            intCheck = 0
            byPaket(2) = &H25
            byPaket(3) = 4
            'Prv blok
            byMACB(0) = &H0
            byMACB(1) = intLockRelay
            byMACB(2) = &HFF
            If CreditEnabled Then
                byMACB(3) = &HFF
            Else
                byMACB(3) = &H0
            End If
            If CreditEnabled Then
                byMACB(4) = intCreditReduce And 255
                byMACB(5) = intCreditReduce >> 8
            Else
                byMACB(4) = &H0
                byMACB(5) = &H0
            End If

            ' These are the first two bytes BitConverter gives for intEvents, which on a
            ' little-endian system are its low-order bytes.
            byMACB(6) = BitConverter.GetBytes(intEvents)(0)
            byMACB(7) = BitConverter.GetBytes(intEvents)(1)

            If Backlight Then
                ' Only bit 0 of this byte is used.
                byMACB(8) = 1
            Else
                byMACB(8) = 0
            End If
            If TimeAlarm Then
                byMACB(9) = &HFF
            Else
                byMACB(9) = &H0
            End If
            If Holidays Then
                byMACB(10) = 1
            Else
                byMACB(10) = &H0
            End If
            For intByte As Integer = 11 To 15
                byMACB(intByte) = &HFF
            Next
            'Checksum
            For intByte As Integer = 0 To 15
                intCheck += byMACB(intByte)
            Next
            byMACB = fnEncrypt(byMACB, AES)
            Array.Copy(byMACB, Nothing, byPaket, 4, 16)

            Dim rowLockSettings As DataRow = tblLocks.Select("LOCKID = " & byteLockID).FirstOrDefault

            'Auto-open
            For intRow As Integer = 0 To 3
                ' The grid's action text is mapped back to its dictionary key. If no value
                ' matches, AutoOpenCMD keeps whatever it held before for that row.
                cmdAction = dgvAutoOpenINIT.Rows.Item(intRow).Cells("colaction1").Value.ToString
                'Decode ID of the command
                For Each dicVarijabli As KeyValuePair(Of Byte, String) In dicAutomaticActions
                    If dicVarijabli.Value = cmdAction Then
                        AutoOpenCMD(intRow) = dicVarijabli.Key
                        Exit For
                    End If
                Next

                ' Grid columns 2 to 7 set bits 1 to 6 and column 8 sets bit 0. Column 9 sets bit
                ' 7, so checking columns 2, 8 and 9 gives &H83.
                AutoOpenWD(intRow) = 0
                For i As Integer = 0 To 6
                    If dgvAutoOpenINIT.Item(i + 2, intRow).Value Then
                        If i = 6 Then 'Nedela
                            AutoOpenWD(intRow) = AutoOpenWD(intRow) Or 1
                        Else 'Ponedelnik - Sabota
                            AutoOpenWD(intRow) = AutoOpenWD(intRow) Or (1 << (i + 1))
                        End If
                    End If
                Next

                If dgvAutoOpenINIT.Item(9, intRow).Value Then
                    AutoOpenWD(intRow) = AutoOpenWD(intRow) Or &H80
                End If

                ' The "c" format expects text such as "07:30:00", which gives hour 7 and minute
                ' 30. Text that doesn't parse throws and ends in the Catch.
                AutoOpenHour(intRow) = TimeSpan.ParseExact(dgvAutoOpenINIT.Rows.Item(intRow).Cells("coltime1").Value.ToString, "c", Nothing).Hours
                AutoOpenMinute(intRow) = TimeSpan.ParseExact(dgvAutoOpenINIT.Rows.Item(intRow).Cells("coltime1").Value.ToString, "c", Nothing).Minutes
            Next

            byMACB(0) = AutoOpenCMD(0)
            byMACB(1) = AutoOpenWD(0)
            byMACB(2) = AutoOpenHour(0)
            byMACB(3) = AutoOpenMinute(0)
            byMACB(4) = AutoOpenCMD(1)
            byMACB(5) = AutoOpenWD(1)
            byMACB(6) = AutoOpenHour(1)
            byMACB(7) = AutoOpenMinute(1)
            byMACB(8) = AutoOpenCMD(2)
            byMACB(9) = AutoOpenWD(2)
            byMACB(10) = AutoOpenHour(2)
            byMACB(11) = AutoOpenMinute(2)
            byMACB(12) = AutoOpenCMD(3)
            byMACB(13) = AutoOpenWD(3)
            byMACB(14) = AutoOpenHour(3)
            byMACB(15) = AutoOpenMinute(3)
            'Checksum
            For intByte As Integer = 0 To 15
                intCheck += byMACB(intByte)
            Next
            byMACB = fnEncrypt(byMACB, AES)
            Array.Copy(byMACB, Nothing, byPaket, 20, 16)

            byPaket(36) = intCheck And 255
            byPaket(37) = fnCSUM(byPaket, 0, 36)

            byResponse = USBLock.SendData(byPaket, 0)
            If IsNothing(byResponse) Then
                MsgBox(My.Resources.msgNoResponseReader)
                Exit Sub
            End If
            If byResponse(2) < 255 AndAlso byResponse(2) > 64 Then
                MsgBox(My.Resources.Commandrejected & byResponse(2).ToString)
                Exit Sub
            End If

            'Zapishuvanje na zharenje :)

            Dim intX As Integer = 0
            ' The array holds 97 bytes, all zero at first, so slots without a holiday period are
            ' sent as zeros.
            Dim HolidaysSpan(96) As Byte
            Dim dateDateFrom As Date
            Dim dateDateTo As Date

            Dim dayTF As Byte
            Dim monthTF As Byte
            Dim dayTT As Byte
            Dim monthTT As Byte

            For intX = 0 To 96
                HolidaysSpan(intX) = 0
            Next

            intX = 0
            For Each rowHoliday As DataRow In tblHolidays.Rows
                ' Each enabled period takes four bytes: start day, start month, end day, end
                ' month; the year is dropped. Only 24 periods fit; enabled periods past the 24th
                ' are not sent.
                If rowHoliday.Item("Enabled") AndAlso intX + 3 < 96 Then
                    dateDateFrom = rowHoliday.Item("DateFrom")
                    dateDateTo = rowHoliday.Item("DateTo")

                    dayTF = dateDateFrom.Day
                    monthTF = dateDateFrom.Month
                    dayTT = dateDateTo.Day
                    monthTT = dateDateTo.Month

                    HolidaysSpan(intX) = dayTF
                    HolidaysSpan(intX + 1) = monthTF
                    HolidaysSpan(intX + 2) = dayTT
                    HolidaysSpan(intX + 3) = monthTT
                    intX += 4
                End If
            Next

            Dim intHolidayCount As Integer = 0
            ' Both holiday packets use command &H35 and differ only in the fourth byte. intX is
            ' reused here as the per-packet sum and restarts for each one.
            For intCard As Byte = g_byteInitCardSector + 2 To g_byteInitCardSector + 3 'sector 6&7
                'Restarting the checksum for every sector smile
                If intCard = g_byteInitCardSector + 2 Then
                    intX = 0
                    byPaket(2) = &H35
                    byPaket(3) = &H13
                ElseIf intCard = g_byteInitCardSector + 3 Then
                    intX = 0
                    byPaket(2) = &H35
                    byPaket(3) = &H14
                End If

                ' intHolidayCount keeps counting across both packets, so the first carries array
                ' bytes 0 to 47 (periods 1 to 12) and the second bytes 48 to 95 (periods 13 to
                ' 24). Unlike the earlier blocks, these are copied into the packet without
                ' fnEncrypt.
                For intBlok As Byte = 0 To 2 'Blok
                    For intByte As Integer = 0 To 15
                        byMACB(intByte) = 0
                    Next
                    For intByte As Integer = 0 To 15
                        byMACB(intByte) = HolidaysSpan(intHolidayCount)
                        intHolidayCount += 1
                    Next
                    'Checksum
                    For intByte As Integer = 0 To 15
                        intX += byMACB(intByte)
                    Next
                    If intBlok = 0 Then
                        Array.Copy(byMACB, Nothing, byPaket, 4, 16)
                    ElseIf intBlok = 1 Then
                        Array.Copy(byMACB, Nothing, byPaket, 20, 16)
                    ElseIf intBlok = 2 Then
                        Array.Copy(byMACB, Nothing, byPaket, 36, 16)
                    End If
                Next
                byPaket(52) = intX And 255
                byPaket(53) = fnCSUM(byPaket, 0, 52)

                byResponse = USBLock.SendData(byPaket, 0)
                If IsNothing(byResponse) Then
                    MsgBox(My.Resources.msgNoResponseReader)
                    Exit Sub
                End If
                If byResponse(2) < 255 AndAlso byResponse(2) > 64 Then
                    MsgBox(My.Resources.Getproductcommandrejected & byResponse(2).ToString)
                    Exit Sub
                End If
            Next

            ' The labels switch to the clear-reader text only after all four packets are accepted.
            MsgBox(My.Resources.msgReaderInitialized)
            btnInit.Text = My.Resources.lblClearReader
            gbInitLock.Text = My.Resources.lblClearReader
            WriteProgramLOG("USBINIT", 0, 0)

            btnConnect_Click(Nothing, Nothing)

        Catch ex As Exception
            ' Any exception, including a missing table row or an unparseable time, is only shown.
            ' Packets already accepted by the reader are not undone.
            MsgBox("Error in " & System.Reflection.MethodInfo.GetCurrentMethod.Name & ", Exception:  ," & ex.Message)
        End Try
    End Sub

    ' Menuvanje na pillowsite so Datumi
    Private Sub dgvCards_CurrentCellChanged(sender As Object, e As EventArgs)
        ' The date picker is left unchanged when there is no current row or its valid-to cell is
        ' empty.
        If IsNothing(dgvCards.CurrentRow) OrElse dgvCards.CurrentRow.Cells("colValidTo").Value.ToString = "" Then Exit Sub
        dtpToD.Value = dgvCards.CurrentRow.Cells("colValidTo").Value
    End Sub

End Class
