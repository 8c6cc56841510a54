''' <summary>
''' Lists the DEPARTMENTS table in a grid and lets the user add, rename or delete departments
''' through a panel with one name box. The AddNew and Edit flags switch the form into entry mode:
''' btnAdd becomes Save, btnExit becomes Cancel, and the grid is disabled so its current row stays
''' the one being edited. Saving goes through UpdateDep, which validates the name, writes through
''' cmd and ExecuteQuery, calls editEnd to leave entry mode, and then calls RefreshTable to rebind
''' the grid. A department that any user row still refers to cannot be deleted.
''' </summary>
Public Class frmDepartments

    ''' <summary>
    ''' Department name taken when editing starts; editEnd clears it.
    ''' </summary>
    Private editDep As String
    ''' <summary>
    ''' Grid row that editEnd returns to after entry mode; 0 means the current cell is left where it
    ''' is.
    ''' </summary>
    Private rowIndex As Integer = 0

    Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        subResourcesInitialization(Me, 0, Me.Name)
    End Sub

    Private Sub frmDepartments_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        g_FormSettings(Me)

        RefreshTable()

        pnlDepartment.Visible = False
        ' Binding selects the first row, so it is deselected while the panel is hidden.
        If dgvDepartments.Rows.Count <> 0 Then dgvDepartments.Rows(0).Selected = False

    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click

        ' The first click opens an empty entry; in add or edit mode the same button is Save.
        If Not AddNew And Not Edit Then

            btnEdit.Enabled = False
            btnDel.Enabled = False
            pnlDepartment.Visible = True
            ' With the grid disabled, CurrentRow cannot move, and UpdateDep reads the edited row's
            ' REDBR from it.
            dgvDepartments.Enabled = False

            AddNew = True
            btnAdd.Text = My.Resources.btnSave
            btnExit.Text = My.Resources.btnCancel

            ClearTextBox(Me)
            txtDepartmentName.Focus()
        Else
            UpdateDep()
        End If

    End Sub

    ''' <summary>
    ''' Leaves entry mode, restores the captions and buttons, and reloads the name box from the
    ''' current row; any error is shown, not raised.
    ''' </summary>
    Private Sub editEnd()

        btnAdd.Text = My.Resources.btnAdd
        btnExit.Text = My.Resources.btnExit

        btnDel.Enabled = True
        btnEdit.Enabled = True
        pnlDepartment.Visible = False

        Try
            If Not IsNothing(dgvDepartments.CurrentRow) Then
                If rowIndex <> 0 Then
                    dgvDepartments.CurrentCell = dgvDepartments.Item("NAME", rowIndex)
                End If
            End If
            dgvDepartments.Enabled = True
            editDep = Nothing

            Edit = False
            AddNew = False

            If Not IsNothing(dgvDepartments.CurrentRow) Then
                subSetData(dgvDepartments.CurrentRow.Index)
            End If
        Catch ex As Exception
            MsgBox("Error in " + System.Reflection.MethodBase.GetCurrentMethod().Name + ", Exception:  ," + ex.Message)
        End Try

    End Sub

    Private Sub subSetData(ByVal row As Integer)
        ' Column 1 is the name; a Nothing value throws here, which editEnd's Try catches.
        txtDepartmentName.Text = dgvDepartments.Rows(row).Cells(1).Value.ToString()
    End Sub

    Private Sub RefreshTable()
        ' The table must be refilled and rebound before columns can be hidden or resized.
        cmd.CommandText = "SELECT * FROM DEPARTMENTS ORDER BY REDBR ASC"
        FillTable("DEPARTMENTS")
        dgvDepartments.DataSource = tblDepartments

        dgvDepartments.Columns(0).Visible = False
        ' Columns exist only after the table is bound. Column 1 is the name, since
        ' column 0 holds the hidden key.
        dgvDepartments.Columns(1).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

        subTekstVo_dgv()
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        If Edit Or AddNew Then
            editEnd()
        Else
            Me.Close()
        End If
    End Sub

    Private Sub btnDelete_Click(sender As System.Object, e As System.EventArgs) Handles btnDel.Click

        If Not IsNothing(dgvDepartments.CurrentRow) Then
            cmd.CommandText = "select * from users"
            FillTable("TEMP")

            ' Any user row whose Department equals this REDBR, compared as text, blocks the
            ' delete.
            findRow = tblTEMP.Select("Department = '" & dgvDepartments.CurrentRow.Cells("REDBR").Value.ToString & "'")
            If findRow.Length > 0 Then
                MsgBox(My.Resources.msgDepartmentDenyDelete)
            Else
                If MessageBox.Show(My.Resources.msgDeleteDepartment, "Delete", MessageBoxButtons.YesNo) = DialogResult.Yes Then
                    cmd.CommandText = "DELETE FROM DEPARTMENTS WHERE REDBR=" & dgvDepartments.CurrentRow.Cells("REDBR").Value.ToString() & ""
                    ExecuteQuery()
                    RefreshTable()
                    ' After a delete, the old row index may point past the end or at another row.
                    rowIndex = 0
                End If
            End If
        End If
    End Sub

    Private Sub subTekstVo_dgv()
        ' A failure on one column is ignored, so the other headers still get their text; column 1,
        ' for example, reads the resource key frmDepartments_dgvDepartmentsCol1.
        On Error Resume Next
        Dim i As Integer

        For i = 0 To dgvDepartments.Columns.Count - 1
            dgvDepartments.Columns(i).HeaderText = My.Resources.ResourceManager.GetString("frmDepartments_dgvDepartmentsCol" & i.ToString)
        Next i

    End Sub

    Private Sub UpdateDep()
        If txtDepartmentName.Text = "" Then
            MsgBox(My.Resources.msgEnterDepartmentName)
            txtDepartmentName.Focus()
            Return
        End If

        ' In edit mode, the row itself is excluded, so saving an unchanged name passes. Renaming
        ' REDBR 3 to "Sales" checks NAME = 'Sales' AND REDBR <> 3. Doubling quotes turns O'Neil
        ' into 'O''Neil'.
        findRow = tblDepartments.Select("NAME = '" + txtDepartmentName.Text.Replace("'", "''") + "'" + If(Edit, " AND REDBR <> " & dgvDepartments.CurrentRow.Cells("REDBR").Value.ToString(), ""))

        If findRow.Length >= 1 Then
            MsgBox(My.Resources.msgDepartmentExist)
            Return
        End If

        ' GetMaxID runs in both modes, but only the insert uses intMaxID, as the new REDBR.
        cmd.CommandText = "select max(REDBR) from DEPARTMENTS"
        GetMaxID()

        If Edit = False Then
            cmd.CommandText = "INSERT INTO DEPARTMENTS (REDBR,NAME) VALUES (" & intMaxID & ",'" & txtDepartmentName.Text.Replace("'", "''") & "')"
            ExecuteQuery()
        Else
            cmd.CommandText = "UPDATE DEPARTMENTS SET NAME='" & txtDepartmentName.Text.Replace("'", "''") & "' WHERE REDBR=" & dgvDepartments.CurrentRow.Cells("REDBR").Value.ToString() & ""
            ExecuteQuery()
        End If
        ' editEnd resets the flags and buttons first; RefreshTable then rebinds so the grid shows
        ' the written change.
        editEnd()
        RefreshTable()

    End Sub

    Private Sub dgvDepartments_CurrentCellChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dgvDepartments.CurrentCellChanged
        ' Under Mono a row is entered while Rows.Add runs, before its values are set.
        If Not IsNothing(dgvDepartments.CurrentRow) AndAlso Not IsNothing(dgvDepartments.CurrentRow.Cells("NAME").Value) Then
            ' Keeps the name box in step with whichever row becomes current.
            txtDepartmentName.Text = dgvDepartments.CurrentRow.Cells("NAME").Value.ToString
        End If
    End Sub

    Private Sub editDepartment()
        Edit = True

        If Not IsNothing(dgvDepartments.CurrentRow) Then
            ' Saved so editEnd can put the current cell back on this row.
            rowIndex = dgvDepartments.CurrentRow.Index
        End If

        btnAdd.Text = My.Resources.btnSave
        btnExit.Text = My.Resources.btnCancel

        pnlDepartment.Visible = True

        btnDel.Enabled = False
        btnEdit.Enabled = False
        dgvDepartments.Enabled = False
    End Sub


    Private Sub btnEdit_Click(sender As System.Object, e As System.EventArgs) Handles btnEdit.Click

        If IsNothing(dgvDepartments.CurrentRow) Then
            MsgBox(My.Resources.msgSelectDepartment)
            Exit Sub
        End If

        editDep = dgvDepartments.CurrentRow.Cells("Name").Value.ToString()
        editDepartment()
    End Sub

    Private Sub txtDepartmentName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDepartmentName.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter acts as a click on btnAdd: Save in entry mode, otherwise it opens a new entry.
            btnAdd.PerformClick()
        End If
    End Sub

    Private Sub txtDepartmentName_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDepartmentName.KeyPress
        ' Setting Handled to True stops the key from reaching the text box, so characters the
        ' check rejects are never typed.
        e.Handled = fnCheckNameBoxKeypress(e.KeyChar)
    End Sub

    Private Sub frmDepartment_HelpButtonClicked(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.HelpButtonClicked
        ' The help file is chosen by language, e.g. Language "EN" opens Help\CALRENOEN.chm.
        Help.ShowHelp(Me, System.Windows.Forms.Application.StartupPath + "\Help\CALRENO" & My.Settings.Language & ".chm", HelpNavigator.Topic, "Departments.html")
    End Sub

    Private Sub frmDepartment_HelpRequested(ByVal sender As System.Object, ByVal hlpevent As System.Windows.Forms.HelpEventArgs) Handles MyBase.HelpRequested
        ' F1 opens the same language-specific file and topic as the help button.
        Help.ShowHelp(Me, System.Windows.Forms.Application.StartupPath + "\Help\CALRENO" & My.Settings.Language & ".chm", HelpNavigator.Topic, "Departments.html")
    End Sub

End Class
