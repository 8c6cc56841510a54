''' <summary>
''' The site's operators (OPERATORS): add one with his password and permissions, edit his name and
''' permissions, change his password, delete one. Login enables the main window's items by these
''' permissions.
''' </summary>
Public Class frmOperators

    ' The permission columns, in the order of PermissionBoxes.
    Private ReadOnly strColumns As String() = {"PSites", "PLocks", "PAL", "PUsers", "POperators", "PSystem", "PReports", "PCards"}

    Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        subResourcesInitialization(Me, 0, Me.Name)
    End Sub

    ''' <summary>
    ''' Builds a new array on each call. Position i is the box for strColumns(i), so both lists must
    ''' keep the same length and order, or subSetData and UpdateOperator pair a box with the wrong
    ''' column.
    ''' </summary>
    Private Function PermissionBoxes() As CheckBox()
        Return {cbSites, cbLocks, cbAL, cbUsers, cbOperators, cbSystem, cbReports, cbCards}
    End Function

    Private Sub frmOperators_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        g_FormSettings(Me)
        dgvOperators.Columns(1).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        subTekstVo_dgv()
        ' Loading with 0 leaves no row selected, so the fields start empty.
        RefreshTable(0)
        subMode()
    End Sub

    ''' <summary>
    ''' Reloads the grid from OPERATORS and selects the operator of that REDBR (none for 0).
    ''' </summary>
    Private Sub RefreshTable(ByVal intSelect As Integer)
        ' The loop below reads tblOperators after FillTable has run this shared command.
        cmd.CommandText = "SELECT * FROM OPERATORS ORDER BY REDBR ASC"
        FillTable("OPERATORS")
        dgvOperators.Rows.Clear()
        For Each row As DataRow In tblOperators.Rows
            dgvOperators.Rows.Add(row("REDBR"), row("NAME"))
            ' The matching row is the one just added, at Rows.Count - 1, so making it current
            ' selects it. For example, RefreshTable(3) ends with operator REDBR 3 selected.
            If CInt(row("REDBR")) = intSelect Then dgvOperators.CurrentCell = dgvOperators(1, dgvOperators.Rows.Count - 1)
        Next
        ' With 0 no operator is meant, so any selection the grid made while rows were added is
        ' dropped.
        If intSelect = 0 Then dgvOperators.ClearSelection()
        ' Fills the fields for whatever row is now selected.
        subSetData()
    End Sub

    Private Function SelectedID() As Integer
        ' Callers must first check that a row is selected, because SelectedRows(0) fails on an
        ' empty selection.
        Return CInt(dgvOperators.SelectedRows(0).Cells("colID").Value)
    End Function

    ''' <summary>
    ''' Shows the selected operator's name and permissions; with none selected, empty fields.
    ''' </summary>
    Private Sub subSetData()
        ClearTextBox(Me)
        Dim drow As DataRow = Nothing
        ' A selected row whose ID cell is empty is treated like no selection.
        If dgvOperators.SelectedRows.Count > 0 AndAlso Not IsNothing(dgvOperators.SelectedRows(0).Cells("colID").Value) Then
            drow = tblOperators.Select("REDBR = " & SelectedID()).FirstOrDefault
        End If
        If Not IsNothing(drow) Then txtOperator.Text = drow("NAME").ToString
        For i = 0 To strColumns.Length - 1
            ' AndAlso skips the column read when no row was found, so every box ends unchecked. A
            ' stored Yes is read through its text, for example "True", which checks the box.
            PermissionBoxes()(i).Checked = Not IsNothing(drow) AndAlso CBool(drow(strColumns(i)).ToString)
        Next
    End Sub

    ''' <summary>
    ''' Browsing: the grid and the password change. Adding: name, password, its confirmation and
    ''' permissions. Editing: name and permissions.
    ''' </summary>
    Private Sub subMode()
        Dim editing As Boolean = AddNew Or Edit
        btnAdd.Text = If(editing, My.Resources.btnSave, My.Resources.btnAdd)
        btnExit.Text = If(editing, My.Resources.btnCancel, My.Resources.btnExit)
        btnEdit.Enabled = Not editing
        btnDel.Enabled = Not editing
        dgvOperators.Enabled = Not editing
        txtOperator.ReadOnly = Not editing
        gbPermissions.Enabled = editing
        ' The password change works only while browsing. Adding needs the new password and its
        ' confirmation but no old password, and editing needs none.
        txtOldPass.Enabled = Not editing
        btnSavePasswordOper.Enabled = Not editing
        txtNewPass.Enabled = Not Edit
        txtConfirmPass.Enabled = Not Edit
    End Sub

    Private Sub editEnd()
        ' Leaves both modes and shows the selected row again, which discards anything typed.
        AddNew = False
        Edit = False
        subMode()
        subSetData()
    End Sub

    Private Sub btnAdd_Click(sender As Object, e As EventArgs) Handles btnAdd.Click
        ' Add doubles as Save while adding or editing.
        If Not AddNew And Not Edit Then
            AddNew = True
            ClearTextBox(Me)
            ' A new operator starts with no permissions.
            btnUncheckAllOper_Click(Nothing, Nothing)
            subMode()
            txtOperator.Focus()
        Else
            UpdateOperator()
        End If
    End Sub

    Private Sub btnEdit_Click(sender As Object, e As EventArgs) Handles btnEdit.Click
        If dgvOperators.SelectedRows.Count = 0 Then
            MsgBox(My.Resources.msgSelectOperator)
            Exit Sub
        End If
        Edit = True
        ' The permission boxes keep the values subSetData showed for this row. The grid is
        ' disabled in this mode, so SelectedID at save time still names the same operator.
        ClearTextBox(gbOperator)
        txtOperator.Text = dgvOperators.SelectedRows(0).Cells("colOperator").Value.ToString
        subMode()
        txtOperator.Focus()
    End Sub

    Private Sub UpdateOperator()
        ' A name is required in both modes, but the passwords are checked only when adding.
        If txtOperator.Text = "" Then
            MsgBox(My.Resources.msgEnterOperator)
            txtOperator.Focus()
            Exit Sub
        End If
        If AddNew Then
            If txtNewPass.Text = "" Then
                MsgBox(My.Resources.msgEnterOperPass)
                txtNewPass.Focus()
                Exit Sub
            End If
            If txtNewPass.Text <> txtConfirmPass.Text Then
                MsgBox(My.Resources.msgPassDontMatch)
                txtConfirmPass.Focus()
                Exit Sub
            End If
        End If

        ' When adding, the ID is 0, so the REDBR test leaves every existing row in the name check.
        Dim intID As Integer = If(Edit, SelectedID(), 0)
        ' Any other operator of that name, as Login finds him.
        findRow = tblOperators.Select("NAME = '" & txtOperator.Text.Replace("'", "''") & "' AND REDBR <> " & intID)
        If findRow.Length >= 1 Then
            MsgBox(My.Resources.msgOperatorNameExist)
            Exit Sub
        End If

        If Edit Then
            If MessageBox.Show(My.Resources.msgSaveOperatorChanges, Me.Text, MessageBoxButtons.YesNo) <> DialogResult.Yes Then Exit Sub
            cmd.Parameters.Clear()
            ' OleDb placeholders are matched by position. The join gives "NAME = ?, PSites = ?, …,
            ' PCards = ? WHERE REDBR = ?", so the parameters are added in that order: name, the
            ' eight permissions, then REDBR.
            cmd.CommandText = "UPDATE OPERATORS SET NAME = ?, " & String.Join(" = ?, ", strColumns) & " = ? WHERE REDBR = ?"
            cmd.Parameters.AddWithValue("NAME", txtOperator.Text)
        Else
            cmd.CommandText = "select max(REDBR) from OPERATORS"
            GetMaxID()
            ' The new REDBR is whatever GetMaxID leaves in intMaxID after this query.
            intID = intMaxID
            cmd.Parameters.Clear()
            ' There are eleven placeholders: name, password, eight permissions and REDBR. PASSWORD
            ' is bracketed because it is a reserved word in Access SQL.
            cmd.CommandText = "INSERT INTO OPERATORS (NAME, [PASSWORD], " & String.Join(", ", strColumns) & ", REDBR) VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?)"
            cmd.Parameters.AddWithValue("NAME", txtOperator.Text)
            cmd.Parameters.AddWithValue("PASSWORD", txtNewPass.Text)
        End If
        ' Yes/No values as Access keeps them: -1 or 0.
        For i = 0 To strColumns.Length - 1
            ' CInt(True) is -1 in Visual Basic.
            cmd.Parameters.AddWithValue(strColumns(i), CInt(PermissionBoxes()(i).Checked))
        Next
        ' REDBR is added last in both statements, matching its last placeholder.
        cmd.Parameters.AddWithValue("REDBR", intID)
        ExecuteQuery()
        ' The command object is shared, so its parameters are cleared before another query reuses
        ' it.
        cmd.Parameters.Clear()

        AddNew = False
        Edit = False
        subMode()
        ' Reloads the grid and selects the operator just saved.
        RefreshTable(intID)
    End Sub

    Private Sub btnSavePasswordOper_Click(sender As Object, e As EventArgs) Handles btnSavePasswordOper.Click
        If dgvOperators.SelectedRows.Count = 0 Then
            MsgBox(My.Resources.msgSelectOperator)
            Exit Sub
        End If
        If txtNewPass.Text = "" Then
            MsgBox(My.Resources.msgEnterOperPass)
            txtNewPass.Focus()
            Exit Sub
        End If
        If txtNewPass.Text <> txtConfirmPass.Text Then
            MsgBox(My.Resources.msgPassDontMatch)
            txtConfirmPass.Focus()
            Exit Sub
        End If

        Dim intID As Integer = SelectedID()
        cmd.Parameters.Clear()
        ' The old password is checked against a fresh read of the row, not against the grid's
        ' table.
        cmd.CommandText = "SELECT * FROM OPERATORS WHERE REDBR = ?"
        cmd.Parameters.AddWithValue("REDBR", intID)
        FillTable("TEMP")
        cmd.Parameters.Clear()
        ' The operator may have been deleted since the grid was loaded.
        If tblTEMP.Rows.Count = 0 Then
            MsgBox(My.Resources.msgOperNotExist)
            Exit Sub
        End If
        ' This is an exact, case-sensitive string comparison.
        If tblTEMP.Rows(0)("PASSWORD").ToString <> txtOldPass.Text Then
            MsgBox(My.Resources.msgNotValidOper)
            txtOldPass.Focus()
            Exit Sub
        End If

        ' The parameters were cleared above, so these two are the only ones, in placeholder order.
        cmd.CommandText = "UPDATE OPERATORS SET [PASSWORD] = ? WHERE REDBR = ?"
        cmd.Parameters.AddWithValue("PASSWORD", txtNewPass.Text)
        cmd.Parameters.AddWithValue("REDBR", intID)
        ExecuteQuery()
        cmd.Parameters.Clear()
        RefreshTable(intID)
    End Sub

    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDel.Click
        If dgvOperators.SelectedRows.Count = 0 Then
            MsgBox(My.Resources.msgSelectOperator)
            Exit Sub
        End If
        ' The admin operator is the site's first one (REDBR 1 in the blank database).
        If SelectedID() = 1 Then
            MsgBox(My.Resources.msgDeleteAdmin)
            Exit Sub
        End If
        If MessageBox.Show(My.Resources.msgDeleteOper, Me.Text, MessageBoxButtons.YesNo) = DialogResult.Yes Then
            cmd.Parameters.Clear()
            cmd.CommandText = "DELETE FROM OPERATORS WHERE REDBR = ?"
            cmd.Parameters.AddWithValue("REDBR", SelectedID())
            ExecuteQuery()
            cmd.Parameters.Clear()
            ' The deleted row is gone, so nothing is reselected.
            RefreshTable(0)
        End If
    End Sub

    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        ' While adding or editing, Exit acts as Cancel and only leaves that mode.
        If Edit Or AddNew Then
            editEnd()
        Else
            Me.Close()
        End If
    End Sub

    Private Sub btnCheckAllOper_Click(sender As Object, e As EventArgs) Handles btnCheckAllOper.Click
        For Each cb In PermissionBoxes()
            cb.Checked = True
        Next
    End Sub

    Private Sub btnUncheckAllOper_Click(sender As Object, e As EventArgs) Handles btnUncheckAllOper.Click
        For Each cb In PermissionBoxes()
            cb.Checked = False
        Next
    End Sub

    Private Sub dgvOperators_SelectionChanged(sender As Object, e As EventArgs) Handles dgvOperators.SelectionChanged
        ' While adding or editing, the fields hold the operator's typing and must not be
        ' overwritten.
        If Not AddNew And Not Edit Then subSetData()
    End Sub

    Private Sub subTekstVo_dgv()
        ' A failure on one header skips to the next column, leaving that header unchanged.
        On Error Resume Next
        ' Header keys follow the column index: frmOperators_dgvOperatorsCol0, Col1.
        For i As Integer = 0 To dgvOperators.Columns.Count - 1
            dgvOperators.Columns(i).HeaderText = My.Resources.ResourceManager.GetString("frmOperators_dgvOperatorsCol" & i.ToString)
        Next
    End Sub

End Class
