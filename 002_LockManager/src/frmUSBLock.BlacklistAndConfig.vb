' Sends blacklist and query commands to the USB reader and mirrors the results in the card
' database and the form's grids. Each command is built in a 65-byte buffer: command code in byte
' 2, sub-command in byte 3, and for blacklist commands an encrypted 16-byte block at bytes 4–19
' with check bytes at 20 and 21. USBLock.SendData returns the reply, and byte 2 of the reply is
' read as a status. The database is updated only after the reader accepts a command, so the grid
' and table follow the reader's state. The lock combo and the configuration reader both fill
' automatic-action grids from a 4-task layout keyed through dicAutomaticActions.
Imports USBDevice
Imports System.Globalization

Partial Public Class frmUSBLock
    Inherits System.Windows.Forms.Form

#Region "Blacklist"


    ''' <summary>
    ''' Blacklists the selected card until the date in dtpToD, on the reader first and then in the
    ''' CARD table.
    ''' </summary>
    Private Sub btnAddBL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddBL.Click
        Try
            If IsNothing(dgvCards.CurrentRow) Then Exit Sub
            ' Declares indexes 0..64, so 65 bytes; unset bytes stay zero.
            Dim arToSend(64) As Byte
            Dim arResp() As Byte
            Dim iCardID As UInteger
            ' Blacklist command 
            arToSend(2) = &H15
            ' Add to blacklist sub-command 
            arToSend(3) = &H7
            iCardID = CType(dgvCards.CurrentRow.Cells("colCardID").Value, UInteger)
            ' The plain block starts as a copy of AllFFBytes and is overwritten with card id,
            ' marker and date before encryption.
            Dim arSwap As Byte() = AllFFBytes.Clone()
            ' SWAP card id bytes
            Dim arCardIDBytes() As Byte = BitConverter.GetBytes(iCardID)
            ' BitConverter uses machine byte order, so on a little-endian PC card 0x01020304 is
            ' stored as 04 03 02 01.
            Array.Copy(arCardIDBytes, arSwap, 4)
            arSwap(4) = &H45
            arSwap(5) = dtpToD.Value.Day
            arSwap(6) = dtpToD.Value.Month
            ' Year is sent as an offset, e.g. 2025 becomes 25; a year below 2000 or above 2255
            ' does not fit a Byte and raises an exception, which the Catch below reports.
            arSwap(7) = dtpToD.Value.Year - 2000
            ' The check byte is taken over the plain block before encryption, so it must be
            ' computed before fnEncrypt replaces arSwap.
            arToSend(20) = fnCSUM(arSwap, 0, 15)
            arSwap = fnEncrypt(arSwap, USBEncryptionPW)
            Array.Copy(arSwap, 0, arToSend, 4, 16)

            ' Computed last, once the header, encrypted block and byte 20 are all in place.
            arToSend(21) = fnCSUM(arToSend, 0, 20)
            arResp = USBLock.SendData(arToSend, 10)
            If IsNothing(arResp) Then
                MsgBox(My.Resources.msgNoResponseReader)
                Exit Sub
            End If
            ' Status 0x41..0xFE means rejection; 0xFF and anything up to 0x40 count as success.
            ' For example 0xF8 reports a full blacklist and 0xD0 reports a generic rejection with
            ' code 208.
            If arResp(2) < &HFF AndAlso arResp(2) > &H40 Then
                If arResp(2) = &HF8 Then
                    MsgBox(My.Resources.BlacklistmemoryIsfull)
                Else
                    MsgBox(My.Resources.Commandrejected & arResp(2).ToString)
                End If
            Else
                ' The # delimiters form a date literal, and the invariant M/d/yyyy format keeps it
                ' independent of the PC's locale, e.g. 5 March 2025 becomes #3/5/2025#.
                cmd.CommandText = "update card Set blacklisted = 1 , blacklisteduntil=#" & dtpToD.Value.Date.ToString("M/d/yyyy", CultureInfo.InvariantCulture) & "# where cardID = " & iCardID.ToString & ""
                ExecuteQuery()
                dgvCards.CurrentRow.Cells(0).Style.BackColor = Color.Red
                dgvCards.CurrentRow.Cells("colBlacklisted").Value = "True"

            End If
        Catch ex As Exception
            MsgBox(System.Reflection.MethodInfo.GetCurrentMethod().Name & ", Exception: ," & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Colours the first cell of every card row: red when the Blacklisted cell's text is "True",
    ''' aquamarine otherwise, including when the cell is empty.
    ''' </summary>
    Private Sub ColorBlacklisted()
        For Each row As DataGridViewRow In dgvCards.Rows
            If Not IsNothing(row.Cells("colBlacklisted").Value) AndAlso row.Cells("colBlacklisted").Value.ToString = "True" Then
                row.Cells(0).Style.BackColor = Color.Red
            Else
                row.Cells(0).Style.BackColor = Color.Aquamarine
            End If
        Next
    End Sub


    ''' <summary>
    ''' Removes the selected card from the reader's blacklist and clears its flag in the CARD table;
    ''' the block carries the card id and marker 0x46 but no date.
    ''' </summary>
    Private Sub btnRemoveBL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemoveBL.Click
        Try
            If IsNothing(dgvCards.CurrentRow) Then Exit Sub
            Dim arToSend(64) As Byte
            Dim arResp() As Byte
            Dim iCardID As UInteger
            ' Blacklist command 
            arToSend(2) = &H15
            ' Remove from blacklist sub-command 
            arToSend(3) = &H8

            iCardID = CType(dgvCards.CurrentRow.Cells("colCardID").Value, UInteger)
            Dim arSwap As Byte() = AllFFBytes.Clone()
            ' SWAP card id bytes
            Dim arCardIDBytes() As Byte = BitConverter.GetBytes(iCardID)
            Array.Copy(arCardIDBytes, arSwap, 4)
            arSwap(4) = &H46 ' F, BL Card FF FF FF FF FF FF FF FF F F  
            arToSend(20) = fnCSUM(arSwap, 0, 15)
            arSwap = fnEncrypt(arSwap, USBEncryptionPW)
            Array.Copy(arSwap, 0, arToSend, 4, 16)
            arToSend(21) = fnCSUM(arToSend, 0, 20)
            arResp = USBLock.SendData(arToSend, 0)
            If IsNothing(arResp) Then
                MsgBox(My.Resources.msgNoResponseReader)
                Exit Sub
            End If

            ' Same status rule as adding; 0xD3 is reported as an unknown card or expired blacklist
            ' entry.
            If arResp(2) < &HFF AndAlso arResp(2) > &H40 Then
                If arResp(2) = &HD3 Then
                    MsgBox(My.Resources.Carddoesnotexistorblacklistisexpired)
                Else
                    MsgBox(My.Resources.Commandrejected & arResp(2).ToString)
                End If
            Else
                cmd.CommandText = "update card Set blacklisted = 0 where cardID = " & iCardID.ToString & ""
                ExecuteQuery()
                dgvCards.CurrentRow.Cells(0).Style.BackColor = Color.Aquamarine
                dgvCards.CurrentRow.Cells("colBlacklisted").Value = "False"
            End If
        Catch ex As Exception
            MsgBox(System.Reflection.MethodInfo.GetCurrentMethod().Name & ", Exception: ," & ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' Clears the reader's whole blacklist; the block carries only marker 0x47 and no card id, yet
    ''' a selected row is still required before the command is sent.
    ''' </summary>
    Private Sub btnRemoveAllBL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemoveAllBL.Click
        Try
            If IsNothing(dgvCards.CurrentRow) Then Exit Sub
            Dim arToSend(64) As Byte
            Dim arResp() As Byte
            Dim iCardID As UInteger

            ' Blacklist command 
            arToSend(2) = &H15
            ' Remove all from blacklist sub-command 
            arToSend(3) = &H9
            iCardID = CType(dgvCards.CurrentRow.Cells("colCardID").Value, UInteger)
            BLCardType = &H47 ' G, BL Card FF FF FF FF FF FF FF FF G F   
            Dim arSwap As Byte() = AllFFBytes.Clone()
            arSwap(4) = &H47

            arToSend(20) = fnCSUM(arSwap, 0, 15)
            arSwap = fnEncrypt(arSwap, USBEncryptionPW)
            Array.Copy(arSwap, 0, arToSend, 4, 16)

            arToSend(21) = fnCSUM(arToSend, 0, 20)
            arResp = USBLock.SendData(arToSend, 0)
            If IsNothing(arResp) Then
                MsgBox(My.Resources.msgNoResponseReader)
                Exit Sub
            End If
            If arResp(2) < &HFF AndAlso arResp(2) > &H40 Then
                MsgBox(My.Resources.Commandrejected & arResp(2).ToString)
            Else
                ' No WHERE clause: every card row is un-blacklisted and its blacklistedCardID
                ' reset.
                cmd.CommandText = "update card Set blacklisted = 0,blacklistedCardID = 0"
                ExecuteQuery()
                For Each row As DataGridViewRow In dgvCards.Rows
                    row.Cells(0).Style.BackColor = Color.Aquamarine
                    ' Stores a Boolean; its text "False" is what ColorBlacklisted compares
                    ' against.
                    row.Cells("colBlacklisted").Value = False
                Next

            End If


        Catch ex As Exception
            MsgBox(System.Reflection.MethodInfo.GetCurrentMethod().Name & ", Exception: ," & ex.Message)

        End Try
    End Sub

#End Region


    ' Get Configuration 
    Private Sub btnGetConfig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGetConfig.Click
        ' Reads the reader's configuration and spreads it over the configuration tab.
        Try
            Dim arToSend(64) As Byte

            'Command code 0x04
            arToSend(2) = 4
            'Sub-code- 166 is for configuration 
            arToSend(3) = &HA2
            arToSend(4) = &HA6
            Dim arResponse() As Byte = USBLock.SendData(arToSend, 0)
            If IsNothing(arResponse) Then
                MsgBox(My.Resources.msgNoResponseReader)
                Exit Sub
            End If

            ' The reply must echo sub-command 0xA2 in byte 3. Here any status above 0x40,
            ' including 0xFF, is a rejection, and its text is looked up by code, e.g. status 211
            ' uses resource "USBError211".
            If arResponse(3) = &HA2 Then
                If arResponse(2) > &H40 Then
                    MsgBox(My.Resources.Commandrejected & My.Resources.ResourceManager.GetString("USBError" & arResponse(2).ToString) & " " & arResponse(2).ToString)
                    Exit Sub
                End If
                Dim i As Integer = 0
                Dim arCardResp(15) As Byte
                Dim arCreditResp(15) As Byte
                Dim arDSTResp(15) As Byte

                ' Three separately encrypted 16-byte blocks follow at offsets 4, 20 and 36, and
                ' each is decrypted on its own.
                Array.Copy(arResponse, 4, arCardResp, 0, 16)
                arCardResp = fnDecrypt(arCardResp, USBEncryptionPW)
                Array.Copy(arResponse, 20, arCreditResp, 0, 16)
                arCreditResp = fnDecrypt(arCreditResp, USBEncryptionPW)
                Array.Copy(arResponse, 36, arDSTResp, 0, 16)
                arDSTResp = fnDecrypt(arDSTResp, USBEncryptionPW)

                ' Shown as day/month/year hour:minute from card bytes 2, 1, 0, 3, 4; bytes 25, 3,
                ' 14, 9, 5 give "14/03/25 09:05". The year byte is not padded.
                txtConfigDate.Text = Addzero(arCardResp(2)) & "/" & Addzero(arCardResp(1)) & "/" & arCardResp(0) & " " & Addzero(arCardResp(3)) & ":" & Addzero(arCardResp(4))
                ' The text is displayed first and only then checked, so an out-of-range value
                ' still appears alongside the warning.
                If arCardResp(2) = 0 OrElse arCardResp(2) > 31 OrElse arCardResp(1) = 0 OrElse arCardResp(1) > 12 OrElse arCardResp(3) > 23 OrElse arCardResp(4) > 59 Then
                    MsgBox(My.Resources.msgWrongResponseFromReader)
                End If
                'highest bit in Byte 1 - if set, DST is enabled
                cbDST.Checked = arCreditResp(1) > &H7F
                lblDSTSummer.Enabled = cbDST.Checked
                lblDSTWinter.Enabled = cbDST.Checked

                ' The DST dates take day, month and hour from card bytes 12, 11, 10 (summer) and
                ' credit byte 0 with card bytes 15 and 14 (winter); the year is always the PC's
                ' current year.
                lblDSTSummer.Text = Addzero(arCardResp(12)).ToString & "/" & Addzero(arCardResp(11)).ToString & "/" & DateTime.Now.Year & "   " & Addzero(arCardResp(10)).ToString & ":00"
                lblDSTWinter.Text = Addzero(arCreditResp(0)).ToString & "/" & Addzero(arCardResp(15)).ToString & "/" & DateTime.Now.Year & "   " & Addzero(arCardResp(14)).ToString & ":00"
                ' The low three bits are the weekday with 0 meaning Sunday; adding 7 turns 0 into
                ' 7, which WeekdayName with a Monday-first week shows as Sunday. The highest byte
                ' with low bits 0 is 0xF8, so the addition cannot overflow.
                If (arCreditResp(1) And &H7) = 0 Then 'this is to treat the sunday
                    arCreditResp(1) += 7
                End If

                txtWD.Text = WeekdayName(arCreditResp(1) And &H7, False, FirstDayOfWeek.Monday)
                txtLTO.Text = arCreditResp(8).ToString & " " & "sec"
                Dim strLOR As String = arCreditResp(9).ToString
                If arCreditResp(10) = 0 Then
                    txtCreditStatus.Text = My.Resources.AutomaticActions0
                Else
                    txtCreditStatus.Text = My.Resources.cbEnabled
                End If

                If (arCreditResp(15) And &H2) = &H2 Then
                    txtHolidays.Text = My.Resources.strOn
                Else
                    txtHolidays.Text = My.Resources.strOff
                End If

                lblPRVD.Text = fnWeekdaysStringFromByte(arCreditResp(5))
                lblPRVH.Text = fnValidityHoursStringFromArray(arCreditResp, 2) & vbNewLine
                Dim LORHours = ""
                Dim intLOR = 0
                Dim intHour As Integer = 1
                Dim intMinutes As Integer = 2
                Dim intLockUsers As Integer = 3
                Dim intGroupRights As Integer = 0
                Dim Hour, Minute As Integer
                Dim byteLockSelected As Integer = arCardResp(5)
                ' The lock number comes from card byte 5; if no lock row matches, the method
                ' returns here and the action grid, second validity-hours text and sector are left
                ' unchanged.
                Dim rowLocks As DataRow = tblLocks.Select("LOCKID = " & byteLockSelected & "").FirstOrDefault
                If IsNothing(rowLocks) Then
                    lblLockName.Text = My.Resources.lblUnknown
                    Exit Sub
                Else
                    dgvAutoOpen.Rows.Clear()
                    cmd.CommandText = "select * from actions order by ID"
                    FillTable("ACTIONS")
                    Dim o As Integer

                    ' The DST block holds four 4-byte task records: action code at offset 0, day
                    ' flags at 1, hour at 2 and minute at 3. The index variables step by 4 per
                    ' task, and their names do not match the fields they address.
                    For o = 0 To 3
                        Hour = arDSTResp(intMinutes)
                        Minute = arDSTResp(intLockUsers)

                        dgvAutoOpen.Rows.Add(Addzero(Hour) & ": " & Addzero(Minute), dicAutomaticActions(arDSTResp(intLOR)))
                        Dim l As Integer = 0
                        'fill the weekdaysdata
                        For l = 0 To 6
                            ' Columns 2..7 read flag bits 1..6 and column 8 reads bit 0; for flags
                            ' 0x83, columns 2, 8 and the card column 9 are ticked.
                            If l = 6 Then

                                dgvAutoOpen(l + 2, o).Value = (arDSTResp(intHour) And &H1) > 0

                            Else
                                dgvAutoOpen(l + 2, o).Value = (arDSTResp(intHour) And CByte((2 ^ (l + 1)))) > 0

                            End If
                        Next
                        ' set the Card flag
                        dgvAutoOpen(9, o).Value = (arDSTResp(intHour) And &H80) > 0

                        intLOR = intLOR + 4
                        intMinutes = intMinutes + 4
                        intLockUsers = intLockUsers + 4
                        intHour = intHour + 4
                    Next
                End If
                lblPRVH.Text = fnValidityHoursStringFromArray(arCreditResp, 2) & vbNewLine
                txtSector.Text = arCreditResp(6).ToString
                Dim strCard As String = ""
                Dim strCredit As String = ""
                Dim strDST As String = ""
                For i = 0 To 15
                    strCard = strCard & arCardResp(i).ToString & " ,"

                Next
                For i = 0 To 15
                    strCredit = strCredit & arCreditResp(i).ToString & " ,"
                Next
                For i = 0 To 15
                    strDST = strDST & arDSTResp(i).ToString & " ,"
                Next
            Else

                MsgBox(My.Resources.msgWrongResponseFromReader & arResponse(3).ToString)
            End If
        Catch ex As Exception

            MsgBox("Error in " & System.Reflection.MethodInfo.GetCurrentMethod().Name & ", Exception:  ," & ex.Message)

        End Try
    End Sub


    ''' <summary>
    ''' Pads one-digit values with a leading zero, so 7 becomes "07" while 12 stays "12"; larger
    ''' values are never truncated.
    ''' </summary>
    Function Addzero(ByVal thebyte As Byte) As String
        If thebyte < 10 Then
            Return "0" & thebyte.ToString
        Else
            Return thebyte.ToString
        End If

    End Function

    ''' <summary>
    ''' Reads the reader's clock and shows date, weekday and time in txtLock.
    ''' </summary>
    Private Sub btnRTCC_Click(sender As Object, e As EventArgs) Handles btnGetDateTime.Click

        Try
            Dim arToSend(64) As Byte

            'Command code 0x04
            arToSend(2) = 4
            'Sub-code for date and time 
            arToSend(3) = &HA4
            arToSend(4) = &HA8
            Dim arResponse() As Byte = USBLock.SendData(arToSend, 0)
            If IsNothing(arResponse) Then
                MsgBox(My.Resources.msgNoResponseReader)
                Exit Sub
            End If
            ' Unlike the configuration reply, byte 3 is not checked for an echo here.
            If arResponse(2) < &HFF AndAlso arResponse(2) > &H40 Then
                MsgBox(My.Resources.Commandrejected & arResponse(2).ToString)
                Exit Sub
            End If
            txtLock.Text = ""
            ' Weekday 0 is treated as Sunday in the same way as in the configuration reply.
            If arResponse(7) = 0 Then arResponse(7) = 7
            Dim strDayOfWeek As String = WeekdayName(arResponse(7) And &H7, False, FirstDayOfWeek.Monday)

            ' Bytes 6, 5, 4 are shown as day/month/year and bytes 8, 9, 10 as
            ' hours:minutes:seconds.
            txtLock.Text = My.Resources.repDate & ": " & Addzero(arResponse(6)) & "/" & Addzero(arResponse(5)) & "/" & Addzero(arResponse(4)) & vbNewLine &
                My.Resources.lblWeekday & ": " & strDayOfWeek & vbNewLine & My.Resources.lblTime & ": " & Addzero(arResponse(8)) & ":" & Addzero(arResponse(9)) & ":" & Addzero(arResponse(10))


        Catch ex As Exception

            MsgBox("Error in " & System.Reflection.MethodInfo.GetCurrentMethod().Name & ", Exception:  ," & ex.Message)

        End Try

    End Sub


    ''' <summary>
    ''' Reloads every card with its operator and user and rebuilds the blacklist grid, then
    ''' recolours it, because freshly added rows carry no colour.
    ''' </summary>
    Private Sub tabBlacklist_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles tabBlacklist.Enter
        cmd.CommandText = "SELECT * FROM ((CARD LEFT JOIN OPERATORS ON OPERATORS.REDBR=CARD.OPERATOR) LEFT JOIN USERS ON USERS.REDBR=CARD.[USER])"
        FillTable("CARD")
        Dim strCardName As String = ""
        dgvCards.Rows.Clear()
        For Each row As DataRow In tblCard.Rows
            Dim rowCardType As DataRow = tblCardType.Select("cardid= " & CInt(row.Item("type").ToString) & "").FirstOrDefault
            ' The card type's display text comes from the column named by gstrLanguageCol, so it
            ' follows the selected language.
            Dim strCardType = rowCardType.Item(gstrLanguageCol).ToString
            Dim strBLUntil As String
            If row("blacklisted").ToString = "False" Then
                strBLUntil = ""
            Else
                strBLUntil = row("blacklisteduntil").ToString
            End If
            ' Column order must match the grid: user name, type, issue date, valid from, valid to,
            ' blacklisted-until, card id, blacklisted. Qualified names select the column from a
            ' specific joined table.
            dgvCards.Rows.Add(row.Item("USERS.NAME"), strCardType, row.Item("issuedate"), row.Item("CARD.validfrom"), row.Item("CARD.validto"),
                              strBLUntil, row.Item("card.cardID"), row.Item("Blacklisted"))
        Next

        ColorBlacklisted()
    End Sub

#Region "Lock"

    ''' <summary>
    ''' Copies the chosen lock's settings from tblLocks into the form's shared fields and fills the
    ''' initial automatic-action grid from its four tasks.
    ''' </summary>
    Private Sub cboLock_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboLock.SelectedIndexChanged

        Try

            Dim bCredit As Byte
            ' Exits while the combo is still being bound and SelectedValue is the row object
            ' rather than a lock id.
            If IsNothing(cboLock.SelectedValue) OrElse cboLock.SelectedValue.ToString = "System.Data.DataRowView" Then Exit Sub
            Dim rowLock As DataRow = tblLocks.Select("LockID=" & cboLock.SelectedValue.ToString & "").FirstOrDefault
            byteLockID = CByte(rowLock.Item("LockID"))
            byteWorkDays = CByte(rowLock.Item("WorkDays"))

            If IsDBNull(rowLock.Item("LockRelay")) Then
                ' A missing relay value defaults to 3; a missing creditReduce defaults to 0 below.
                intLockRelay = 3
            Else
                intLockRelay = CInt(rowLock.Item("LockRelay"))
            End If
            intWorkHours = CInt(rowLock.Item("workHours").ToString)
            Privacy = CByte(rowLock.Item("Privacy").ToString)
            CreditEnabled = CType(rowLock.Item("CreditEnabled"), Boolean)
            Backlight = CType(rowLock.Item("Backlight"), Boolean)
            TimeAlarm = CType(rowLock.Item("TimeAlarm"), Boolean)
            Holidays = CType(rowLock.Item("Holidays"), Boolean)
            If IsDBNull(rowLock.Item("creditReduce")) Then
                intCreditReduce = 0
            Else
                intCreditReduce = CInt(rowLock.Item("creditReduce"))
            End If
            intEvents = CInt(rowLock.Item("EVENTS").ToString)

            '31 - .Mon AC AC AC AC AC AC AC AC
            dgvAutoOpenINIT.Rows.Clear()
            For i As Integer = 0 To 3

                Dim btLor As Byte = CByte(rowLock.Item("task" & (i + 1).ToString & "action"))
                ' Stored action codes 8, 9 and 10 are translated to 0, 0xAA and 0xCC before the
                ' dictionary lookup; all other codes are used unchanged.
                Select Case btLor
                    Case 8
                        btLor = 0
                    Case 9
                        btLor = &HAA
                    Case 10
                        btLor = &HCC
                End Select
                dgvAutoOpenINIT.Rows.Add(rowLock.Item("task" & (i + 1).ToString & "time").ToString, dicAutomaticActions(btLor))

                If rowLock.Item("Task" & (i + 1).ToString & "WD").ToString <> "" Then
                    bCredit = CByte(rowLock.Item("Task" & (i + 1).ToString & "WD"))
                Else
                    bCredit = 0
                End If

                ' Bits 0..7 of the stored weekday value map straight to columns 2..9, so a value
                ' of 5 ticks columns 2 and 4, and an empty value ticks nothing.
                For j As Integer = 0 To 7
                    dgvAutoOpenINIT(j + 2, i).Value = (bCredit And CByte((2 ^ j))) > 0
                Next

            Next


        Catch ex As Exception
            MsgBox("Error in " & System.Reflection.MethodInfo.GetCurrentMethod().Name & ", Exception:  ," & ex.Message)
        End Try

    End Sub


#End Region



End Class
