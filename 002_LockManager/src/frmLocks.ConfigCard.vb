' Builds a configuration card for the lock selected in dgvLocks. It reads the card on a desktop
' reader and formats four sectors starting at g_byteCardSector. It then writes five settings
' blocks (time, info, date/time limit, lock info, timed actions), each encrypted with a per-card
' key, followed by six unencrypted holiday blocks. Finally it records the card in the CARD table
' and the program log. Every reader call reports success as 255, so each step checks that value
' and stops at the first failure; the second handler enables only the time inputs that the click
' handler will read.
Imports System.Globalization
Imports DesktopReader

Partial Public Class frmLocks
    Inherits Form

    Private Sub btnConfigCard_Click(sender As Object, e As EventArgs) Handles btnConfigCard.Click
        Try
            If dgvLocks.SelectedRows.Count = 0 Then
                MsgBox(My.Resources.msgSelectLock)
                Exit Sub
            End If
            ' A value of 255 from both reader wrappers is treated as no reader attached, so the
            ' card is never touched.
            If USBReader.AttachedDevice = 255 AndAlso PROX_USB_X_Reader.AttachedDevice = 255 Then
                MsgBox(My.Resources.DesktopReaderNotConnected)
                Exit Sub
            End If
            ' The button panel stays disabled for the whole write; every Exit Sub inside the Try
            ' re-enables it itself, because those exits skip the final re-enable after End Try.
            FlowLayoutPanelCardButtons.Enabled = False
            Dim resault = DesktopReadersDispatcher.GetCardID()
            If resault.ErrorCode <> 255 Then
                ' The error text is looked up by resource name, so code 4 reads the entry
                ' "USBError4".
                MsgBox(My.Resources.ResourceManager.GetString("USBError" & resault.ErrorCode.ToString))
                FlowLayoutPanelCardButtons.Enabled = True
                Exit Sub
            End If
            ' Only MifareType 8 or 24 is accepted; anything else is reported by its MifareTypes
            ' enum name.
            If resault.MifareType <> 8 AndAlso resault.MifareType <> 24 Then
                MsgBox(My.Resources.CardTypeWrong + vbNewLine + System.Enum.GetName(GetType(ConstantsUSB.MifareTypes), resault.MifareType))
                FlowLayoutPanelCardButtons.Enabled = True
                Exit Sub
            End If
            ' The four ID bytes become a UInt32 in BitConverter byte order; when UIDLength is not
            ' 32, the converted 4-byte form is used. That same source feeds the key below.
            Dim cardID As UInteger = If(resault.UIDLength = 32, BitConverter.ToUInt32(resault.ID, 0), BitConverter.ToUInt32(resault.IDConverted7to4, 0))
            'check if card is not blacklisted
            If CheckIfBlacklisted(cardID) Then
                MsgBox(My.Resources.CardIsBlacklisted)
                FlowLayoutPanelCardButtons.Enabled = True
                Exit Sub
            End If

            'format all blocks that will be used by this card
            For i As Byte = g_byteCardSector To g_byteCardSector + 1
                ' The third format argument matches the key argument later passed to
                ' WriteMifareClassicBlock: 13 for the two settings sectors and 3 for the two
                ' holiday sectors.
                If Not DesktopReadersDispatcher.FormatClassicCard(i, 3, 13) Then
                    FlowLayoutPanelCardButtons.Enabled = True
                    Exit Sub
                End If
            Next
            For i As Byte = g_byteCardSector + 2 To g_byteCardSector + 3
                If Not DesktopReadersDispatcher.FormatClassicCard(i, 13, 3) Then
                    FlowLayoutPanelCardButtons.Enabled = True
                    Exit Sub
                End If
            Next

            ' The buffer is reused for every block; only the time block leaves bytes untouched (5
            ' to 10), so they keep the values cloned from AllFFBytes.
            Dim emptyBytes() As Byte = AllFFBytes.Clone()

            ' The 16-byte key is the first 12 bytes of HEP followed by the 4 card ID bytes, so
            ' each card's blocks are encrypted differently.
            Dim key(15) As Byte
            Array.Copy(HEP, key, 12)
            Array.ConstrainedCopy(If(resault.UIDLength = 32, resault.ID, resault.IDConverted7to4), 0, key, 12, 4)
            ' The stored access password is decrypted, and its first three bytes are placed in
            ' both the time block and the info block.
            Dim strPass As String = tblSistem.Select("Parameter = 'AccessPass'").First.Item("Value1").ToString
            Dim c As Byte() = fnStringToArray(strPass)
            Dim AccessPass As Byte() = fnDecrypt(c, kluc)
            ' The lock row comes from CurrentRow, not SelectedRows. First throws if no LOCKID
            ' matches, which ends in the Catch.
            Dim sect As DataRow = tblLocks.Select("LOCKID = '" & dgvLocks.CurrentRow.Cells("LOCKID").Value.ToString & "'").First

            Dim bytesAutoActions(3) As Byte
            Dim bytesAutoActionsHours(3) As Byte
            Dim bytesAutoActionsMinutes(3) As Byte
            Dim bytesAutoActionsDays(3) As Byte
            For i As Integer = 0 To 3
                ' The action text is matched against the dictionary values; if nothing matches,
                ' the action byte stays 0. The grid must have at least four rows, or this line
                ' throws.
                Dim strAction As String = dgvAutoOpen.Rows(i).Cells("colAction").Value.ToString
                For Each item In dicAutomaticActions
                    If item.Value = strAction Then
                        bytesAutoActions(i) = item.Key
                        Exit For
                    End If
                Next
                ' Day columns 2 to 7 set bits 1 to 6, and column 8 sets bit 0. With columns 2 and
                ' 8 checked, the byte is 0x02 Or 0x01 = 0x03.
                For j As Integer = 0 To 6
                    If dgvAutoOpen.Item(j + 2, i).Value Then
                        If j = 6 Then
                            bytesAutoActionsDays(i) = bytesAutoActionsDays(i) Or 1
                        Else
                            bytesAutoActionsDays(i) = bytesAutoActionsDays(i) Or CByte(1 << (j + 1))
                        End If

                    End If
                Next
                ' Column 9 sets bit 7 (128) on top of the day bits.
                If dgvAutoOpen.Item(9, i).Value Then
                    bytesAutoActionsDays(i) = bytesAutoActionsDays(i) Or 128
                End If
                ' The "c" format ignores culture and expects hh:mm:ss with an optional day part.
                ' For example, "07:30:00" gives hour byte 7 and minute byte 30, and any days are
                ' dropped.
                Dim HoursMinutes As TimeSpan = TimeSpan.ParseExact(dgvAutoOpen.Rows(i).Cells("coltime").Value.ToString, "c", CultureInfo.CurrentCulture)
                bytesAutoActionsHours(i) = HoursMinutes.Hours
                bytesAutoActionsMinutes(i) = HoursMinutes.Minutes
            Next

            Dim LockID As Byte = sect.Item("LOCKID")
            Dim workhours As Integer = sect.Item("workhours").ToString
            Dim workdays As Byte = sect.Item("workdays").ToString
            Dim numEvents As Integer = sect.Item("Events")
            ' Convert.ToByte limits the added minutes to 0 to 255; larger values throw into the
            ' Catch.
            Dim timeAdd As Date = Now.AddMinutes(Convert.ToByte(nudAddMin.Value))
            ' Rebuilding from components drops sub-second parts. Only the time of dtpTime and the
            ' date of dtpDate are used later.
            Dim tmTime As Date = New Date(dtpTime.Value.Year, dtpTime.Value.Month, dtpTime.Value.Day, dtpTime.Value.Hour, dtpTime.Value.Minute, dtpTime.Value.Second)
            Dim tmDate As Date = New Date(dtpDate.Value.Year, dtpDate.Value.Month, dtpDate.Value.Day, dtpDate.Value.Hour, dtpDate.Value.Minute, dtpDate.Value.Second)

            'create time sect
            emptyBytes(0) = AccessPass(0)
            emptyBytes(1) = AccessPass(1)
            emptyBytes(2) = AccessPass(2)
            emptyBytes(3) = &H55
            If cbUpdateTime.Checked Then
                emptyBytes(4) = &H56
            Else
                emptyBytes(4) = &H57
            End If

            ' Bytes 11 to 15 hold the year as an offset from 2000, then month, day, hour and
            ' minute, taken from the add-minutes result or from the two pickers.
            If rbAddMinutes.Checked Then
                emptyBytes(11) = timeAdd.Year - 2000
                emptyBytes(12) = timeAdd.Month
                emptyBytes(13) = timeAdd.Day
                emptyBytes(14) = timeAdd.Hour
                emptyBytes(15) = timeAdd.Minute
            Else
                emptyBytes(11) = tmDate.Year - 2000
                emptyBytes(12) = tmDate.Month
                emptyBytes(13) = tmDate.Day
                emptyBytes(14) = tmTime.Hour
                emptyBytes(15) = tmTime.Minute
            End If

            emptyBytes = fnEncrypt(emptyBytes, key)
            ' Block 0 of the first sector is written with key argument 13, matching the first
            ' format loop.
            Dim retVal As Integer = DesktopReadersDispatcher.WriteMifareClassicBlock(&H60, 13, g_byteCardSector, 0, emptyBytes)
            If retVal <> 255 Then
                MsgBox(My.Resources.ErrorWritingBlock & "0" & vbNewLine + My.Resources.ResourceManager.GetString("USBError" & retVal.ToString))
                FlowLayoutPanelCardButtons.Enabled = True
                Exit Sub
            End If
            'create info sect
            For i As Integer = 0 To 11
                ' Bytes 0 to 11 are cleared so that no ciphertext from the previous block leaks
                ' into this one.
                emptyBytes(i) = 0
            Next
            emptyBytes(12) = AccessPass(0)
            emptyBytes(13) = AccessPass(1)
            emptyBytes(14) = AccessPass(2)
            emptyBytes(15) = LockID

            emptyBytes = fnEncrypt(emptyBytes, key)
            retVal = DesktopReadersDispatcher.WriteMifareClassicBlock(&H60, 13, g_byteCardSector, 1, emptyBytes)
            If retVal <> 255 Then
                MsgBox(My.Resources.ErrorWritingBlock & "1" & vbNewLine + My.Resources.ResourceManager.GetString("USBError" & retVal.ToString))
                FlowLayoutPanelCardButtons.Enabled = True
                Exit Sub
            End If

            'create date time limit sect
            Array.Copy(g_byteDST, emptyBytes, 9)
            ' Shifting a Byte left by 7 keeps only bit 0 of g_byteDST(8), moved to bit 7. The
            ' weekday (Sunday = 0) fills the low bits, so a set bit with a Wednesday gives 0x80 +
            ' 3 = 0x83.
            emptyBytes(8) = emptyBytes(8) << 7
            If rbAddMinutes.Checked Then
                emptyBytes(8) += CByte(Microsoft.VisualBasic.Weekday(timeAdd) - 1)
            Else
                emptyBytes(8) += CByte(Microsoft.VisualBasic.Weekday(tmDate) - 1)
            End If
            ' workhours is split into three little-endian bytes, so 0x123456 becomes 0x56, 0x34,
            ' 0x12 and bits above 24 are dropped.
            emptyBytes(9) = workhours And &HFF
            emptyBytes(10) = (workhours >> 8) And &HFF
            emptyBytes(11) = (workhours >> 16) And &HFF
            emptyBytes(12) = workdays
            emptyBytes(13) = g_byteCardSector
            emptyBytes(14) = &HFF
            emptyBytes(15) = &HFF
            emptyBytes = fnEncrypt(emptyBytes, key)
            retVal = DesktopReadersDispatcher.WriteMifareClassicBlock(&H60, 13, g_byteCardSector, 2, emptyBytes)
            If retVal <> 255 Then
                MsgBox(My.Resources.ErrorWritingBlock & "2" & vbNewLine + My.Resources.ResourceManager.GetString("USBError" & retVal.ToString))
                FlowLayoutPanelCardButtons.Enabled = True
                Exit Sub
            End If

            'create lock info sect
            emptyBytes(0) = 0
            ' The relay text is converted implicitly to a Byte; non-numeric text or a value above
            ' 255 throws into the Catch.
            emptyBytes(1) = txtLockRelay.Text
            emptyBytes(2) = &HFF
            If cbCredit.Checked() Then
                emptyBytes(3) = &HFF
            Else
                emptyBytes(3) = 0
            End If
            If cbCredit.Checked Then
                ' The credit amount is stored low byte first. For 300 this gives 0x2C and 0x01;
                ' values above 65535 overflow the high byte and throw.
                emptyBytes(4) = CInt(txtCreditReduce.Text) And &HFF
                emptyBytes(5) = CInt(txtCreditReduce.Text) >> 8
            Else
                emptyBytes(4) = 0
                emptyBytes(5) = 0
            End If
            ' Only the first two bytes of the Int32 event count are kept, in BitConverter order.
            emptyBytes(6) = BitConverter.GetBytes(numEvents)(0)
            emptyBytes(7) = BitConverter.GetBytes(numEvents)(1)
            If cbBacklight.Checked Then
                emptyBytes(8) = 1
            Else
                emptyBytes(8) = 0
            End If
            If cbTimeAlarm.Checked Then
                emptyBytes(9) = &HFF
            Else
                emptyBytes(9) = 0
            End If
            If cbHolidays.Checked Then
                emptyBytes(10) = 1
            Else
                emptyBytes(10) = 0
            End If
            For i As Integer = 11 To 15
                emptyBytes(i) = &HFF
            Next

            emptyBytes = fnEncrypt(emptyBytes, key)
            retVal = DesktopReadersDispatcher.WriteMifareClassicBlock(&H60, 13, g_byteCardSector + 1, 0, emptyBytes)
            If retVal <> 255 Then
                MsgBox(My.Resources.ErrorWritingBlock & "3" & vbNewLine + My.Resources.ResourceManager.GetString("USBError" & retVal.ToString))
                FlowLayoutPanelCardButtons.Enabled = True
                Exit Sub
            End If

            'list with time actions
            emptyBytes(0) = bytesAutoActions(0)
            emptyBytes(1) = bytesAutoActionsDays(0)
            emptyBytes(2) = bytesAutoActionsHours(0)
            emptyBytes(3) = bytesAutoActionsMinutes(0)
            emptyBytes(4) = bytesAutoActions(1)
            emptyBytes(5) = bytesAutoActionsDays(1)
            emptyBytes(6) = bytesAutoActionsHours(1)
            emptyBytes(7) = bytesAutoActionsMinutes(1)
            emptyBytes(8) = bytesAutoActions(2)
            emptyBytes(9) = bytesAutoActionsDays(2)
            emptyBytes(10) = bytesAutoActionsHours(2)
            emptyBytes(11) = bytesAutoActionsMinutes(2)
            emptyBytes(12) = bytesAutoActions(3)
            emptyBytes(13) = bytesAutoActionsDays(3)
            emptyBytes(14) = bytesAutoActionsHours(3)
            emptyBytes(15) = bytesAutoActionsMinutes(3)
            emptyBytes = fnEncrypt(emptyBytes, key)
            retVal = DesktopReadersDispatcher.WriteMifareClassicBlock(&H60, 13, g_byteCardSector + 1, 1, emptyBytes)
            If retVal <> 255 Then
                MsgBox(My.Resources.ErrorWritingBlock & "4" & vbNewLine + My.Resources.ResourceManager.GetString("USBError" & retVal.ToString))
                FlowLayoutPanelCardButtons.Enabled = True
                Exit Sub
            End If

            'create holidays sect

            Dim nBlock As Integer = 0
            ' Two sectors of three 16-byte blocks hold 96 bytes, which is 24 holidays at 4 bytes
            ' each; enabled holidays past the 24th are not written. Unused slots stay zero.
            Dim hol(96) As Byte
            For j = 0 To 96
                hol(j) = &H0
            Next
            nBlock = 0
            For Each row As DataRow In tblHolidays.Rows
                ' Because of the nBlock check, rows beyond the 24th enabled holiday are skipped
                ' rather than overrunning the buffer.
                If row.Item("Enabled") AndAlso nBlock + 3 < 96 Then  '<------ ignore disabled holidays
                    Dim h1 As Date = row.Item("DateFrom")
                    Dim h2 As Date = row.Item("DateTo")
                    Dim dFromDay, dFromMonth, dToDay, dToMonth As Byte
                    dFromDay = CByte(h1.Day)
                    dFromMonth = CByte(h1.Month)
                    dToDay = CByte(h2.Day)
                    dToMonth = CByte(h2.Month)
                    hol(nBlock) = dFromDay
                    hol(nBlock + 1) = dFromMonth
                    hol(nBlock + 2) = dToDay
                    hol(nBlock + 3) = dToMonth
                    nBlock += 4

                End If
            Next

            ' The 96 holiday bytes are spread over blocks 0 to 2 of each holiday sector in order.
            ' They are written without fnEncrypt and with key argument 3, matching the second
            ' format loop.
            nBlock = 0
            For Sector As Byte = g_byteCardSector + 2 To g_byteCardSector + 3
                For Block As Byte = 0 To 2
                    For i As Integer = 0 To 15
                        emptyBytes(i) = hol(nBlock)
                        nBlock += 1
                    Next
                    retVal = DesktopReadersDispatcher.WriteMifareClassicBlock(&H60, 3, Sector, Block, emptyBytes)
                    If retVal <> 255 Then
                        MsgBox(My.Resources.ErrorWritingBlock & " Sector " & Sector.ToString & " Block " & Block.ToString & vbNewLine + My.Resources.ResourceManager.GetString("USBError" & retVal.ToString))
                        FlowLayoutPanelCardButtons.Enabled = True
                        Exit Sub
                    End If
                Next
            Next
            ' The success message appears once the card is written, before the database update
            ' runs.
            MsgBox(My.Resources.msgConfigCardCreated)

            ' The table is refilled for just this card so the next Select can tell whether to
            ' insert a new row or update the existing one.
            cmd.CommandText = "select * from CARD where cardID = " & cardID & ""
            FillTable("CARD")
            findRow = tblCard.Select("cardID = " & cardID & "")
            If findRow.Length = 0 Then
                ' The # delimiters and invariant month/day/yyyy format keep the date literal
                ' independent of the user's culture. Type &H55 is the same marker written to byte
                ' 3 of the time block.
                cmd.CommandText = "insert into CARD (cardID,type,issuedate,Operator) values (" & cardID & "," & CByte(&H55) & ",#" & Date.Now.ToString("M/d/yyyy HH:mm", CultureInfo.InvariantCulture) & "#," & intOperator & ")"
            Else
                ' An existing card is reset through ResetCard before its row is rewritten as this
                ' configuration card type.
                ResetCard(cardID)
                cmd.CommandText = "update card set type=" & CByte(&H55) & ",issuedate=#" & Date.Now.ToString("M/d/yyyy HH:mm", CultureInfo.InvariantCulture) & "#,Operator=" & intOperator & " where cardID=" & cardID & ""
            End If
            ExecuteQuery()
            WriteProgramLOG("ISSUECARD", cardID, &H55)
        Catch ex As Exception
            ' Any exception, including the conversion and lookup failures above, is reported here,
            ' and control then falls through to re-enable the buttons.
            MsgBox("Error in " & System.Reflection.MethodBase.GetCurrentMethod().Name & ", Exception:  ," + ex.Message)
        End Try
        FlowLayoutPanelCardButtons.Enabled = True
    End Sub

    ''' <summary>
    ''' Handles both radio buttons, enabling only the inputs that btnConfigCard_Click reads for the
    ''' checked option. If neither is checked, the enabled states stay as they were.
    ''' </summary>
    Private Sub rbAddMinutes_CheckedChanged(sender As Object, e As EventArgs) Handles rbAddMinutes.CheckedChanged, rbSpecificTime.CheckedChanged
        If rbAddMinutes.Checked Then
            dtpDate.Enabled = False
            dtpTime.Enabled = False
            nudAddMin.Enabled = True
        ElseIf rbSpecificTime.Checked Then
            dtpDate.Enabled = True
            dtpTime.Enabled = True
            nudAddMin.Enabled = False
        End If
    End Sub

End Class
