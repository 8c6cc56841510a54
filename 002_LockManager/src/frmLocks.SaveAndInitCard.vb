' Saves the selected lock's settings to the LOCKS table and writes the same kind of settings,
' encrypted, to a contactless card placed on a desktop reader. btnSave_Click packs checkbox groups
' and the four-row auto-open grid into bitmasks and runs one UPDATE, then RefreshLocks rebuilds
' the lock grid and reselects the row. btnInitCard_Click reads the card UID, formats sectors 1–4,
' builds a per-card key from kluc plus the UID, and writes five encrypted blocks to sectors 1–2
' and the holiday table to sectors 3–4. After a full write it records the card in the CARD table.
' The remaining helpers reset the auto-open grid, localise column headers and gate the edit
' button.
Imports System.Globalization
Imports DesktopReader.ConstantsUSB
Partial Public Class frmLocks
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Validates the name, turns the form controls into numbers and updates the row whose LOCKID is
    ''' in the current lock grid row; any exception is caught and shown in a message box.
    ''' </summary>
    Private Sub btnSave_Click(sender As System.Object, e As System.EventArgs) Handles btnSave.Click
        Try
            Dim intWorkHours As Integer
            Dim intWorkDays As Integer
            Dim intEventType As Integer
            Dim bytePrivacy As Byte

            Dim intLockID As Integer
            Dim intReduceValue As Integer
            Dim strActionName As KeyValuePair(Of Byte, String)

            If txtLockName.Text = "" Then
                MsgBox(My.Resources.msgEnterLockName)
                txtLockName.Focus()
                Exit Sub
            End If

            ' The duplicate-name check runs only when the name differs from editLock; in edit mode
            ' the current LOCKID is excluded so a lock does not clash with itself. Apostrophes are
            ' doubled because the name is embedded in a quoted filter literal.
            If editLock <> txtLockName.Text Then
                findRow = tblLocks.Select("NAME = '" & txtLockName.Text.Replace("'", "''") & "'" & If(Edit, " AND LOCKID <> " & dgvLocks.CurrentRow.Cells("LOCKID").Value.ToString, ""))
                If findRow.Length > 0 Then
                    MsgBox(My.Resources.msgLockExists)
                    Exit Sub
                End If
            End If

            For Each c As Control In flpHours.Controls
                If TypeOf c Is CheckBox Then
                    If (DirectCast(c, CheckBox).Checked) Then
                        ' Each checked hour box sets the bit given by its Tag, e.g. tags 8 and 9
                        ' give 256 + 512 = 768.
                        intWorkHours = intWorkHours + (1 << CInt(c.Tag))
                    End If
                End If
            Next

            For Each chk As CheckBox In flpDays.Controls.OfType(Of CheckBox)()
                If chk.Name = "cbHolidays" Then Continue For 'Ne se odnesuvame vo pravec, ova vo slucaj da ne pise predefiniran tag
                If (chk.Checked) Then
                    intWorkDays = intWorkDays + (1 << CInt(chk.Tag))
                End If
            Next

            ' Event-type Tags are added as they are, so each Tag must already be a distinct bit
            ' value for the sum to work as a mask.
            For Each c As Control In flpEventType.Controls
                If TypeOf c Is CheckBox Then
                    If (DirectCast(c, CheckBox).Checked) Then
                        intEventType = intEventType + CInt(c.Tag)
                    End If
                End If
            Next

            ' One byte per auto-open row; grid columns 2–9 hold eight day checkboxes, and column
            ' index col maps straight to bit col, so columns 0 and 6 checked give 1 + 64 = 65.
            Dim arrayWorkingDays(3) As Byte
            If dgvAutoOpen.Rows.Count <> 0 Then
                For row As Integer = 0 To 3
                    For col As Integer = 0 To 7
                        If CBool(dgvAutoOpen.Item(col + 2, row).Value) Then
                            arrayWorkingDays(row) += CByte(1 << col)
                        End If
                    Next
                Next
            End If


            ' Read before RefreshLocks rebuilds the grid, because CurrentRow changes afterwards.
            intLockID = CType(dgvLocks.CurrentRow.Cells("LOCKID").Value.ToString, Integer)

            intReduceValue = 0
            ' With credit on, an empty or "0" reduce value is stored as 1; with credit off it is
            ' stored as 0.
            If cbCredit.Checked Then
                If txtCreditReduce.Text = "" Or txtCreditReduce.Text = "0" Then
                    intReduceValue = 1
                Else
                    intReduceValue = txtCreditReduce.Text
                End If
            End If

            ' The default relay value is written back into the text box, so the SQL below and a
            ' later card write both see 3.
            If txtLockRelay.Text = "" Then txtLockRelay.Text = "3"


            Dim arrayAutoAction(3) As Byte
            'Za sekoj red vo datagridot da go vrati kluczot(byte) za Dictionary
            For i As Integer = 0 To 3
                ' Each row's action text is matched against the dictionary values to recover its
                ' byte key; a text with no match leaves that row's action at 0.
                For Each strActionName In dicAutomaticActions
                    If strActionName.Value = dgvAutoOpen.Rows.Item(i).Cells("colAction").Value.ToString Then
                        arrayAutoAction(i) = strActionName.Key
                        Exit For
                    End If
                Next
            Next i


            ' Times are stored as invariant "HH:mm" strings. Boolean.GetHashCode yields 1 for True
            ' and 0 for False, so the flags go in as 1/0, and Active is always set to True.
            cmd.CommandText = _
                "UPDATE LOCKS SET " & _
                "NAME='" & txtLockName.Text.Replace("'", "''") & _
                "', DESCRIPTION= '" & txtDescription.Text.Replace("'", "''") & _
                "', task1time='" & CType(dgvAutoOpen.Rows(0).Cells("colTime").Value, Date).ToString("HH:mm", CultureInfo.InvariantCulture) & _
                "',task2time='" & CType(dgvAutoOpen.Rows(1).Cells("colTime").Value, Date).ToString("HH:mm", CultureInfo.InvariantCulture) & _
                "',task3time='" & CType(dgvAutoOpen.Rows(2).Cells("colTime").Value, Date).ToString("HH:mm", CultureInfo.InvariantCulture) & _
                "',task4time='" & CType(dgvAutoOpen.Rows(3).Cells("colTime").Value, Date).ToString("HH:mm", CultureInfo.InvariantCulture) & _
                "',task1Action=" & arrayAutoAction(0) & _
                ",task2Action=" & arrayAutoAction(1) & _
                ",task3Action=" & arrayAutoAction(2) & _
                ",task4Action=" & arrayAutoAction(3) & _
                ",task1WD=" & arrayWorkingDays(0) & _
                ",task2WD=" & arrayWorkingDays(1) & _
                ",task3WD=" & arrayWorkingDays(2) & _
                ",task4WD=" & arrayWorkingDays(3) & _
                ",workhours=" & intWorkHours & _
                ",workdays=" & intWorkDays & _
                ",Privacy = " & bytePrivacy & _
                ",LockRelay=" & CType(txtLockRelay.Text, Integer) & _
                ",events = " & intEventType & _
                ",CreditEnabled= " & cbCredit.Checked.GetHashCode & _
                ",CreditReduce = " & intReduceValue & _
                ",Backlight = " & cbBacklight.Checked.GetHashCode & _
                ",TimeAlarm = " & cbTimeAlarm.Checked.GetHashCode & _
                ",Active = " & True & _
                ",Holidays = " & cbHolidays.Checked.GetHashCode & _
                " WHERE LOCKID = " & dgvLocks.CurrentRow.Cells("LOCKID").Value.ToString()

            ExecuteQuery()
            editEnd()
            RefreshLocks()
            ' Picks the row at index LOCKID − 1, which matches only while the IDs ordered by
            ' RefreshLocks run 1, 2, 3… with no gaps.
            dgvLocks.CurrentCell = dgvLocks.Item("LockID", intLockID - 1)
            intLock = intLockID

            Call WriteProgramLOG("EDITLOCK", 0, 0)
        Catch ex As Exception
            MsgBox("Error in " & System.Reflection.MethodBase.GetCurrentMethod().Name & ", Exception:  ," & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Cancels only when the exception's type is exactly ArgumentException; subclasses such as
    ''' ArgumentOutOfRangeException do not match this equality test.
    ''' </summary>
    Private Sub dgvAutoOpen_DataError(sender As System.Object, e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles dgvAutoOpen.DataError
        Dim blnCancel As Boolean = e.Exception.GetType().Equals(GetType(ArgumentException))
        e.Cancel = blnCancel
    End Sub

    ''' <summary>
    ''' Reloads tblLocks ordered by LOCKID and repopulates the unbound lock grid from it.
    ''' </summary>
    Private Sub RefreshLocks()
        Dim row As DataRow

        cmd.CommandText = "SELECT * FROM LOCKS ORDER BY LOCKID ASC"
        FillTable("LOCKS")

        ' A LOCKS table without a TimeAlarm column gets one added as YESNO, then is reloaded so
        ' tblLocks includes it for btnSave_Click and the card writer.
        If Not CheckIfFieldExist(tblLocks, "TimeAlarm") Then
            cmd.CommandText = "ALTER TABLE LOCKS ADD COLUMN TimeAlarm YESNO"
            ExecuteQuery()
            cmd.CommandText = "SELECT * FROM LOCKS ORDER BY LOCKID ASC"
            FillTable("LOCKS")
        End If

        ' The DataSource is cleared first because Rows.Clear is not allowed on a data-bound
        ' DataGridView.
        dgvLocks.DataSource = Nothing
        dgvLocks.Rows.Clear()

        For Each row In tblLocks.Rows
            ' The third cell is filled with True for every lock, whatever the stored Active value.
            dgvLocks.Rows.Add(row("LOCKID").ToString, row("NAME").ToString, True, row("DESCRIPTION").ToString)
        Next row

    End Sub

    ''' <summary>
    ''' Writes a card for the selected lock. Every early exit re-enables the card buttons, and so
    ''' does the last line after the Try block, so the panel is never left disabled.
    ''' </summary>
    Private Sub btnInitCard_Click(sender As System.Object, e As System.EventArgs) Handles btnInitCard.Click

        Dim ReadIDResault As ReadIDResault
        Dim byteData() As Byte
        Dim strAccessPass As String
        Dim byteAccessPass() As Byte
        Dim bFinalPass() As Byte

        Dim byteLockID As Byte
        Dim intWorkHours As Integer
        Dim byteWorkDays As Byte
        Dim intEvents As Integer

        Dim dateAutoOpenMasterMinutes As Date
        Dim dateChosenTime As Date
        Dim dateChosenDate As Date

        Dim intError As Integer

        Dim intHolidayCounter As Integer
        Dim dateHolidaysFrom As Date
        Dim dateHolidaysTo As Date
        Dim byteHolidaysDayFrom As Byte
        Dim byteHolidaysMonthFrom As Byte
        Dim byteHolidaysDayTo As Byte
        Dim byteHolidaysMonthTo As Byte
        Dim byteHolidayTables As Byte
        Dim byteBrojBlok As Byte
        Dim byteHolidayByteCounter As Integer

        Dim UintCardID As UInteger

        Dim strActionName As KeyValuePair(Of Byte, String)
        Dim intCounter As Integer


        Try
            If dgvLocks.SelectedRows.Count = 0 Then
                MsgBox(My.Resources.msgSelectLock)
                Exit Sub
            End If

            ' Both readers reporting &HFF as attached device is treated as no reader connected.
            If USBReader.AttachedDevice = &HFF AndAlso PROX_USB_X_Reader.AttachedDevice = &HFF Then
                MsgBox(My.Resources.DesktopReaderNotConnected)
                Exit Sub
            End If

            FlowLayoutPanelCardButtons.Enabled = False

            'Kartickata ja dostavuvame na USB readerot
            ReadIDResault = DesktopReadersDispatcher.GetCardID()
            ' The reader layer reports success as &HFF; any other code is shown by loading the
            ' resource string "USBError" plus that code.
            If ReadIDResault.ErrorCode <> &HFF Then
                MsgBox(My.Resources.ResourceManager.GetString("USBError" & ReadIDResault.ErrorCode.ToString()))
                FlowLayoutPanelCardButtons.Enabled = True
                Exit Sub
            End If
            ' Only MifareType values &H8 and &H18 are accepted; any other type is reported by its
            ' MifareTypes enum name.
            If ReadIDResault.MifareType <> &H8 AndAlso ReadIDResault.MifareType <> &H18 Then
                MsgBox(My.Resources.CardTypeWrong & vbCrLf & System.Enum.GetName(GetType(MifareTypes), ReadIDResault.MifareType))
                FlowLayoutPanelCardButtons.Enabled = True
                Exit Sub
            End If

            ' Sectors 1–2 and 3–4 are formatted with the last two arguments swapped; the final
            ' argument matches the value later passed when writing each pair (13 for sectors 1–2,
            ' 3 for the holiday sectors).
            For byteClearSector As Byte = 1 To 2
                If Not DesktopReadersDispatcher.FormatClassicCard(byteClearSector, 3, 13) Then
                    FlowLayoutPanelCardButtons.Enabled = True
                    Exit Sub
                End If
            Next

            For byteClearSector As Byte = 3 To 4
                If Not DesktopReadersDispatcher.FormatClassicCard(byteClearSector, 13, 3) Then
                    FlowLayoutPanelCardButtons.Enabled = True
                    Exit Sub
                End If
            Next

            ' Block 0 starts from AllFFBytes, so bytes 5–10, which are never set below, keep
            ' whatever that array holds.
            byteData = AllFFBytes

            Dim byteAuth(15) As Byte
            ' The encryption key is 12 bytes of kluc followed by 4 UID bytes, so data encrypted
            ' for one card does not decrypt with another card's key.
            Array.Copy(kluc, byteAuth, 12)

            'Za svoi del od zastitniot kluc dodavame podatoci od kartickata
            Array.ConstrainedCopy(If(ReadIDResault.UIDLength = &H20, ReadIDResault.ID, ReadIDResault.IDConverted7to4), 0, byteAuth, 12, 4)

            strAccessPass = tblSistem.Select("Parameter = 'AccessPass'").First()("Value1").ToString
            byteAccessPass = fnStringToArray(strAccessPass)

            ' The stored AccessPass is decrypted with kluc; its first three bytes are placed in
            ' both block 0 and block 1.
            bFinalPass = fnDecrypt(byteAccessPass, kluc)

            Dim rowLocks As DataRow = tblLocks.Select("LOCKID = '" & dgvLocks.CurrentRow.Cells("LOCKID").Value.ToString() & "'").First()

            Dim arrayActions(3) As Byte
            Dim arrayAutoOpenHours(3) As Byte
            Dim arrayAutoOpenMins(3) As Byte
            Dim arrayWorkingDays(3) As Byte

            For intCounter = 0 To 3
                For Each strActionName In dicAutomaticActions
                    If strActionName.Value = dgvAutoOpen.Rows.Item(intCounter).Cells("colAction").Value.ToString Then
                        arrayActions(intCounter) = strActionName.Key
                        Exit For
                    End If
                Next

                ' The card uses a different day layout than the database: grid column 6 maps to
                ' bit 0, column 7 to bit 7, and columns 0–5 to bits 1–6. For example, columns 0
                ' and 6 checked give 2 + 1 = 3 here, where btnSave_Click stores 65.
                For intDay As Integer = 0 To 7
                    If CBool(dgvAutoOpen.Item(intDay + 2, intCounter).Value) Then
                        If intDay = 6 Then
                            arrayWorkingDays(intCounter) = arrayWorkingDays(intCounter) Or CByte(1)
                        ElseIf intDay = 7 Then
                            arrayWorkingDays(intCounter) = arrayWorkingDays(intCounter) Or CByte(128)
                        Else
                            arrayWorkingDays(intCounter) = arrayWorkingDays(intCounter) Or CByte(1 << (intDay + 1))
                        End If
                    End If
                Next

                ' Each time cell is parsed as a TimeSpan in the "c" format, once for the hour and
                ' once for the minute; an unparsable cell throws into the Catch block.
                arrayAutoOpenHours(intCounter) = CByte(TimeSpan.ParseExact(dgvAutoOpen.Rows(intCounter).Cells("coltime").Value.ToString(), "c", Nothing).Hours)
                arrayAutoOpenMins(intCounter) = CByte(TimeSpan.ParseExact(dgvAutoOpen.Rows(intCounter).Cells("coltime").Value.ToString(), "c", Nothing).Minutes)
            Next

            ' Lock ID, hours, days and events come from the saved LOCKS row, not from the form, so
            ' unsaved edits in those boxes do not reach the card.
            byteLockID = CByte(rowLocks("LOCKID"))
            intWorkHours = CInt(rowLocks("workhours").ToString())
            byteWorkDays = CByte(rowLocks("workdays").ToString())
            intEvents = CInt(rowLocks("Events"))

            'Vo minuti, vreme za nadoagjanje na lokot (addminutes)
            dateAutoOpenMasterMinutes = Now.AddMinutes(Convert.ToByte(nudAddMin.Value))

            'Convert na edit controlot vo date format
            dateChosenTime = New Date(dtpTime.Value.Year, dtpTime.Value.Month, dtpTime.Value.Day, dtpTime.Value.Hour, dtpTime.Value.Minute, dtpTime.Value.Second)

            dateChosenDate = New Date(dtpDate.Value.Year, dtpDate.Value.Month, dtpDate.Value.Day, dtpDate.Value.Hour, dtpDate.Value.Minute, dtpDate.Value.Second)

            'BLOK 0
            byteData(0) = bFinalPass(0)
            ' Block 0 layout: bytes 0–2 are the password bytes, bytes 3–4 are &H55, and bytes
            ' 11–15 are year−2000, month, day, hour and minute, so the year must lie between 2000
            ' and 2255 to fit a byte.
            byteData(1) = bFinalPass(1)
            byteData(2) = bFinalPass(2)
            byteData(3) = &H55
            byteData(4) = &H55

            ' In add-minutes mode the timestamp is now plus nudAddMin minutes. Otherwise the day
            ' comes from dtpDate and the hour and minute from dtpTime.
            If rbAddMinutes.Checked Then
                'Data za nadoagjanje na lokot (addminutes)
                byteData(11) = CByte(dateAutoOpenMasterMinutes.Year - 2000)
                byteData(12) = CByte(dateAutoOpenMasterMinutes.Month)
                byteData(13) = CByte(dateAutoOpenMasterMinutes.Day)
                byteData(14) = CByte(dateAutoOpenMasterMinutes.Hour)
                byteData(15) = CByte(dateAutoOpenMasterMinutes.Minute)
            Else
                'Vo denovi (vo odnos na date poleto)

                byteData(11) = CByte(dateChosenDate.Year - 2000)
                byteData(12) = CByte(dateChosenDate.Month)
                byteData(13) = CByte(dateChosenDate.Day)
                byteData(14) = CByte(dateChosenTime.Hour)
                byteData(15) = CByte(dateChosenTime.Minute)
            End If

            'Sifriraj ja matrata
            byteData = fnEncrypt(byteData, byteAuth)

            'Snimanje na podatocite
            intError = DesktopReadersDispatcher.WriteMifareClassicBlock(&H60, 13, 1, 0, byteData)
            If intError <> &HFF Then
                MsgBox(My.Resources.ErrorWritingBlock & "0" & vbCrLf & My.Resources.ResourceManager.GetString("USBError" & intError.ToString()))
                FlowLayoutPanelCardButtons.Enabled = True
                Exit Sub
            End If


            'BLOK 1 LockKind
            Array.Copy(HEP, byteData, 12)
            byteData(12) = bFinalPass(0)
            byteData(13) = bFinalPass(1)
            byteData(14) = bFinalPass(2)
            byteData(15) = byteLockID


            'Sifriraj ja matrata
            byteData = fnEncrypt(byteData, byteAuth)

            'Snimanje na podatocite
            intError = DesktopReadersDispatcher.WriteMifareClassicBlock(&H60, 13, 1, 1, byteData)
            If intError <> &HFF Then
                MsgBox(My.Resources.ErrorWritingBlock & "1" & vbCrLf & My.Resources.ResourceManager.GetString("USBError" & intError.ToString()))
                FlowLayoutPanelCardButtons.Enabled = True
                Exit Sub
            End If

            'blok 2
            Array.Copy(g_byteDST, byteData, 9)

            ' Shifting the Byte left by 7 keeps only the lowest bit of g_byteDST(8), moved to bit
            ' 7. The weekday (Sunday = 0 … Saturday = 6) is then added into the low bits, e.g. bit
            ' set plus Saturday gives 128 + 6 = 134.
            byteData(8) = byteData(8) << 7


            If rbAddMinutes.Checked Then
                byteData(8) += CByte(Weekday(dateAutoOpenMasterMinutes, FirstDayOfWeek.Sunday) - 1)
            Else
                byteData(8) += CByte(Weekday(dateChosenDate, FirstDayOfWeek.Sunday) - 1)
            End If
            ' The 24 hour bits are split little-endian across three bytes, e.g. 131328 (bits 8 and
            ' 17) becomes 0, 1, 2.
            byteData(9) = intWorkHours And &HFF   'intWorkHours -  AND 255
            byteData(10) = (intWorkHours >> 8) And &HFF   '(intWorkHours SHR 8) AND 255
            byteData(11) = (intWorkHours >> 16) And &HFF  '(intWorkHours SHR 16) AND 255
            byteData(12) = byteWorkDays
            byteData(13) = g_byteCardSector
            byteData(14) = &HFF
            byteData(15) = &HFF


            'Sifriraj ja matrata
            byteData = fnEncrypt(byteData, byteAuth)

            'Snimanje na podatocite            
            intError = DesktopReadersDispatcher.WriteMifareClassicBlock(&H60, 13, 1, 2, byteData)
            If intError <> &HFF Then
                MsgBox(My.Resources.ErrorWritingBlock & "2" & vbCrLf & My.Resources.ResourceManager.GetString("USBError" & intError.ToString()))
                FlowLayoutPanelCardButtons.Enabled = True
                Exit Sub
            End If

            'BLOK 3 
            'BLOCK 3.0.(lockrelayid, byte creditmode, reduce,extra time zone bytes)
            byteData(0) = 0
            ' The relay value must parse to 0–255 or the conversion throws into the Catch block.
            byteData(1) = CType(txtLockRelay.Text, Byte)
            byteData(2) = &HFF

            If cbCredit.Checked Then
                'credit enabled
                byteData(3) = &HFF
            Else
                'credit disabled
                byteData(3) = 0
            End If


            If cbCredit.Checked Then
                ' The credit reduce value is written low byte first, e.g. 300 gives 44 then 1. It
                ' is read straight from the text box rather than through the default-to-1 rule
                ' used when saving.
                byteData(4) = (CType(txtCreditReduce.Text, Integer) And &HFF)
                byteData(5) = CType(txtCreditReduce.Text, Integer) >> 8
            Else
                byteData(4) = 0
                byteData(5) = 0
            End If


            ' Takes the first two bytes BitConverter produces, which on a little-endian machine
            ' are the two low-order bytes of the events mask.
            byteData(6) = BitConverter.GetBytes(intEvents)(0)
            byteData(7) = BitConverter.GetBytes(intEvents)(1)


            If cbBacklight.Checked Then
                byteData(8) = CByte(1 << 0)
            Else
                byteData(8) = 0
            End If

            'forma rucno daden alarm
            If cbTimeAlarm.Checked Then
                byteData(9) = &HFF
            Else
                byteData(9) = 0
            End If

            If cbHolidays.Checked Then
                byteData(10) = 1
            Else
                byteData(10) = 0
            End If

            For intCounter = 11 To 15 'Block 3.0 11th,12th 13th,14th and 15th byte
                byteData(intCounter) = &HFF
            Next


            'Sifriraj ja matrata
            byteData = fnEncrypt(byteData, byteAuth)

            'Snimanje na podatocite
            intError = DesktopReadersDispatcher.WriteMifareClassicBlock(&H60, 13, 2, 0, byteData)
            If intError <> &HFF Then
                MsgBox(My.Resources.ErrorWritingBlock & "3" & vbCrLf & My.Resources.ResourceManager.GetString("USBError" & intError.ToString()))
                FlowLayoutPanelCardButtons.Enabled = True
                Exit Sub
            End If

            'Block 3.1 (action open,event open,time,minutes)
            byteData(0) = arrayActions(0)
            byteData(1) = arrayWorkingDays(0)
            byteData(2) = arrayAutoOpenHours(0)
            byteData(3) = arrayAutoOpenMins(0)
            byteData(4) = arrayActions(1)
            byteData(5) = arrayWorkingDays(1)
            byteData(6) = arrayAutoOpenHours(1)
            byteData(7) = arrayAutoOpenMins(1)
            byteData(8) = arrayActions(2)
            byteData(9) = arrayWorkingDays(2)
            byteData(10) = arrayAutoOpenHours(2)
            byteData(11) = arrayAutoOpenMins(2)
            byteData(12) = arrayActions(3)
            byteData(13) = arrayWorkingDays(3)
            byteData(14) = arrayAutoOpenHours(3)
            byteData(15) = arrayAutoOpenMins(3)

            'Sifriraj ja matrata
            byteData = fnEncrypt(byteData, byteAuth)

            'Snimanje na podatocite
            intError = DesktopReadersDispatcher.WriteMifareClassicBlock(&H60, 13, 2, 1, byteData)
            If intError <> &HFF Then
                MsgBox(My.Resources.ErrorWritingBlock & "4" & vbCrLf & My.Resources.ResourceManager.GetString("USBError" & intError.ToString()))
                FlowLayoutPanelCardButtons.Enabled = True
                Exit Sub
            End If


            'Pravime niza od site praznici od sitie tabeli so praznici
            intHolidayCounter = 0

            ' The buffer holds 97 bytes at 4 per enabled holiday (day from, month from, day to,
            ' month to), and the years are dropped. The six holiday blocks take 96 bytes, so 24
            ' holidays fit; enabled holidays past the 24th are not written to the card.
            Dim byteHolidaysAll(96) As Byte

            For intHolidayCounter = 0 To 96
                byteHolidaysAll(intHolidayCounter) = 0
            Next

            intHolidayCounter = 0
            ' Holidays are packed in tblHolidays row order; disabled rows are skipped without
            ' leaving a gap.
            For Each rowHolidays As DataRow In tblHolidays.Rows
                If CType(rowHolidays("Enabled"), Boolean) AndAlso intHolidayCounter + 3 < 96 Then
                    dateHolidaysFrom = rowHolidays("DateFrom")
                    dateHolidaysTo = rowHolidays("DateTo")
                    byteHolidaysDayFrom = CType(dateHolidaysFrom.Day, Byte)
                    byteHolidaysMonthFrom = CType(dateHolidaysFrom.Month, Byte)
                    byteHolidaysDayTo = CType(dateHolidaysTo.Day, Byte)
                    byteHolidaysMonthTo = CType(dateHolidaysTo.Month, Byte)

                    byteHolidaysAll(intHolidayCounter) = byteHolidaysDayFrom
                    byteHolidaysAll(intHolidayCounter + 1) = byteHolidaysMonthFrom
                    byteHolidaysAll(intHolidayCounter + 2) = byteHolidaysDayTo
                    byteHolidaysAll(intHolidayCounter + 3) = byteHolidaysMonthTo
                    intHolidayCounter += 4

                End If

            Next

            byteHolidayByteCounter = 0
            ' Two sectors times three blocks times 16 bytes read indices 0–95 of the buffer.
            ' Unused slots stay 0 from the clearing loop above.
            For byteHolidayTables = 3 To 4
                For byteBrojBlok = 0 To 2    'Treti i cetvrti sektor imaat tri bloka
                    For intCounter = 0 To 15
                        byteData(intCounter) = 0
                    Next

                    For intByte As Integer = 0 To 15
                        byteData(intByte) = byteHolidaysAll(byteHolidayByteCounter)
                        byteHolidayByteCounter = byteHolidayByteCounter + 1
                    Next

                    'Snimanje na podatocite
                    intError = DesktopReadersDispatcher.WriteMifareClassicBlock(&H60, 3, byteHolidayTables, byteBrojBlok, byteData)
                    If intError <> &HFF Then
                        MsgBox(My.Resources.ErrorWritingBlock & " Sector " & byteHolidayTables.ToString & " Block " & byteBrojBlok.ToString & vbCrLf & My.Resources.ResourceManager.GetString("USBError" & intError.ToString()))
                        FlowLayoutPanelCardButtons.Enabled = True
                        Exit Sub
                    End If
                Next
            Next

            ' Reaching this point means every block was written; the database is updated only
            ' after a complete card write.
            MsgBox(My.Resources.msgInitCardCreated)

            ' The card ID is the UID as a UInt32, taken from the 4-byte ID or from its 7-to-4
            ' converted form, the same choice used for the key.
            UintCardID = If(ReadIDResault.UIDLength = &H20, BitConverter.ToUInt32(ReadIDResault.ID, 0), BitConverter.ToUInt32(ReadIDResault.IDConverted7to4, 0))

            cmd.CommandText = "select * from CARD where cardID = " & UintCardID & ""
            FillTable("CARD")

            findRow = tblCard.Select("cardID = " & UintCardID & "")
            ' A new UID is inserted; a known one is first passed to ResetCard and then updated.
            ' Both use type 85, the current operator, and an issue date in invariant M/d/yyyy
            ' format inside # delimiters.
            If findRow.Length = 0 Then
                cmd.CommandText = "insert into CARD (cardID,type,issuedate,Operator) values (" & UintCardID & "," & CByte(85) & ",#" & Now.ToString("M/d/yyyy HH:mm", CultureInfo.InvariantCulture) & "#," & intOperator & ")"
            Else
                ResetCard(UintCardID)
                cmd.CommandText = "update card set type=" & CByte(85) & ",issuedate=#" & Now.ToString("M/d/yyyy HH:mm", CultureInfo.InvariantCulture) & "#,Operator=" & intOperator & " where cardID=" & UintCardID & ""
            End If
            ExecuteQuery()
            WriteProgramLOG("ISSUECARD", UintCardID, 85)

        Catch ex As Exception
            MsgBox("Error in " & System.Reflection.MethodBase.GetCurrentMethod().Name & ", Exception:  ," & ex.Message)
        End Try
        FlowLayoutPanelCardButtons.Enabled = True
    End Sub

    ''' <summary>
    ''' Loads column headers from resources keyed by column index. On Error Resume Next makes a
    ''' missing resource or failed assignment skip that column, not stop the loop.
    ''' </summary>
    Private Sub subTekstVo_dgv()
        On Error Resume Next

        Dim intCounter As Integer

        For intCounter = 0 To dgvLocks.Columns.Count - 1
            dgvLocks.Columns(intCounter).HeaderText = My.Resources.ResourceManager.GetString("frmLocks_dgvLockCol" & intCounter.ToString)
        Next

        ' The loop stops at Count − 2, so the last auto-open column keeps its designer header.
        For intCounter = 0 To dgvAutoOpen.Columns.Count - 2
            dgvAutoOpen.Columns(intCounter).HeaderText = My.Resources.ResourceManager.GetString("frmLocks_dgvAutoOpenCol" & intCounter.ToString)
        Next
    End Sub

    ''' <summary>
    ''' Rebuilds the four auto-open rows at "00:00" with the action whose dictionary key is 0;
    ''' baseOpen is never assigned, so it stays 0 and every day checkbox starts unchecked.
    ''' </summary>
    Private Sub ResetFields()
        Dim baseOpen As Byte
        dgvAutoOpen.Rows.Clear()

        Dim strAction = dicAutomaticActions(0)

        For j As Integer = 0 To 3
            dgvAutoOpen.Rows.Add("00:00", strAction)
            For i As Integer = 0 To 7
                dgvAutoOpen(i + 2, j).Value = ((baseOpen And CByte(Math.Pow(2, CType(i, Double)))) > 0)
            Next
        Next
        nudAddMin.Value = 5
    End Sub

    ''' <summary>
    ''' Wired to btnEdit; enters edit mode only when a lock row is selected.
    ''' </summary>
    Private Sub btnEnable_Click(sender As Object, e As EventArgs) Handles btnEdit.Click
        If dgvLocks.SelectedRows.Count <> 0 Then
            EnableAdd()
        Else
            MsgBox(My.Resources.msgSelectLock)
        End If
    End Sub

End Class
