''' <summary>
''' Maintains the TOKENS table through a grid and an edit panel. Load reads every token into
''' dgvTokens. The Add button doubles as Save: with neither AddNew nor Edit set it opens the panel,
''' and otherwise it calls UpdateToken, which validates the name, writes to the database, mirrors
''' the change into the grid and calls editEnd to return to the idle state. Edit mode starts through
''' btnEdit and editToken, and Exit cancels through editEnd while a mode is active. The grid stays
''' disabled during either mode so that CurrentRow remains the row being saved.
''' </summary>
Public Class frmTokens
    Private editTok As String
    ''' <summary>
    ''' Grid row remembered by editToken so that editEnd can reselect it; 0 means no reselection,
    ''' and delete resets it because row indices shift.
    ''' </summary>
    Dim rowIndex As Integer = 0

    Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        subResourcesInitialization(Me, 0, Me.Name)
    End Sub

    Private Sub frmTokens_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        g_FormSettings(Me)
        ' cmd.CommandText is set before every FillTable and ExecuteQuery call, which run whatever
        ' text it holds; the rows are then read from tblTokens.
        cmd.CommandText = "SELECT * FROM TOKENS ORDER BY ID ASC"
        FillTable("TOKENS")
        Dim rowTok As DataRow
        For Each rowTok In tblTokens.Rows
            ' Column 0 holds the ID (colID) and column 1 the name (colName); later code addresses
            ' them both by index and by name.
            dgvTokens.Rows.Add(rowTok("ID"), rowTok("tokenName"))
        Next
        dgvTokens.Columns(1).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        subTekstVo_dgv()

        pnlToken.Visible = False

        ' Clears the first row's automatic selection so that no token looks chosen when the form
        ' opens.
        If dgvTokens.Rows.Count <> 0 Then dgvTokens.Rows(0).Selected = False
    End Sub

    Private Sub btnAdd_Click(sender As System.Object, e As System.EventArgs) Handles btnAdd.Click
        If (Not AddNew And Not Edit) Then
            btnEdit.Enabled = False
            btnDel.Enabled = False
            pnlToken.Visible = True
            dgvTokens.Enabled = False
            AddNew = True
            btnAdd.Text = My.Resources.btnSave
            btnExit.Text = My.Resources.btnCancel
            ClearTextBox(Me)
            txtTokenName.Focus()

        Else 'zapis i zacuvuvanje
            UpdateToken()
        End If

    End Sub

    Private Sub UpdateToken()
        ' An empty name keeps the panel open with the mode flags unchanged.
        If txtTokenName.Text = "" Then
            MsgBox(My.Resources.msgEnterTokenName)
            txtTokenName.Focus()
            Exit Sub
        End If

        ' The duplicate check runs against tblTokens, read again here so that it holds the names
        ' added in this sitting, with single quotes doubled so the name stays a literal inside the
        ' Select filter.
        cmd.CommandText = "SELECT * FROM TOKENS ORDER BY ID ASC"
        FillTable("TOKENS")
        ' In edit mode the row's own ID is excluded, so saving an unchanged name passes: for ID 5
        ' named Alpha the filter TOKENNAME = 'Alpha' AND ID <> 5 matches nothing.
        findRow = tblTokens.Select("TOKENNAME = '" & Replace(txtTokenName.Text, "'", "''") & "'" & If(Edit, " AND ID <> " & dgvTokens.CurrentRow.Cells("colID").Value.ToString, ""))

        ' A duplicate name also leaves the panel open so that the name can be corrected.
        If findRow.Length >= 1 Then
            MsgBox(My.Resources.msgTokenExist)
            Exit Sub
        End If

        If Edit = False Then
            cmd.CommandText = "INSERT INTO TOKENS (TOKENNAME) VALUES (" _
                                & "'" & Replace(txtTokenName.Text, "'", "''") & "')"
            ExecuteQuery()
            ' The new row's ID is the highest once it is in; AutoNumber does not reuse a deleted one.
            cmd.CommandText = "select max(ID) from TOKENS"
            GetMaxID()
            ' The grid gets the new row directly instead of being reloaded from the table.
            dgvTokens.Rows.Add(intMaxID - 1, txtTokenName.Text)
        Else
            cmd.CommandText = "UPDATE TOKENS SET " _
                                & "TOKENNAME='" & Replace(txtTokenName.Text, "'", "''") & "' " _
                                & "WHERE ID=" & dgvTokens.CurrentRow.Cells("colID").Value.ToString & ""
            ExecuteQuery()
            ' The grid is disabled while editing, so CurrentRow is still the row whose ID went
            ' into the UPDATE.
            dgvTokens(1, dgvTokens.CurrentRow.Index).Value = txtTokenName.Text
        End If
        editEnd()
    End Sub

    Private Sub editEnd()
        btnAdd.Text = My.Resources.btnAdd
        btnExit.Text = My.Resources.btnExit
        btnDel.Enabled = True
        btnEdit.Enabled = True
        pnlToken.Visible = False

        Try
            If Not IsNothing(dgvTokens.CurrentRow) Then
                ' Row 0 is never reselected here; any other remembered row gets its name cell made
                ' current again.
                If rowIndex <> 0 Then dgvTokens.CurrentCell = dgvTokens.Item("colName", rowIndex)

            End If

            dgvTokens.Enabled = True
            editTok = Nothing
            Edit = False
            AddNew = False
            ' Refills the text box from the stored name, so after a cancel it no longer shows the
            ' unsaved typing.
            If Not IsNothing(dgvTokens.CurrentRow) Then subSetData(dgvTokens.CurrentRow.Index)
        Catch ex As Exception
            MsgBox("Error in " & System.Reflection.MethodBase.GetCurrentMethod().Name & ", Exception:  ," & ex.Message)
        End Try

    End Sub

    Private Sub subSetData(row As Integer)
        txtTokenName.Text = dgvTokens.Rows(row).Cells(1).Value.ToString
    End Sub


    Private Sub btnExit_Click(sender As System.Object, e As System.EventArgs) Handles btnExit.Click
        ' While a mode is active, Exit acts as Cancel: editEnd closes the panel and nothing is
        ' written.
        If Edit Or AddNew Then
            editEnd()
        Else
            Me.Close()
        End If
    End Sub

    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDel.Click
        ' ID 1 is the default token and can never be removed.
        If dgvTokens.CurrentRow.Cells("colID").Value.ToString = "1" Then ' Default token cannot be deleted
            MsgBox(My.Resources.msgDefaultToken)
            Exit Sub
        End If

        cmd.CommandText = "select * from users"
        FillTable("TEMP")
        ' Any user whose Token column equals this ID, compared as text, blocks the deletion.
        findRow = tblTEMP.Select("Token = '" & dgvTokens.CurrentRow.Cells("colID").Value.ToString & "'")
        Console.WriteLine(dgvTokens.CurrentRow.Cells("colID").Value)
        If findRow.Length > 0 Then
            MsgBox(My.Resources.msgTokenDenyDelete)
            Exit Sub
        End If

        If MessageBox.Show(My.Resources.msgDeleteToken, Me.Text, MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
            ' The row is deleted from the database first and removed from the grid only after
            ' that.
            cmd.CommandText = "DELETE FROM TOKENS WHERE ID=" & Me.dgvTokens.CurrentRow.Cells("colID").Value.ToString & ""
            ExecuteQuery()
            Me.dgvTokens.Rows.Remove(dgvTokens.CurrentRow)
            rowIndex = 0
        End If
    End Sub

    Private Sub subTekstVo_dgv()
        ' Header texts come from resources frmTokens_dgvTokensCol0, Col1 and so on, one per column
        ' index; a failing lookup does not stop the loop.
        On Error Resume Next
        Dim i As Integer

        For i = 0 To dgvTokens.Columns.Count - 1
            With dgvTokens
                .Columns(i).HeaderText = My.Resources.ResourceManager.GetString("frmTokens_dgvTokensCol" & i.ToString)
            End With
        Next
    End Sub

    Private Sub dgvDepartments_CurrentCellChanged(sender As Object, e As EventArgs) Handles dgvTokens.CurrentCellChanged
        ' Under Mono a row is entered while Rows.Add runs, before its values are set.
        If Not IsNothing(dgvTokens.CurrentRow) AndAlso Not IsNothing(dgvTokens.CurrentRow.Cells("colName").Value) Then
            ' Keeps the text box showing the name of whichever row is current.
            txtTokenName.Text = dgvTokens.CurrentRow.Cells("colName").Value.ToString
        End If
    End Sub

    Private Sub editToken()
        Edit = True
        If Not IsNothing(dgvTokens.CurrentRow) Then
            rowIndex = dgvTokens.CurrentRow.Index
        End If

        btnAdd.Text = My.Resources.btnSave
        btnExit.Text = My.Resources.btnCancel
        pnlToken.Visible = True
        btnDel.Enabled = False
        btnEdit.Enabled = False
        ' Locking the grid keeps the selection fixed until the save or cancel.
        dgvTokens.Enabled = False
        txtTokenName.Focus()
    End Sub

    Private Sub btnEdit_Click(sender As Object, e As EventArgs) Handles btnEdit.Click
        If IsNothing(dgvTokens.CurrentRow) Then
            MsgBox(My.Resources.msgSelectToken)
            Exit Sub
        End If

        editTok = dgvTokens.CurrentRow.Cells("colName").Value.ToString
        editToken()
    End Sub

    Private Sub txtTokenName_KeyDown(sender As Object, e As KeyEventArgs) Handles txtTokenName.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter acts as a click on Add, which saves while a mode is active.
            btnAdd.PerformClick()
        End If
    End Sub

    Private Sub txtTokenName_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtTokenName.KeyPress
        ' The character is suppressed whenever fnCheckNameBoxKeypress returns True.
        e.Handled = fnCheckNameBoxKeypress(e.KeyChar)

    End Sub
End Class
