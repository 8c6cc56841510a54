' Loads, edits and checks the settings of one lock on the lock form. When the grid's current cell
' changes, the form finds that lock's row in tblLocks and fills the edit controls from it. Stored
' integers are unpacked into checkboxes for days, hours, events and the four automatic tasks.
' EnableAdd switches to edit mode by disabling the grid and the card buttons and enabling the
' option panels, so the selection cannot move while editing. The key and focus handlers keep the
' relay, credit and name boxes within their allowed values.
Partial Public Class frmLocks
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Needs a current grid row, because the lock name is copied from CurrentRow. The exit button
    ''' becomes a cancel button, and the red Save button shows that changes are pending.
    ''' </summary>
    Private Sub EnableAdd()
        btnExit.Text = My.Resources.btnCancel
        Edit = True
        dgvLocks.Enabled = False
        btnEdit.Enabled = False
        btnInitCard.Enabled = False
        btnConfigCard.Enabled = False
        btnSave.Enabled = True
        ' "3" is the relay default, used the same way on LostFocus and when loading a row with no
        ' relay value.
        If txtLockRelay.Text = "" Then txtLockRelay.Text = "3"
        btnSave.ForeColor = Color.Red
        flpLockInfo.Enabled = True
        flpBasicOptions.Enabled = True
        flpRelay.Enabled = True
        flpCredit.Enabled = True
        gbDays.Enabled = True
        gbHours.Enabled = True
        gbEvents.Enabled = True
        gbAutoOpen.Enabled = True

        txtLockName.Text = dgvLocks.CurrentRow.Cells("LockName").Value.ToString
        txtLockName.Select()

    End Sub

    Private Sub txtLockRelay_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtLockRelay.KeyPress
        Dim intValue As Long
        intValue = Asc(e.KeyChar)
        ' Accepts only character codes 48–57 (the digits 0–9) and 8 (backspace); Handled = True
        ' drops any other key.
        If Not ((intValue > 47 And intValue < 58) Or intValue = 8) Then
            e.Handled = True
        Else
            e.Handled = False
        End If
    End Sub

    Private Sub txtLockRelay_LostFocus(sender As Object, e As EventArgs) Handles txtLockRelay.LostFocus
        ' The relay must fit in 0–255. For example, "300" shows the message and resets to "3", and
        ' an empty box becomes "3" before parsing.
        If txtLockRelay.Text = "" Then txtLockRelay.Text = "3"
        Dim relayValue As Integer = CInt(txtLockRelay.Text)
        If relayValue > 255 Then
            MsgBox(My.Resources.msgLockRelayValue)
            txtLockRelay.Text = "3"
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Refills every edit control from the newly selected lock. Does nothing while firstStart is
    ''' True.
    ''' </summary>
    Private Sub dgvLocks_CurrentCellChanged(ByVal sender As Object, ByVal e As EventArgs) Handles dgvLocks.CurrentCellChanged
        Try
            If firstStart = True Then Exit Sub
            ' CurrentCell is Nothing when the grid is empty or the selection is cleared. Under Mono
            ' the first Rows.Add makes its row current before the row's values are set.
            If IsNothing(dgvLocks.CurrentCell) OrElse IsNothing(dgvLocks.CurrentRow.Cells("lockID").Value) Then Exit Sub


            editLock = dgvLocks.CurrentRow.Cells("LockName").Value.ToString
            ' The lock id is put straight into the filter expression. If no row matches, rowLock
            ' is Nothing and the following reads throw into the Catch.
            Dim rowLock As DataRow = tblLocks.Select("LOCKID = " & dgvLocks.CurrentRow.Cells("lockID").Value.ToString).FirstOrDefault
            txtLockName.Text = dgvLocks.CurrentRow.Cells("LockName").Value.ToString
            txtDescription.Text = dgvLocks.CurrentRow.Cells("Desc").Value.ToString
            ' Each Checked gets the column's text, which VB converts to Boolean, so these columns
            ' must hold "True"/"False" or numeric text.
            cbCredit.Checked = rowLock.Item("CreditEnabled").ToString
            cbBacklight.Checked = rowLock.Item("Backlight").ToString
            cbTimeAlarm.Checked = rowLock.Item("TimeAlarm").ToString
            cbHolidays.Checked = rowLock.Item("Holidays").ToString

            ' A DBNull or empty CreditReduce is shown as "0".
            If IsDBNull(rowLock.Item("CreditReduce")) OrElse rowLock.Item("CreditReduce").ToString = "" Then
                txtCreditReduce.Text = "0"
            Else
                txtCreditReduce.Text = rowLock.Item("CreditReduce").ToString
            End If

            If cbCredit.Checked = True Then
                txtCreditReduce.Enabled = True
            Else
                txtCreditReduce.Enabled = False
            End If


            'отварање на автоматски задачи
            'ако клепе другата линија доаѓа грешка
            If IsNothing(dgvLocks.CurrentRow) Then Exit Sub
            ' Looks up the same tblLocks row again, this time by the value of the grid's first
            ' column.
            rowTask = tblLocks.Select("LOCKID = " & dgvLocks.CurrentRow.Cells(0).Value.ToString).FirstOrDefault
            ' Reloads the ACTIONS table through the shared cmd object and FillTable before the
            ' task rows are rebuilt.
            cmd.CommandText = "select * from actions order by ID"
            FillTable("ACTIONS")

            dgvAutoOpen.Rows.Clear()
            'actions
            'зачувува комплетена linija со задачи
            Dim taskAction(3) As String
            Dim taskBitmask As Byte
            Dim taskDays As Byte
            ' Reads the action code of each of the four tasks, TASK1ACTION to TASK4ACTION. Codes
            ' 8, 9 and 10 become 0, 170 and 204 before the dicAutomaticActions lookup, and other
            ' codes are used as they are. A code with no key in the dictionary throws.
            For i As Integer = 0 To 3
                taskBitmask = rowTask("TASK" & (i + 1).ToString & "ACTION").ToString
                If taskBitmask = 8 Then taskBitmask = 0
                If taskBitmask = 9 Then taskBitmask = 170
                If taskBitmask = 10 Then taskBitmask = 204
                taskAction(i) = dicAutomaticActions(taskBitmask)
            Next

            ' Each task becomes one grid row: the time in column 0, the action text in column 1,
            ' then one checkbox per bit of TaskNWD in columns 2–9. For example, WD = 5 (binary
            ' 101) ticks columns 2 and 4 only, and an empty WD leaves all eight unticked.
            For i As Integer = 0 To 3
                dgvAutoOpen.Rows.Add(rowTask("task" & (i + 1).ToString & "time").ToString, taskAction(i))
                taskDays = 0
                If rowTask("Task" & (i + 1).ToString & "WD").ToString <> "" Then
                    taskDays = rowTask("Task" & (i + 1).ToString & "WD")
                End If
                For j As Integer = 0 To 7
                    ' For j = 0 to 7, CByte(2 ^ j) gives the masks 1, 2, 4 … 128.
                    dgvAutoOpen.Item(j + 2, i).Value = (taskDays And CByte(2 ^ j)) > 0
                Next
            Next

            rowTask = tblLocks.Select("LOCKID = " & dgvLocks.CurrentRow.Cells(0).Value.ToString).FirstOrDefault
            ' Uses the same "3" default as the relay box when lockrelay is DBNull or empty.
            If IsDBNull(rowTask("lockrelay")) OrElse rowTask("lockrelay").ToString = "" Then
                txtLockRelay.Text = "3"
            Else
                txtLockRelay.Text = rowTask("lockrelay").ToString
            End If
            Dim privacy As Byte = rowTask("Privacy")
            Dim timeGraph As Integer = rowTask("workhours")
            For Each c As CheckBox In flpHours.Controls.OfType(Of CheckBox)
                ' Each hour checkbox's Tag is a bit position. For example, workhours = 6 (binary
                ' 110) ticks the boxes tagged 1 and 2.
                c.Checked = (timeGraph And (1 << CInt(c.Tag))) > 0
            Next

            Dim dayGraph As Integer = rowTask("workdays")
            For Each c As CheckBox In flpDays.Controls.OfType(Of CheckBox)
                ' cbHolidays sits in flpDays but is skipped here, because it was already set from
                ' the Holidays column.
                If c.Name <> "cbHolidays" Then
                    c.Checked = (dayGraph And (1 << CInt(c.Tag))) > 0
                End If
            Next

            ' Unlike days and hours, each event checkbox's Tag holds the mask value itself, not a
            ' bit position, so a Tag of 4 tests bit 2. This value is read from rowLock.
            Dim eventGraph As Integer = rowLock("events")
            For Each c As Control In flpEventType.Controls
                If TypeOf c Is CheckBox Then
                    DirectCast(c, CheckBox).Checked = (eventGraph And CInt(c.Tag)) > 0
                End If
            Next

        Catch ex As Exception
            ' Any failure while loading shows the method name and message, and the controls keep
            ' whatever was set before the error.
            MsgBox("Error in " & System.Reflection.MethodBase.GetCurrentMethod().Name & _
                   ", Exception:  ," & ex.Message)
        End Try
    End Sub

    Private Sub btnCheckDays_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCheckDays.Click
        ' Because cbHolidays is inside flpDays, it is ticked together with the weekdays.
        For Each c As CheckBox In flpDays.Controls.OfType(Of CheckBox)
            c.Checked = True
        Next
    End Sub

    Private Sub btnUncheckDays_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUncheckDays.Click
        For Each c As CheckBox In flpDays.Controls.OfType(Of CheckBox)
            c.Checked = False
        Next
    End Sub

    Private Sub btnCheckHours_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCheckHours.Click
        For Each c As Control In flpHours.Controls
            If TypeOf c Is CheckBox Then
                DirectCast(c, CheckBox).Checked = True
            End If
        Next
    End Sub

    Private Sub btnUncheckHours_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUncheckHours.Click
        For Each c As Control In flpHours.Controls
            If TypeOf c Is CheckBox Then
                DirectCast(c, CheckBox).Checked = False
            End If
        Next
    End Sub

    Private Sub btnCheckEvents_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCheckEvents.Click
        For Each c As Control In flpEventType.Controls
            If TypeOf c Is CheckBox Then
                DirectCast(c, CheckBox).Checked = True
            End If
        Next
    End Sub

    Private Sub btnUncheckEvents_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUncheckEvents.Click
        For Each c As Control In flpEventType.Controls
            If TypeOf c Is CheckBox Then
                DirectCast(c, CheckBox).Checked = False
            End If
        Next
    End Sub

    Private Sub txtLockName_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles txtLockName.KeyPress
        ' fnCheckNameBoxKeypress returns True for a key that must be rejected.
        e.Handled = fnCheckNameBoxKeypress(e.KeyChar)
    End Sub

    Private Sub cbCredit_CheckedChanged(sender As Object, e As EventArgs) Handles cbCredit.CheckedChanged
        ' Same rule as when loading: credit reduction can only be edited while credit is enabled.
        If cbCredit.Checked = True Then
            txtCreditReduce.Enabled = True
        Else
            txtCreditReduce.Enabled = False
        End If
    End Sub


    Private Sub txtCreditReduce_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCreditReduce.KeyPress
        AllowOnlyNumeric(e)
    End Sub


    Private Sub txtCreditReduce_LostFocus(sender As Object, e As EventArgs) Handles txtCreditReduce.LostFocus
        ' Keeps a typed value within 1–65534. For example, "70000" becomes "65534" and "0" becomes
        ' "1"; an empty box is left empty.
        If txtCreditReduce.Text <> "" Then
            If CInt(txtCreditReduce.Text) > 65534 Then
                txtCreditReduce.Text = "65534"
                Exit Sub
            End If
            If txtCreditReduce.Text = "0" Then
                txtCreditReduce.Text = "1"
                Exit Sub
            End If
        Else

        End If
    End Sub


    Private Sub picHelp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picHelp.Click
        Try
            ' The help file is picked by the Language setting. For example, a setting "en" gives
            ' CALRENOen.chm. If that file is missing, PROAen.chm opens instead, at the Locks.html
            ' topic in both cases.
            Dim helpFile As String = Application.StartupPath & "\Help\CALRENO" & My.Settings.Language & ".chm"
            If IO.File.Exists(helpFile) Then
                Help.ShowHelp(Me, helpFile, HelpNavigator.Topic, "Locks.html")
            Else
                Help.ShowHelp(Me, Application.StartupPath & "\Help\PROAen.chm", HelpNavigator.Topic, "Locks.html")
            End If
        Catch ex As Exception
            MsgBox("Error in " & System.Reflection.MethodBase.GetCurrentMethod().Name & _
                   ", Exception:  ," & ex.Message)
        End Try
    End Sub

    Private Sub picHelp_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picHelp.MouseMove
        ' Highlights the help icon while the pointer is over it; MouseLeave restores the default
        ' colour.
        picHelp.BackColor = Color.Aqua
    End Sub

    Private Sub picHelp_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles picHelp.MouseLeave
        picHelp.BackColor = DefaultBackColor
    End Sub


End Class
