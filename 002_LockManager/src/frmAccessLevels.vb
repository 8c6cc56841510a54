' Manages access levels in a Windows Forms dialog. Each level has a name, a comma-separated list
' of lock IDs, bitmasks of allowed hours and days, and a holidays flag, all stored in the
' ACCESSLEVELS table. Data moves through shared module state: a query is placed on cmd, FillTable
' or ExecuteQuery runs it, and results are read from tables such as tblAccessLevels and tblLocks.
' Entering a row of the level grid decodes that record into the lock grid and the checkboxes, and
' UpdateAL encodes them back into SQL. The shared Edit and AddNew flags decide whether Add opens a
' new entry or saves, and whether Exit closes the form or cancels through editEnd.
Imports System.Reflection

Public Class frmAccessLevels
    ''' <summary>
    ''' Comma-terminated list of the ticked lock IDs, rebuilt by ReadLocks just before UpdateAL
    ''' writes it to the LOCKS column.
    ''' </summary>
    Private strLocks As String = ""
    ''' <summary>
    ''' Name of the level as it was when editing began. UpdateAL skips the duplicate-name check
    ''' while the text still equals it. It is Nothing outside edit mode.
    ''' </summary>
    Private editAL As String
    ''' <summary>
    ''' Grid row that editEnd reselects after a save or cancel. A value of 0 means no row is
    ''' restored, and a delete resets it to 0.
    ''' </summary>
    Private rowIndex As Integer = 0
    ''' <summary>
    ''' Control captions come from localized resources, so they can only be set after
    ''' InitializeComponent has created the controls.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        Me.Text = My.Resources.frmAccessLevels_Text
        gbExistingAL.Text = My.Resources.gbExistingAL
        colAL.HeaderText = My.Resources.frmAccessLevels_dgvALCol0
        colID.HeaderText = My.Resources.frmAccessLevels_dgvLockCol0
        colName.HeaderText = My.Resources.frmAccessLevels_dgvLockCol1
        colSelect.HeaderText = My.Resources.frmAccessLevels_dgvLockCol2
        btnCheckLocks.Text = My.Resources.btnCheckLocks
        btnUncheckLocks.Text = My.Resources.btnUncheckLocks
        gbAddAL.Text = My.Resources.gbAddAL
        lblLockName.Text = My.Resources.lblLockName
        gbHours.Text = My.Resources.gbHours
        btnCheckHours.Text = My.Resources.btnCheckHours
        btnUncheckHours.Text = My.Resources.btnUncheckHours
        gbDays.Text = My.Resources.gbDays
        cbMonday.Text = My.Resources.cbMonday
        cbTuesday.Text = My.Resources.cbTuesday
        cbWednesday.Text = My.Resources.cbWednesday
        cbThursday.Text = My.Resources.cbThursday
        cbFriday.Text = My.Resources.cbFriday
        cbSaturday.Text = My.Resources.cbSaturday
        cbSunday.Text = My.Resources.cbSunday
        btnCheckDays.Text = My.Resources.btnCheckDays
        btnUncheckDays.Text = My.Resources.btnUncheckDays
        cbHolidays.Text = My.Resources.cbHolidays
        btnAdd.Text = My.Resources.btnAdd
        btnEdit.Text = My.Resources.btnEdit
        btnDel.Text = My.Resources.btnDel
        btnExit.Text = My.Resources.btnExit

    End Sub

    Private Sub frmAccessLevels_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The query is set on the shared cmd before FillTable runs it, and the rows are then read
        ' from tblLocks below.
        cmd.CommandText = "SELECT * FROM LOCKS ORDER BY LOCKID ASC"
        FillTable("LOCKS")
        RefreshData()
        g_FormSettings(Me)
        If (dgvAL.Rows.Count = 0) Then
            btnEdit.Enabled = False
        Else
            btnEdit.Enabled = True
        End If

        ' The lock grid is filled by hand rather than bound, so every lock starts with its
        ' selection box False. CellEnter later ticks the boxes of the chosen level.
        dgvLocks.DataSource = Nothing
        dgvLocks.Rows.Clear()
        For Each row As DataRow In tblLocks.Rows
            dgvLocks.Rows.Add(row.Item("LOCKID"), row.Item("NAME"), False)
        Next
        dgvLocks.Columns("colName").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

        subTekstVo_dgv()
        If Not IsNothing(dgvAL.CurrentRow) Then
            dgvAL.Show()
            ' Clears the highlight of the first row, so no level appears picked when the form
            ' opens.
            dgvAL.Rows(0).Selected = False
        End If
        ' The form opens in view mode: lock selection, hours, days and holidays stay locked until
        ' Add or Edit unlocks them.
        dgvLocks.Columns("colSelect").ReadOnly = True
        gbHours.Enabled = False
        gbDays.Enabled = False
        cbHolidays.Enabled = False
    End Sub
    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        ' While adding or editing, this button is labelled Cancel and leaves the mode through
        ' editEnd without saving.
        If Edit Or AddNew Then
            editEnd()
        Else
            Me.Close()
        End If

    End Sub
    Private Sub btnAdd_Click(sender As Object, e As EventArgs) Handles btnAdd.Click
        ' The same button first switches to add mode and relabels itself Save. A second click, or
        ' Enter in the name box, saves through UpdateAL.
        If AddNew = False And Edit = False Then 'ADD
            btnEdit.Enabled = False
            btnDel.Enabled = False
            ' The level grid is disabled so that entering another row cannot overwrite the inputs
            ' while the new level is composed.
            dgvAL.Enabled = False
            dgvLocks.Columns("colSelect").ReadOnly = False
            gbHours.Enabled = True
            gbDays.Enabled = True
            cbHolidays.Enabled = True
            gbAddAL.ForeColor = Color.Red
            AddNew = True
            btnAdd.Text = My.Resources.btnSave
            btnExit.Text = My.Resources.btnCancel
            ClearTextBox(Me)
            txtAL.Enabled = True
            txtAL.Focus()
        Else 'ADD SAVE OR EDIT SAVE
            UpdateAL()
        End If

    End Sub
    Private Sub UpdateAL()
        Dim total_hours As Integer
        Dim total_days As Integer
        If txtAL.Text = "" Then
            MsgBox(My.Resources.msgEnterAccessLevelName)
            txtAL.Focus()
            Exit Sub
        End If

        ' In add mode editAL is Nothing, which VB compares as an empty string, so a non-empty name
        ' is always checked. In edit mode the check runs only when the name changed, and the
        ' current row's REDBR is excluded so a level does not clash with itself. Doubling single
        ' quotes keeps the filter valid for names containing an apostrophe.
        If editAL <> txtAL.Text Then
            findRow = tblAccessLevels.Select("NAME = " & "'" & txtAL.Text.Replace("'", "''") & "'" & If(Edit, " AND REDBR <> " & dgvAL.CurrentRow.Cells("colID").Value.ToString, ""))
            If findRow.Length >= 1 Then
                MsgBox(My.Resources.msgAccessLevelExist)
                Exit Sub
            End If
        End If

        ' Each checkbox's Tag holds its bit position, and checked boxes add their bit. For
        ' example, boxes tagged 0 and 3 give 1 + 8 = 9. Controls in the group that are not
        ' checkboxes are skipped.
        For Each c As Control In gbHours.Controls
            If TypeOf c Is CheckBox Then
                If CType(c, CheckBox).Checked Then total_hours += 1 << CInt(c.Tag)
            End If
        Next
        ' Days use the same bit encoding as hours: each ticked day box adds 1 shifted by its Tag.
        For Each c As Control In gbDays.Controls
            If TypeOf c Is CheckBox Then
                If CType(c, CheckBox).Checked Then total_days += 1 << CInt(c.Tag)
            End If
        Next
        ' strLocks is rebuilt here, after the user's last changes to the lock grid, because both
        ' statements below embed it.
        ReadLocks()
        If Edit Then
            ' Boolean.GetHashCode yields 1 for True and 0 for False, so the holidays flag is
            ' stored as 1 or 0. The WHERE clause uses the current level row, which stays fixed
            ' during editing because the grid is disabled.
            cmd.CommandText = "UPDATE ACCESSLEVELS SET NAME = '" &
                txtAL.Text.Replace("'", "''") & "',LOCKS='" & strLocks &
                "',HOURS= " & total_hours &
                ",DAYS= " & total_days &
                ",Holidays = " & cbHolidays.Checked.GetHashCode.ToString &
                " WHERE REDBR = " & dgvAL.CurrentRow.Cells("colID").Value.ToString & ""

            ExecuteQuery()
            RefreshData()

            editEnd()
        Else
            ' GetMaxID runs the max query and leaves its result in intMaxID, which becomes the new
            ' row's REDBR.
            cmd.CommandText = "select max(REDBR) from ACCESSLEVELS"
            GetMaxID()
            cmd.CommandText = "INSERT INTO ACCESSLEVELS (REDBR,NAME,LOCKS,HOURS,DAYS,HOLIDAYS) VALUES  (" & intMaxID.ToString & ",'" & txtAL.Text.Replace("'", "''") & "','" & strLocks & "'," & total_hours.ToString & "," & total_days.ToString & "," & cbHolidays.Checked.GetHashCode.ToString & ")"
            ExecuteQuery()
            ' The grid is reloaded before editEnd, so the restored selection and the name box
            ' reflect the saved data.
            RefreshData()
            editEnd()
            ' Clearing the name after editEnd overrides the name that subSetData copied from the
            ' current row.
            txtAL.Text = Nothing
        End If

    End Sub
    ''' <summary>
    ''' Leaves add or edit mode. It restores button captions and enabled states, reselects the row
    ''' saved in rowIndex, locks the inputs again and resets the Edit and AddNew flags. It then
    ''' copies the current row's name back into the box, which also discards an unsaved name on
    ''' cancel. Any error is shown in a message naming this method instead of propagating.
    ''' </summary>
    Private Sub editEnd()
        Try
            btnAdd.Text = My.Resources.btnAdd
            btnExit.Text = My.Resources.btnExit
            btnDel.Enabled = True
            btnEdit.Enabled = True
            If Not IsNothing(dgvAL.CurrentRow) Then
                If Not rowIndex = 0 Then
                    dgvAL.CurrentCell = dgvAL.Item("colAL", rowIndex)
                End If
            End If
            dgvLocks.Columns("colSelect").ReadOnly = True
            gbHours.Enabled = False
            gbDays.Enabled = False
            cbHolidays.Enabled = False
            dgvAL.Enabled = True
            gbAddAL.ForeColor = Color.Black
            editAL = Nothing
            txtAL.Enabled = False
            Edit = False
            AddNew = False
            If Not IsNothing(dgvAL.CurrentRow) Then
                subSetData(dgvAL.CurrentRow.Index)
            End If

        Catch ex As Exception
            MsgBox("Error in " & MethodBase.GetCurrentMethod.Name & ", Exception:  ," & ex.Message)

        End Try
    End Sub
    Private Sub subSetData(row As Integer)
        ' Column 0 holds the name, because RefreshData adds the name first and REDBR second.
        txtAL.Text = dgvAL.Rows(row).Cells(0).Value.ToString

    End Sub
    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDel.Click
        If Not IsNothing(dgvAL.CurrentRow) Then
            ' Levels whose ID is 2 or less are protected and cannot be deleted.
            If (CType(dgvAL.CurrentRow.Cells("colID").Value.ToString, Integer) <= 2) Then
                MsgBox(My.Resources.msgDeleteDefaultAL)
                Exit Sub
            End If

            ' A level still assigned to a user whose ACTIVE flag is -1 is refused. Only whether
            ' any row comes back matters.
            cmd.CommandText = "SELECT * FROM USERS WHERE ACCESSLEVEL = " & dgvAL.CurrentRow.Cells("colID").Value.ToString & " AND ACTIVE = -1"
            FillTable("USERS")
            If tblUsers.Rows.Count > 0 Then
                MsgBox(My.Resources.msgUsersAL)
                Exit Sub
            End If

            If MessageBox.Show(My.Resources.msgDeleteAL, "Delete", MessageBoxButtons.YesNo) = DialogResult.Yes Then
                cmd.CommandText = "DELETE FROM ACCESSLEVELS WHERE REDBR = " & dgvAL.CurrentRow.Cells("colID").Value.ToString & ""
                ExecuteQuery()
                RefreshData()
                ' After deletion the row list has changed, so the saved row index is dropped.
                rowIndex = 0
            End If

        End If
    End Sub
    Private Function fnIntegerFromPublicRooms() As Integer
        Dim U As Integer
        For Each row As DataGridViewRow In dgvLocks.Rows
            If CBool(row.Cells("colSelect").Value) Then U += 1 << (CType(row.Cells.Item(0).Value, Integer) - 1)
        Next row
        Return U
    End Function
    Private Sub ReadLocks()
        ' Every row with a ticked box adds its ID followed by a comma, so locks 3 and 5 give
        ' "3,5,". With no ticks the result is an empty string.
        strLocks = ""
        For Each dr As DataGridViewRow In dgvLocks.Rows
            ' The cell value is compared through its text form, which is "True" only for a ticked
            ' box.
            If (dr.Cells("colSelect").Value.ToString = "True") Then
                strLocks += dr.Cells("LOCKID").Value.ToString + ","
            End If
        Next

    End Sub

    ''' <summary>
    ''' Reloads the ACCESSLEVELS table and rebuilds the level grid with the name first and REDBR
    ''' second, then refreshes the editor for the current row.
    ''' </summary>
    Private Sub RefreshData()
        cmd.CommandText = "SELECT * FROM ACCESSLEVELS"
        FillTable("ACCESSLEVELS")
        dgvAL.Rows.Clear()
        For Each row As DataRow In tblAccessLevels.Rows
            dgvAL.Rows.Add(row.Item("name"), row.Item("redbr"))
        Next
        ' Under Mono the current row was entered before its values were set.
        dgvAL_CellEnter(dgvAL, Nothing)
    End Sub

    Private Sub subTekstVo_dgv()
        ' Any failure while setting a header is passed over, and the loop moves on.
        On Error Resume Next


        Dim k As Integer

        For k = 0 To dgvLocks.ColumnCount - 1
            ' Header texts are looked up by a key made of a prefix and the column index; for
            ' example, column 2 of the lock grid uses frmAccessLevels_dgvLockCol2.
            dgvLocks.Columns(k).HeaderText = My.Resources.ResourceManager.GetString("frmAccessLevels_dgvLockCol" & k.ToString)
        Next

        For k = 0 To dgvAL.ColumnCount - 1
            dgvAL.Columns(k).HeaderText = My.Resources.ResourceManager.GetString("frmAccessLevels_dgvALCol" & k.ToString)
        Next
    End Sub
    ''' <summary>
    ''' Loads the entered level into the editor: its name into the text box, a tick for each of its
    ''' lock IDs, and the hours and days bitmasks onto their checkboxes. RefreshData also calls it
    ''' with a Nothing argument, which works because e is not used.
    ''' </summary>
    Private Sub dgvAL_CellEnter(sender As Object, e As DataGridViewCellEventArgs) Handles dgvAL.CellEnter
        Dim tmpRow As DataRow
        Dim locks As String
        Dim lock As String()
        Dim r As Integer
        Dim d As Integer

        ' Under Mono a row is entered while Rows.Add runs, before its values are set.
        If Not IsNothing(dgvAL.CurrentRow) AndAlso Not IsNothing(dgvAL.CurrentRow.Cells("colID").Value) Then
            btnEdit.Enabled = True
            txtAL.Text = dgvAL.CurrentRow.Cells("colAL").Value.ToString

            ' All ticks are cleared first, so the locks of the previously shown level do not carry
            ' over.
            For Each row As DataGridViewRow In dgvLocks.Rows
                row.Cells("colselect").Value = False
            Next row

            tmpRow = tblAccessLevels.Select("REDBR = '" & dgvAL.CurrentRow.Cells("colID").Value.ToString & "'").FirstOrDefault
            locks = tmpRow.Item("LOCKS").ToString
            ' Splitting on comma and space turns "3,5," into "3", "5" and an empty piece. Each
            ' piece is compared with every lock row's ID text.
            lock = locks.Split(","c, " "c)
            For Each item As String In lock
                For Each row As DataGridViewRow In dgvLocks.Rows
                    If row.Cells("lockID").Value.ToString = item Then
                        row.Cells("colselect").Value = True
                    End If
                Next row
            Next item
            ' A NULL holidays value reads as unchecked, and any non-zero value as checked.
            If IsDBNull(tmpRow("Holidays")) Then
                cbHolidays.Checked = False
            Else
                cbHolidays.Checked = CByte(tmpRow("Holidays")) <> 0
            End If
            r = CInt(tmpRow.Item("hours"))


            For Each c As Control In gbHours.Controls
                If TypeOf c Is CheckBox Then
                    ' A box is checked when its bit is set. With hours 9, Tag 3 gives 9 And 8 = 8,
                    ' so the box is checked; Tag 1 gives 0, so it is unchecked.
                    CType(c, CheckBox).Checked = (r And 1 << CInt(c.Tag)) > 0
                End If
            Next
            d = CInt(tmpRow.Item("days"))
            For Each c As Control In gbDays.Controls
                If TypeOf c Is CheckBox Then
                    CType(c, CheckBox).Checked = (d And 1 << CInt(c.Tag)) > 0
                End If
            Next
        End If
    End Sub
    ''' <summary>
    ''' Switches to edit mode. The row index is remembered so editEnd can reselect it after
    ''' RefreshData rebuilds the grid. The level grid is disabled so the current row, whose ID
    ''' UpdateAL uses, stays fixed.
    ''' </summary>
    Private Sub editAccessLevel()
        Edit = True
        If Not IsNothing(dgvAL.CurrentRow) Then
            rowIndex = dgvAL.CurrentRow.Index
        End If

        btnAdd.Text = My.Resources.btnSave
        btnExit.Text = My.Resources.btnCancel
        dgvLocks.Columns("colSelect").ReadOnly = False
        gbHours.Enabled = True
        gbDays.Enabled = True
        cbHolidays.Enabled = True
        btnDel.Enabled = False
        btnEdit.Enabled = False
        dgvAL.Enabled = False
        txtAL.Enabled = True

    End Sub
    Private Sub btnEdit_Click(sender As Object, e As EventArgs) Handles btnEdit.Click
        If IsNothing(dgvAL.CurrentRow) Then
            MsgBox(My.Resources.msgSelectAccessLevel)
            Exit Sub
        End If

        ' Levels with an ID of 2 or less cannot be edited either, and the same message as for
        ' deletion is shown.
        If (CType(dgvAL.CurrentRow.Cells("colID").Value.ToString, Integer) <= 2) Then
            MsgBox(My.Resources.msgDeleteDefaultAL)
            Exit Sub
        End If

        ' The original name is kept so UpdateAL can tell whether a duplicate check is needed.
        editAL = dgvAL.CurrentRow.Cells("colAL").Value.ToString
        editAccessLevel()

    End Sub

    Private Sub txtAL_KeyDown(sender As Object, e As KeyEventArgs) Handles txtAL.KeyDown
        ' Enter acts like the Add/Save button. Add and edit mode enable the box, and in those
        ' modes this click saves.
        If e.KeyCode = Keys.Enter Then btnAdd.PerformClick()
    End Sub

    ''' <summary>
    ''' The check and uncheck buttons set every checkbox in their group, or every lock row, in one
    ''' step. They do not save anything.
    ''' </summary>
    Private Sub btnCheckDays_Click(sender As Object, e As EventArgs) Handles btnCheckDays.Click
        For Each c As Control In gbDays.Controls
            If TypeOf c Is CheckBox Then
                CType(c, CheckBox).Checked = True
            End If
        Next
    End Sub
    Private Sub btnUncheckDays_Click(sender As Object, e As EventArgs) Handles btnUncheckDays.Click
        For Each c As Control In gbDays.Controls
            If TypeOf c Is CheckBox Then
                CType(c, CheckBox).Checked = False
            End If
        Next
    End Sub
    Private Sub btnCheckHours_Click(sender As Object, e As EventArgs) Handles btnCheckHours.Click
        For Each c As Control In gbHours.Controls
            If TypeOf c Is CheckBox Then
                CType(c, CheckBox).Checked = True
            End If
        Next
    End Sub

    Private Sub btnUncheckHours_Click(sender As Object, e As EventArgs) Handles btnUncheckHours.Click
        For Each c As Control In gbHours.Controls
            If TypeOf c Is CheckBox Then
                CType(c, CheckBox).Checked = False
            End If
        Next
    End Sub

    Private Sub btnCheckLocks_Click(sender As Object, e As EventArgs) Handles btnCheckLocks.Click
        For Each row As DataGridViewRow In dgvLocks.Rows
            row.Cells("colSelect").Value = True
        Next row
    End Sub

    Private Sub btnUncheckLocks_Click(sender As Object, e As EventArgs) Handles btnUncheckLocks.Click
        For Each row As DataGridViewRow In dgvLocks.Rows
            row.Cells("colSelect").Value = False
        Next row
    End Sub

    Private Sub txtAL_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtAL.KeyPress
        ' When fnCheckNameBoxKeypress returns True, the key press is marked handled and the
        ' character does not reach the box.
        e.Handled = fnCheckNameBoxKeypress(e.KeyChar)
    End Sub

    Private Sub picHelp_Click(sender As Object, e As EventArgs) Handles picHelp.Click


        Try

            ' The help file name includes the language setting. When that file is missing, a fixed
            ' fallback file is opened at the same topic.
            Dim CHM_file As String = Application.StartupPath & "\Help\CALRENO" & My.Settings.Language & ".chm"
            If System.IO.File.Exists(CHM_file) Then
                Help.ShowHelp(Me, CHM_file, HelpNavigator.Topic, "AccessLevels.html")
            Else
                Help.ShowHelp(Me, Application.StartupPath & "\Help\PROAen.chm", HelpNavigator.Topic, "AccessLevels.html")
            End If

        Catch ex As Exception
            MsgBox("Error in " & MethodBase.GetCurrentMethod.Name & ", Exception:  ," & ex.Message)

        End Try


    End Sub

    Private Sub picHelp_MouseMove(sender As Object, e As MouseEventArgs) Handles picHelp.MouseMove
        ' The icon is highlighted while the pointer moves over it and reset when the pointer
        ' leaves.
        picHelp.BackColor = Color.Aqua
    End Sub

    Private Sub picHelp_MouseLeave(sender As Object, e As EventArgs) Handles picHelp.MouseLeave
        picHelp.BackColor = Control.DefaultBackColor
    End Sub
End Class
