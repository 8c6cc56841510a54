Imports LockManager

''' <summary>
''' The record screens (locks, access levels, departments, tokens, operators, holidays, users)
''' driven through their own controls and buttons on a new site; the rows are read back from the
''' site database.
''' Message boxes are answered Yes by a timer, which keeps their texts.
''' </summary>
Public Class RecordScreenTests
    Implements IDisposable

    ''' <summary>
    ''' Texts of the message boxes the timer answered, in order; seen.Last is the most recent
    ''' message.
    ''' </summary>
    Private ReadOnly seen As New List(Of String)
    Private WithEvents tmrAnswer As New Timer With {.Interval = 50}
    ' Set by a test: what the timer does with the modal screen it finds open.
    Private onModal As Action(Of Form)

    Public Sub New()
        ' Each test instance starts from a fresh copy of the blank database, under its own site
        ' name.
        Dim folder = AppDomain.CurrentDomain.BaseDirectory
        File.Copy(Path.Combine(folder, "Blank Database", "AccessLock.accdb"), Path.Combine(folder, "Database", "RecordScreenTests.accdb"), True)
        g_SiteName = "RecordScreenTests"
        ConnectionStringAccess(g_SiteName)
        Global.LockManager.My.MyApplication.subLoadTexts()
        intOperator = 1
        ' Edit, AddNew and strUsersFilter are shared program state that one test can leave set for
        ' the next, so they are reset here.
        Edit = False
        AddNew = False
        strUsersFilter = ""
        tmrAnswer.Start()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        tmrAnswer.Stop()
        For Each f In Application.OpenForms.Cast(Of Form).ToList
            f.Close()
        Next
    End Sub

    Private Sub tmrAnswer_Tick(sender As Object, e As EventArgs) Handles tmrAnswer.Tick
        ' Message boxes are recognised by type name whether or not they are modal; other modal
        ' screens are passed to onModal.
        For Each f In Application.OpenForms.Cast(Of Form).ToList
            If f.GetType.Name = "MessageBoxForm" Then
                seen.Add(CStr(f.GetType.GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f)))
                f.DialogResult = DialogResult.Yes
            ElseIf f.Modal AndAlso onModal IsNot Nothing Then
                ' Run after the tick, so that the timer goes on answering message boxes meanwhile.
                f.BeginInvoke(onModal, f)
                ' Cleared so the action runs once, on the first modal screen found.
                onModal = Nothing
            End If
        Next
    End Sub

    ''' <summary>
    ''' Shows the form if needed so its Load has run. DoEvents before the click handles pending
    ''' layout and binding; DoEvents after runs posted work and lets the timer answer boxes the
    ''' click raised.
    ''' </summary>
    Private Shared Sub Press(ByVal frm As Form, ByVal btn As Button)
        If Not frm.Visible Then frm.Show()
        Application.DoEvents()
        btn.PerformClick()
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Returns tblTEMP's own row collection, for indexing and Count.
    ''' </summary>
    Private Shared Function Rows(ByVal sql As String) As DataRowCollection
        cmd.CommandText = sql
        FillTable("TEMP")
        Return tblTEMP.Rows
    End Function

    Private Sub NoErrorSeen()
        ' Error message boxes begin with "Error in".
        Assert.DoesNotContain(seen, Function(s) s.StartsWith("Error in"))
    End Sub

    Private Shared Function Box(ByVal panel As Control, ByVal tag As Integer) As CheckBox
        ' Finds the first check box in the panel whose Tag is the given number; it throws if none
        ' has it.
        Return panel.Controls.OfType(Of CheckBox).First(Function(c) CInt(c.Tag) = tag)
    End Function

    <Fact>
    Public Sub LockEditedWithDaysHoursEventsAutoOpenAndCredit()
        Dim f As New frmLocks
        f.Show()
        Application.DoEvents()
        ' Row 1 of the lock grid is lock 2, as asserted below.
        f.dgvLocks.CurrentCell = f.dgvLocks(1, 1)
        Press(f, f.btnEdit)
        ' Under Mono the first combo edit made the form's BindingContext and moved the lock list.
        f.dgvAutoOpen.CurrentCell = f.dgvAutoOpen("colAction", 0)
        ' Opening and closing an edit on the combo cell repeats the first combo edit; the lock
        ' selection must not move.
        f.dgvAutoOpen.BeginEdit(True)
        f.dgvAutoOpen.EndEdit()
        Assert.Equal("2", f.dgvLocks.CurrentRow.Cells("LockID").Value.ToString)

        f.txtLockName.Text = "Front door"
        ' Unchecks Sunday and hour 0 so their bits drop out of the saved masks.
        f.cbSunday.Checked = False
        Box(f.flpHours, 0).Checked = False
        f.cbRelayActivated.Checked = True
        f.cbCredit.Checked = True
        f.txtCreditReduce.Text = "5"
        f.dgvAutoOpen("colTime", 0).Value = "08:30"
        f.dgvAutoOpen("colAction", 0).Value = dicAutomaticActions(170)
        ' Only the Monday box of the first timed action.
        f.dgvAutoOpen("colM", 0).Value = True
        Press(f, f.btnSave)

        Dim r = Rows("SELECT * FROM LOCKS WHERE LOCKID = 2")(0)
        Assert.Equal("Front door", r("NAME").ToString)
        Assert.Equal("08:30", r("task1time").ToString)
        Assert.Equal(170, CInt(r("task1Action")))
        Assert.Equal(1, CInt(r("task1WD")))
        ' 127 has all seven day bits set; Sunday's bit comes from its box's Tag. Hours: 2^24 − 1 =
        ' 16777215, minus bit 0 for hour 0, gives 16777214. task1WD 1 is the Monday bit. events
        ' holds only the relay box's Tag.
        Assert.Equal(127 - (1 << CInt(f.cbSunday.Tag)), CInt(r("workdays")))
        Assert.Equal(16777214, CInt(r("workhours")))
        Assert.Equal(CInt(f.cbRelayActivated.Tag), CInt(r("events")))
        Assert.Equal(5, CInt(r("CreditReduce")))
        ' The saved lock stays selected and the edit is logged.
        Assert.Equal(1, f.dgvLocks.CurrentRow.Index)
        ' Exactly one log row for action 4 on lock 2.
        Assert.Equal(1, Rows("SELECT * FROM PROGRAMLOG WHERE ACTION = 4 AND LOCK = 2").Count)
        NoErrorSeen()

        f.dgvLocks.CurrentCell = f.dgvLocks(1, 2)
        Press(f, f.btnEdit)
        f.txtLockName.Text = "Front door"
        Press(f, f.btnSave)
        ' Another lock (row 2, lock 3) cannot take an existing name, nor an empty one; lock 3
        ' keeps its name.
        Assert.Equal(Global.LockManager.My.Resources.msgLockExists, seen.Last)
        f.txtLockName.Text = ""
        Press(f, f.btnSave)
        Assert.Equal(Global.LockManager.My.Resources.msgEnterLockName, seen.Last)
        Assert.Equal("Lock 3", Rows("SELECT * FROM LOCKS WHERE LOCKID = 3")(0)("NAME").ToString)
        ' Cancel shows the saved lock again.
        f.txtLockRelay.Text = "7"
        f.cbBacklight.Checked = Not f.cbBacklight.Checked
        ' Cancel reloads the saved lock, dropping the relay and backlight changes.
        Press(f, f.btnExit)
        Assert.Equal({"Lock 3", "3", "False"}, {f.txtLockName.Text, f.txtLockRelay.Text, f.cbBacklight.Checked.ToString})
    End Sub

    <Fact>
    Public Sub AccessLevelAddedEditedDeleted()
        Dim f As New frmAccessLevels
        ' btnAdd starts an add and, pressed again, saves it; the same pattern runs through the
        ' record screens below.
        Press(f, f.btnAdd)
        f.txtAL.Text = "Staff"
        ' Rows 1 and 2 are locks 2 and 3, saved as "2,3," with a trailing comma.
        f.dgvLocks.Rows(1).Cells("colSelect").Value = True
        f.dgvLocks.Rows(2).Cells("colSelect").Value = True
        ' Checks every hour and day, then unchecks hour 0, giving 16777214 as for the lock.
        Press(f, f.btnCheckHours)
        Press(f, f.btnCheckDays)
        Box(f.gbHours, 0).Checked = False
        Press(f, f.btnAdd)
        Dim r = Rows("SELECT * FROM ACCESSLEVELS WHERE REDBR = 3")(0)
        Assert.Equal("Staff", r("NAME").ToString)
        Assert.Equal("2,3,", r("LOCKS").ToString)
        Assert.Equal(16777214, CInt(r("HOURS")))
        ' The lock boxes show the highlighted level, not the one just saved.
        Dim shown = Rows("SELECT * FROM ACCESSLEVELS WHERE REDBR = " & f.dgvAL.CurrentRow.Cells("colID").Value.ToString)(0)("LOCKS").ToString.Split(","c, " "c)
        Assert.All(f.dgvLocks.Rows.Cast(Of DataGridViewRow), Sub(l) Assert.Equal(shown.Contains(l.Cells("LOCKID").Value.ToString), CBool(l.Cells("colSelect").Value)))

        ' Row 2 is the level just added, REDBR 3.
        f.dgvAL.CurrentCell = f.dgvAL("colAL", 2)
        Press(f, f.btnEdit)
        f.txtAL.Text = "Staff A"
        Press(f, f.btnAdd)
        Assert.Equal("Staff A", Rows("SELECT * FROM ACCESSLEVELS WHERE REDBR = 3")(0)("NAME").ToString)

        ' Saving an add with no name is refused.
        Press(f, f.btnAdd)
        Press(f, f.btnAdd)
        Assert.Equal(Global.LockManager.My.Resources.msgEnterAccessLevelName, seen.Last)
        Press(f, f.btnExit)
        ' Row 0 is the default level, and Edit refuses it.
        f.dgvAL.CurrentCell = f.dgvAL("colAL", 0)
        Press(f, f.btnEdit)
        Assert.Equal(Global.LockManager.My.Resources.msgDeleteDefaultAL, seen.Last)

        f.dgvAL.CurrentCell = f.dgvAL("colAL", 2)
        Press(f, f.btnDel)
        Assert.Equal(0, Rows("SELECT * FROM ACCESSLEVELS WHERE REDBR = 3").Count)
        NoErrorSeen()
    End Sub

    <Fact>
    Public Sub DepartmentsAddedEditedDeleted()
        Dim f As New frmDepartments
        ' Adds Sales, then Kitchen; Kitchen is saved as REDBR 3 and shown in row 2.
        For Each name In {"Sales", "Kitchen"}
            Press(f, f.btnAdd)
            f.txtDepartmentName.Text = name
            Press(f, f.btnAdd)
        Next
        ' Editing a row other than the first ends the edit on its own row.
        f.dgvDepartments.CurrentCell = f.dgvDepartments("NAME", 2)
        Press(f, f.btnEdit)
        f.txtDepartmentName.Text = "Kitchen B"
        Press(f, f.btnAdd)
        Assert.Equal("Kitchen B", Rows("SELECT * FROM DEPARTMENTS WHERE REDBR = 3")(0)("NAME").ToString)
        ' After the save the screen is back to browsing: Edit cleared, grid enabled, header and
        ' fill mode kept.
        Assert.False(Edit)
        Assert.True(f.dgvDepartments.Enabled)
        Assert.Equal(Global.LockManager.My.Resources.frmDepartments_dgvDepartmentsCol1, f.dgvDepartments.Columns(1).HeaderText)
        Assert.Equal(DataGridViewAutoSizeColumnMode.Fill, f.dgvDepartments.Columns(1).AutoSizeMode)
        ' The edited row is not its own duplicate.
        f.dgvDepartments.CurrentCell = f.dgvDepartments("NAME", 2)
        Press(f, f.btnEdit)
        f.txtDepartmentName.Text = "KITCHEN B"
        Press(f, f.btnAdd)
        Assert.Equal("KITCHEN B", Rows("SELECT * FROM DEPARTMENTS WHERE REDBR = 3")(0)("NAME").ToString)
        NoErrorSeen()

        Press(f, f.btnAdd)
        ' An add with an existing name is refused.
        f.txtDepartmentName.Text = "Sales"
        Press(f, f.btnAdd)
        Assert.Equal(Global.LockManager.My.Resources.msgDepartmentExist, seen.Last)
        Press(f, f.btnExit)

        f.dgvDepartments.CurrentCell = f.dgvDepartments("NAME", 2)
        Press(f, f.btnDel)
        ' Deleting row 2 leaves two departments.
        Assert.Equal(2, Rows("SELECT * FROM DEPARTMENTS").Count)
    End Sub

    <Fact>
    Public Sub TokensAddedEditedDeleted()
        Dim f As New frmTokens
        ' The two new tokens go to rows 3 and 4. Row 1 is renamed and row 3 (Sticker) deleted,
        ' giving Card, Keyfob XL, Wristband, Fob2 by ID.
        For Each name In {"Sticker", "Fob2"}
            Press(f, f.btnAdd)
            f.txtTokenName.Text = name
            Press(f, f.btnAdd)
        Next
        f.dgvTokens.CurrentCell = f.dgvTokens("colName", 1)
        Press(f, f.btnEdit)
        f.txtTokenName.Text = "Keyfob XL"
        Press(f, f.btnAdd)
        f.dgvTokens.CurrentCell = f.dgvTokens("colName", 3)
        Press(f, f.btnDel)
        Dim names = Rows("SELECT * FROM TOKENS ORDER BY ID").Cast(Of DataRow).Select(Function(r) r("TokenName").ToString)
        Assert.Equal({"Card", "Keyfob XL", "Wristband", "Fob2"}, names)
        ' After the newest is deleted, a new token shows its database ID; its name again is refused.
        f.dgvTokens.CurrentCell = f.dgvTokens("colName", 3)
        Press(f, f.btnDel)
        ' The second Fob3 is refused as a duplicate; row 3 shows Fob3's ID from the database, the
        ' table's largest.
        For Each name In {"Fob3", "Fob3"}
            Press(f, f.btnAdd)
            f.txtTokenName.Text = name
            Press(f, f.btnAdd)
        Next
        Assert.Equal(Global.LockManager.My.Resources.msgTokenExist, seen.Last)
        Assert.Equal(Rows("SELECT MAX(ID) FROM TOKENS")(0)(0).ToString, f.dgvTokens("colID", 3).Value.ToString)
        ' Cancels the refused add.
        Press(f, f.btnExit)

        ' Row 0 is the default token and cannot be deleted.
        f.dgvTokens.CurrentCell = f.dgvTokens("colName", 0)
        Press(f, f.btnDel)
        Assert.Equal(Global.LockManager.My.Resources.msgDefaultToken, seen.Last)
        ' Saving an add with no name is refused.
        Press(f, f.btnAdd)
        Press(f, f.btnAdd)
        Assert.Equal(Global.LockManager.My.Resources.msgEnterTokenName, seen.Last)
        NoErrorSeen()
    End Sub

    <Fact>
    Public Sub LastEditedRowDeletedThenAddCancelledBackInBrowseMode()
        ' Tokens, departments and access levels share the add/edit/delete pattern and the global
        ' AddNew and Edit flags, so one routine checks all three.
        Dim t As New frmTokens
        LastRowEditedDeletedThenAddCancelled(t, t.dgvTokens, "colName", t.txtTokenName, t.btnAdd, t.btnEdit, t.btnDel, t.btnExit)
        Dim d As New frmDepartments
        LastRowEditedDeletedThenAddCancelled(d, d.dgvDepartments, "NAME", d.txtDepartmentName, d.btnAdd, d.btnEdit, d.btnDel, d.btnExit)
        Dim a As New frmAccessLevels
        LastRowEditedDeletedThenAddCancelled(a, a.dgvAL, "colAL", a.txtAL, a.btnAdd, a.btnEdit, a.btnDel, a.btnExit)
    End Sub

    ''' <summary>Adds X1 and X2, renames the last row X3, deletes it, then Add and Cancel.</summary>
    Private Sub LastRowEditedDeletedThenAddCancelled(ByVal f As Form, ByVal grid As DataGridView, ByVal column As String, ByVal name As TextBox, ByVal btnAdd As Button, ByVal btnEdit As Button, ByVal btnDel As Button, ByVal btnExit As Button)
        For Each n In {"X1", "X2"}
            Press(f, btnAdd)
            name.Text = n
            Press(f, btnAdd)
        Next
        ' The last grid row is the one just added, X2.
        grid.CurrentCell = grid(column, grid.Rows.Count - 1)
        Press(f, btnEdit)
        name.Text = "X3"
        Press(f, btnAdd)
        Press(f, btnDel)
        Press(f, btnAdd)
        Press(f, btnExit)
        ' Both global flags must be cleared; f.Name tells which screen failed.
        Assert.False(AddNew Or Edit, f.Name)
        ' The button is back to its Add caption, not its save caption.
        Assert.Equal(Global.LockManager.My.Resources.btnAdd, btnAdd.Text)
        NoErrorSeen()
        ' Closed so the next screen starts alone.
        f.Close()
    End Sub

    <Fact>
    Public Sub OperatorsAddedEditedDeletedAndTheirPermissionsGivenAtLogin()
        Dim f As New frmOperators
        ' anna gets only the Locks and Users permissions.
        Press(f, f.btnAdd)
        f.txtOperator.Text = "anna"
        f.txtNewPass.Text = "pw1"
        f.txtConfirmPass.Text = "pw1"
        f.cbLocks.Checked = True
        f.cbUsers.Checked = True
        Press(f, f.btnAdd)
        Press(f, f.btnAdd)
        f.txtOperator.Text = "bob"
        f.txtNewPass.Text = "pw2"
        f.txtConfirmPass.Text = "pw2"
        ' bob gets every permission except Locks; Reports is removed below.
        Press(f, f.btnCheckAllOper)
        f.cbLocks.Checked = False
        Press(f, f.btnAdd)
        ' Row 1 is anna; her password changes from pw1 to pw9 after her old password is given.
        f.dgvOperators.CurrentCell = f.dgvOperators(1, 1)
        f.txtOldPass.Text = "pw1"
        f.txtNewPass.Text = "pw9"
        f.txtConfirmPass.Text = "pw9"
        Press(f, f.btnSavePasswordOper)
        f.dgvOperators.CurrentCell = f.dgvOperators(1, 2)
        ' Saving bob's changed permissions asks for confirmation, which the timer answers Yes.
        Press(f, f.btnEdit)
        f.cbReports.Checked = False
        Press(f, f.btnAdd)
        Assert.Contains(Global.LockManager.My.Resources.msgSaveOperatorChanges, seen)
        f.Close()
        NoErrorSeen()

        ' Sites, Locks, Access levels, Users, Operators, System, Reports, Cards as Login sets them.
        Assert.Equal({False, True, False, True, False, False, False, False}, LogIn("anna", "pw9"))
        Assert.Equal({True, False, True, True, True, True, False, True}, LogIn("bob", "pw2"))

        Dim g As New frmOperators
        g.Show()
        g.dgvOperators.CurrentCell = g.dgvOperators(1, 2)
        ' Deletion is confirmed (answered Yes) and the row is removed.
        Press(g, g.btnDel)
        Assert.Equal(Global.LockManager.My.Resources.msgDeleteOper, seen.Last)
        Assert.Equal(0, Rows("SELECT * FROM OPERATORS WHERE NAME = 'bob'").Count)
        NoErrorSeen()
    End Sub

    ''' <summary>
    ''' Logs in on the login screen and gives which of the main window's items Login enabled.
    ''' </summary>
    Private Function LogIn(ByVal name As String, ByVal password As String) As Boolean()
        Dim frm As New frmLogin
        frm.Show()
        frm.cboSite.Text = g_SiteName
        frm.txtUsername.Text = name
        frm.txtPassword.Text = password
        Press(frm, frm.btnLogin)
        ' The main window default instance that Login showed; closing it lets the next login build
        ' a new one.
        Dim main = Global.LockManager.My.MyProject.Forms.frmMain
        Dim enabled = New ToolStripItem() {main.tsbSites, main.tsbLocks, main.tsbAL, main.tsbUsers, main.tsbOperators, main.tsbSystem, main.tsbReports, main.tsbCards}.Select(Function(i) i.Enabled).ToArray
        main.Close()
        Return enabled
    End Function

    <Fact>
    Public Sub OperatorsRefusedWithTheirMessages()
        Dim f As New frmOperators
        Press(f, f.btnAdd)
        f.txtOperator.Text = "anna"
        f.txtNewPass.Text = "pw1"
        f.txtConfirmPass.Text = "pw2"
        ' A confirmation that differs from the password is refused.
        Press(f, f.btnAdd)
        Assert.Equal(Global.LockManager.My.Resources.msgPassDontMatch, seen.Last)
        ' "Admin" collides with the existing "admin", so names are compared without case.
        f.txtOperator.Text = "Admin"
        f.txtConfirmPass.Text = "pw1"
        Press(f, f.btnAdd)
        Assert.Equal(Global.LockManager.My.Resources.msgOperatorNameExist, seen.Last)
        Press(f, f.btnExit)

        ' Delete with no row chosen asks for an operator.
        Press(f, f.btnDel)
        Assert.Equal(Global.LockManager.My.Resources.msgSelectOperator, seen.Last)
        ' Row 0 is the administrator, who cannot be deleted.
        f.dgvOperators.CurrentCell = f.dgvOperators(1, 0)
        Press(f, f.btnDel)
        Assert.Equal(Global.LockManager.My.Resources.msgDeleteAdmin, seen.Last)
        ' A wrong old password leaves the password as it was.
        f.txtOldPass.Text = "wrong"
        f.txtNewPass.Text = "new"
        f.txtConfirmPass.Text = "new"
        Press(f, f.btnSavePasswordOper)
        Assert.Equal(Global.LockManager.My.Resources.msgNotValidOper, seen.Last)
        Dim all = Rows("SELECT * FROM OPERATORS")
        ' Only the administrator remains, still with password admin.
        Assert.Equal(1, all.Count)
        Assert.Equal("admin", all(0)("PASSWORD").ToString)
        NoErrorSeen()
    End Sub

    <Fact>
    Public Sub HolidayTableEditedThenTemplateApplied()
        Dim f As New frmHolidays
        f.Show()
        Application.DoEvents()
        f.dgvHolidays.CurrentCell = f.dgvHolidays(1, 0)
        ' Typing through the editing control and ending the edit saves the name to the database.
        f.dgvHolidays.BeginEdit(True)
        f.dgvHolidays.EditingControl.Text = "New Year"
        f.dgvHolidays.EndEdit()
        ' A From after To moves To to From.
        f.dgvHolidays(3, 1).Value = #4/1/2017#
        f.dgvHolidays.CurrentCell = f.dgvHolidays(1, 1)
        ' Moving into another cell of the row and ending the edit commits the date change.
        f.dgvHolidays.BeginEdit(True)
        f.dgvHolidays.EndEdit()
        Assert.Equal("New Year", Rows("SELECT * FROM HOLIDAYS WHERE HolidayID = 1")(0)("HolidayName").ToString)
        Assert.Equal(#4/1/2017#, CDate(Rows("SELECT * FROM HOLIDAYS WHERE HolidayID = 2")(0)("DateTo")))

        Press(f, f.btnApply)
        ' With no template chosen, Apply shows this literal text, not a resource string.
        Assert.Equal("No template selected", seen.Last)
        f.Close()
        ' The main window shows the screen as a dialog; the template is applied and saved there.
        Dim g As New frmHolidays
        ' Runs inside the dialog's modal loop, posted by the timer; Save and exit closes the
        ' dialog so ShowDialog returns.
        onModal = Sub(x)
                      g.cbHolidayTemplate.SelectedItem = "France"
                      g.btnApply.PerformClick()
                      g.btnSaveExit.PerformClick()
                  End Sub
        g.ShowDialog()
        g.Dispose()
        Dim all = Rows("SELECT * FROM HOLIDAYS ORDER BY HolidayID")
        ' The France template leaves 24 holiday rows; the first is enabled, row 12 is disabled and
        ' row 6 starts 7/14/2017.
        Assert.Equal(24, all.Count)
        Assert.Equal("Jour de l'an", all(0)("HolidayName").ToString)
        Assert.True(CBool(all(0)("Enabled")))
        Assert.False(CBool(all(12)("Enabled")))
        Assert.Equal(#7/14/2017#, CDate(all(6)("DateFrom")))
        NoErrorSeen()
    End Sub

    <Fact>
    Public Sub UsersAddedSearchedFilteredEditedDeleted()
        For Each d In {"Sales", "Kitchen"}
            ' The shared cmd's parameters are cleared before and after, so no "?" value carries
            ' over into the next query.
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("?", d)
            cmd.CommandText = If(d = "Sales", "UPDATE DEPARTMENTS SET NAME = ? WHERE REDBR = 1", "INSERT INTO DEPARTMENTS (REDBR, NAME) VALUES (2, ?)")
            ExecuteQuery()
            cmd.Parameters.Clear()
        Next
        Dim f As New frmUsers
        Press(f, f.btnAdd)
        f.txtName.Text = "Anna"
        ' Department 2 is Kitchen, inserted above.
        f.cboDepartment.SelectedValue = 2
        Press(f, f.btnAdd)

        Press(f, f.btnAdd)
        f.txtName.Text = "Boris"
        ' No department chosen, so the save is refused.
        f.cboDepartment.SelectedIndex = -1
        Press(f, f.btnAdd)
        Assert.Equal(Global.LockManager.My.Resources.msgDepartmentInvalid, seen.Last)
        f.cboDepartment.SelectedValue = 1
        ' What the picture button does with the chosen file.
        f.GetType.GetMethod("subInsertImageToUser", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f, {New Bitmap(400, 300)})
        Assert.Equal(New Size(124, 93), f.PicFoto.Image.Size)
        Press(f, f.btnAdd)
        Assert.Equal(2, Rows("SELECT * FROM USERS WHERE ACTIVE <> 0").Count)
        ' The list's caption ends with the active user count.
        Assert.EndsWith("(2)", f.gbUsersList.Text)

        ' Choosing a name in the search box makes that user the current grid row.
        f.cboSearchUser.SelectedItem = "Boris"
        Assert.Equal("Boris", f.dgvUsers.CurrentRow.Cells("colName").Value.ToString)
        f.tsmiCopyImage.PerformClick()

        f.cboSearchUser.SelectedItem = "Anna"
        Press(f, f.btnEdit)
        f.txtTel.Text = "555"
        f.cbToggle.Checked = True
        Press(f, f.btnAdd)
        Assert.Equal("555", Rows("SELECT * FROM USERS WHERE NAME = 'Anna'")(0)("TEL").ToString)
        ' An add cancelled leaves none of its defaults for the next edit to save.
        Press(f, f.btnAdd)
        Press(f, f.btnExit)
        Press(f, f.btnEdit)
        Press(f, f.btnAdd)
        Assert.True(CBool(Rows("SELECT * FROM USERS WHERE NAME = 'Anna'")(0)("TOGGLE")))

        onModal = Sub(filter)
                      CType(filter, frmUsersFilter).cboDepartment.SelectedValue = 2
                      CType(filter, frmUsersFilter).btnApplyFilter.PerformClick()
                  End Sub
        ' The filter screen opens modally; onModal picks department 2 (Kitchen) and applies it,
        ' leaving only Anna.
        Press(f, f.btnFilter)
        Assert.Equal(1, f.dgvUsers.Rows.Count)
        Press(f, f.btnReset)
        Assert.Equal(2, f.dgvUsers.Rows.Count)

        ' Boris, in the last row, edited (the edit cancelled), then deleted; the screen then closes.
        f.cboSearchUser.SelectedItem = "Boris"
        Press(f, f.btnEdit)
        Press(f, f.btnExit)
        Press(f, f.btnDelete)
        ' Delete sets ACTIVE to 0 rather than removing the row; the grid drops the user.
        Assert.Equal(0, CInt(Rows("SELECT * FROM USERS WHERE NAME = 'Boris'")(0)("ACTIVE")))
        Assert.Equal(1, f.dgvUsers.Rows.Count)
        Press(f, f.btnExit)
        NoErrorSeen()
    End Sub

    <Fact>
    Public Sub UsersScreenOpenedTwiceFromTheMainWindowCountsOnce()
        Dim m As New frmMain
        m.Show()
        Dim captions As New List(Of String)
        For i = 1 To 2
            ' Set anew each time, because the timer clears onModal after one use; it reads the
            ' caption while the screen is open, then closes it.
            onModal = Sub(u)
                          captions.Add(CType(u, frmUsers).gbUsersList.Text)
                          CType(u, frmUsers).btnExit.PerformClick()
                      End Sub
            m.tsbUsers.PerformButtonClick()
        Next
        ' Both openings show the same caption, ending "(0)" as the new site has no users: the
        ' count is not added twice.
        Assert.Equal(captions(0), captions(1))
        Assert.EndsWith("(0)", captions(1))
    End Sub
End Class
