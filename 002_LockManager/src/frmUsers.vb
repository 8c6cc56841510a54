''' <summary>
''' Windows form for managing lock users: it lists the active users, edits their details, and writes
''' their access rights onto Mifare Classic cards through a desktop USB reader. Load fills the
''' lookup tables and binds the combo boxes, and RefreshData rebuilds the grid from a joined USERS
''' query. Moving the grid's current cell fires dgvUsers_CurrentCellChanged, which copies the
''' matching tblUsers row into the detail controls. The shared Edit and AddNew flags switch the Add
''' and Exit buttons into Save and Cancel; UpdateUser writes to the database, then RefreshData and
''' editEnd restore browse mode. CreateUserCard builds three 16-byte card blocks, encrypts the first
''' two with a key derived from the card UID, writes all three, and records the card in the CARD and
''' USERS tables.
''' </summary>
Public Class frmUsers
    ''' <summary>
    ''' Grid row remembered before a save or card issue, so the selection can be put back after
    ''' RefreshData clears and refills the grid. btnDelete_Click resets it to 0.
    ''' </summary>
    Private rowIndex As Integer = 0
    ''' <summary>
    ''' Counted again from zero on each RefreshData and shown in the user list group box caption.
    ''' </summary>
    Private userCount As Integer = 0
    ''' <summary>
    ''' Name the user had when editing began. UpdateUser runs its duplicate-name check only when
    ''' txtName differs from this value, so saving an unchanged name never conflicts with the user's
    ''' own row.
    ''' </summary>
    Private strEditUser As String
    ''' <summary>
    ''' The group box caption from the designer, captured once in Load. RefreshData can then append
    ''' the count to it without the counts piling up on each refresh.
    ''' </summary>
    Private strNoUsers As String
    ''' <summary>
    ''' Stays True until Load has bound every combo box. dgvUsers_CurrentCellChanged does nothing
    ''' while it is True, because filling the grid moves the current cell before the lookup data is
    ''' ready.
    ''' </summary>
    Private firstStart As Boolean = True

    Public Sub New()
        InitializeComponent()
        ' Runs after InitializeComponent, so the form's controls already exist when Me and the
        ' form name are passed in.
        subResourcesInitialization(Me, 0, Me.Name)
    End Sub

    Private Sub frmUsers_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Must run before RefreshData, which overwrites gbUsersList.Text with the caption plus a
        ' count.
        strNoUsers = gbUsersList.Text
        RefreshData()
        g_FormSettings(Me)
        ' Cards store each year as Year - 2000 in one byte, so limiting the pickers to 2016
        ' through 2099 keeps that byte between 16 and 99. The start picker ends one day before the
        ' end picker's maximum, so the AddDays(1) in dtpFromD_ValueChanged stays in range.
        dtpFromD.MinDate = New Date(2016, 1, 1, 0, 0, 0)
        dtpToD.MaxDate = New Date(2099, 12, 31, 23, 59, 59)
        dtpFromD.MaxDate = New Date(2099, 12, 30, 23, 59, 59)

        Dim ToolTip1 = New ToolTip() With {
            .InitialDelay = 200
        }

        ToolTip1.SetToolTip(btnAddPicture1, My.Resources.TipUploadPictureFromFile)
        ToolTip1.SetToolTip(btnCamera1, My.Resources.TipPicFromWebcam)
        ToolTip1.SetToolTip(btnRemovePicture1, My.Resources.TipRemovePicture)
        ToolTip1.SetToolTip(lblSelectedColor, My.Resources.TipClickForColor)
        ' FillTable reads whatever query the shared cmd holds, so each CommandText must be set
        ' right before its FillTable call. Locks are ordered by LOCKID.
        cmd.CommandText = "SELECT * FROM ACCESSLEVELS"
        FillTable("ACCESSLEVELS")
        cmd.CommandText = "SELECT * FROM DEPARTMENTS"
        FillTable("DEPARTMENTS")
        cmd.CommandText = "SELECT * FROM LOCKS ORDER BY LOCKID ASC"
        FillTable("LOCKS")
        cmd.CommandText = "SELECT * FROM CREDIT"
        FillTable("CREDIT")
        cmd.CommandText = "SELECT * FROM TOKENS"
        FillTable("TOKENS")

        ' Column 0 (colID) holds USERS.REDBR and is hidden. Column 1 is the name, which code
        ' elsewhere also reaches by index 1.
        dgvUsers.Columns("colName").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        dgvUsers.Columns("colID").Visible = False
        ' The detail tabs stay locked until btnAdd_Click or subEditUser opens them.
        tabAccess.Enabled = False
        tabUser.Enabled = False
        ' The department and access-level combos, including the filter dialog's copies, use RedBr
        ' as their value. UpdateUser and CreateUserCard put SelectedValue straight into SQL and
        ' tblAccessLevels lookups as that ID. Setting Text to Nothing leaves nothing selected at
        ' start.
        cboAL.DataSource = tblAccessLevels
        cboAL.DisplayMember = "NAME"
        cboAL.ValueMember = "RedBr"
        cboAL.Text = Nothing
        ' The token type value is TOKENS.ID, which is saved as USERS.TOKEN.
        cbTokenType.DataSource = tblTokens
        cbTokenType.DisplayMember = "TokenName"
        cbTokenType.ValueMember = "ID"
        cbTokenType.Text = Nothing
        'punenje cboFilter
        frmUsersFilter.cboAL.DataSource = tblAccessLevels
        frmUsersFilter.cboAL.DisplayMember = "NAME"
        frmUsersFilter.cboAL.ValueMember = "RedBr"
        frmUsersFilter.cboAL.Text = Nothing
        ' The same binding pattern as the access-level combo, for departments.
        cboDepartment.DataSource = tblDepartments
        cboDepartment.DisplayMember = "NAME"
        cboDepartment.ValueMember = "RedBr"
        cboDepartment.Text = Nothing

        'punenje cboFilter
        frmUsersFilter.cboDepartment.DataSource = tblDepartments
        frmUsersFilter.cboDepartment.DisplayMember = "NAME"
        frmUsersFilter.cboDepartment.ValueMember = "RedBr"
        frmUsersFilter.cboDepartment.Text = Nothing

        subTekstVo_dgv()
        ' With no users, editing and name entry are switched off. Only adding stays available.
        If dgvUsers.Rows.Count <> 0 Then
            dgvUsers.Show()
            dgvUsers.Rows(0).Selected = False
        Else
            btnEdit.Enabled = False
            txtName.Enabled = False
        End If
        ' Clearing firstStart before setting CurrentCell makes that assignment fire
        ' dgvUsers_CurrentCellChanged, which loads the first user's details into the tabs.
        firstStart = False
        If dgvUsers.Rows.Count <> 0 Then dgvUsers.CurrentCell = dgvUsers(1, 0)
    End Sub

    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        ' While adding or editing, the Exit button is labelled Cancel. It throws away the pending
        ' changes through editEnd instead of closing the form.
        If Edit Or AddNew Then
            editEnd()
        Else
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Returns the form to browse mode: it restores the button captions and enabled states, clears
    ''' the Edit and AddNew flags, and reloads the current user's stored values over any unsaved
    ''' edits. It is called after each save, on Cancel, and on closing.
    ''' </summary>
    Private Sub editEnd()
        Try
            btnAdd.Text = My.Resources.btnAdd
            btnExit.Text = My.Resources.btnExit
            btnDelete.Enabled = True
            btnEdit.Enabled = True
            ' Moving back to the remembered row first means the reload below reads the user who
            ' was being edited.
            If Not IsNothing(dgvUsers.CurrentRow) Then If rowIndex <> 0 Then dgvUsers.CurrentCell = dgvUsers("colName", rowIndex)

            dgvUsers.Enabled = True
            btnCard.Enabled = True
            strEditUser = Nothing
            lblAccessLevel.Enabled = False
            tabAccess.Enabled = False
            tabUser.Enabled = False
            Edit = False
            AddNew = False
            ' subSetData resets only the name. The other fields are reloaded through the
            ' CurrentCellChanged handler.
            If Not IsNothing(dgvUsers.CurrentRow) Then subSetData(dgvUsers.CurrentRow.Index)
            If Not IsNothing(dgvUsers.CurrentRow) Then dgvUsers_CurrentCellChanged(dgvUsers, EventArgs.Empty)
        Catch ex As Exception
            MsgBox("Error in " & System.Reflection.MethodBase.GetCurrentMethod().Name & ", Exception:  ," & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Copies only the name (grid column 1) of the given row into txtName.
    ''' </summary>
    Private Sub subSetData(row As Integer)
        txtName.Text = dgvUsers.Rows(row).Cells(1).Value.ToString
    End Sub

    ''' <summary>
    ''' The three LEFT JOINs give column names with table prefixes such as USERS.NAME and
    ''' DEPARTMENTS.NAME, which every tblUsers lookup in this form must use. strUsersFilter is
    ''' appended between WHERE ACTIVE &lt;&gt; 0 and ORDER BY, so it must be empty or start with a
    ''' condition joiner. Users soft-deleted with ACTIVE = 0 never appear.
    ''' </summary>
    Private Sub RefreshData()
        cmd.CommandText = "SELECT * FROM (((USERS LEFT JOIN DEPARTMENTS ON DEPARTMENTS.REDBR=USERS.DEPARTMENT) LEFT JOIN ACCESSLEVELS " &
                                    "ON ACCESSLEVELS.REDBR=USERS.ACCESSLEVEL) LEFT JOIN TOKENS ON TOKENS.ID = USERS.TOKEN) " &
                                    "WHERE ACTIVE <> 0 " &
                                    strUsersFilter & " ORDER BY USERS.NAME ASC"
        FillTable("USERS")
        ' The grid and both search lists are rebuilt from scratch, so any selection made before
        ' this call is lost. Callers restore it from rowIndex.
        dgvUsers.Rows.Clear()
        cboSearchUser.Items.Clear()
        cboSearchCardID.Items.Clear()
        userCount = 0
        For Each oRow As DataRow In tblUsers.Rows
            ' Insert fills the row before it becomes current; under Mono, Add makes it current empty.
            dgvUsers.Rows.Insert(dgvUsers.Rows.Count, oRow("USERS.REDBR"), oRow("USERS.NAME"), oRow("CARDID"))
            cboSearchUser.Items.Add(oRow("USERS.NAME"))
            cboSearchCardID.Items.Add(oRow("CARDID"))
            ' Each grid row's Tag also holds the user's REDBR as a string.
            dgvUsers.Rows(dgvUsers.Rows.Count - 1).Tag = oRow("USERS.REDBR").ToString
            userCount += 1
        Next
        gbUsersList.Text = ""
        ' For example, with the designer caption "Users" and 12 active rows, the caption becomes
        ' "Users(12)".
        gbUsersList.Text = strNoUsers & "(" & userCount.ToString & ")"
    End Sub

    ''' <summary>
    ''' Loads every detail control from the tblUsers row whose REDBR matches the hidden ID in grid
    ''' column 0. Setting CurrentCell anywhere in the form, including in the search combos and
    ''' editEnd, goes through this handler.
    ''' </summary>
    Private Sub dgvUsers_CurrentCellChanged(sender As Object, e As EventArgs) Handles dgvUsers.CurrentCellChanged
        Try
            If Not firstStart Then
                If IsNothing(dgvUsers.CurrentRow) Then Exit Sub
                Dim dr As DataRow
                ' The lookup goes through tblUsers, filled by RefreshData, rather than the
                ' database, so it shows the data as of the last refresh. If the grid and the table
                ' ever disagree, dr is Nothing and the Catch shows the error.
                dr = tblUsers.Select("USERS.REDBR = " & "'" & dgvUsers.CurrentRow.Cells(0).Value.ToString() & "'").FirstOrDefault
                txtName.Text = dr("USERS.NAME").ToString()
                cboDepartment.Text = dr("DEPARTMENTS.NAME").ToString()
                cboAL.Text = dr("ACCESSLEVELS.NAME").ToString()
                cbTokenType.Text = dr("TokenName").ToString()
                txtDetails.Text = dr("details").ToString()
                txtDetails1.Text = dr("details1").ToString()
                txtDetails2.Text = dr("details2").ToString()
                txtDetails3.Text = dr("details3").ToString()
                txtTel.Text = dr("tel").ToString
                txtAddress.Text = dr("address").ToString
                txtEmail.Text = dr("email").ToString
                txtJobTitle.Text = dr("jobtitle").ToString
                txtEmployeeID.Text = dr("employeeID").ToString
                txtCardID.Text = dr("cardID").ToString
                ' intUserID is shared state that other code in the form, and frmCredit after
                ' btnCredit_Click, reads as the selected user's ID.
                intUserID = dgvUsers.CurrentRow.Cells("colID").Value.ToString()
                ' A stored card ID of 0 means no card has been issued. The text shown then is the
                ' same one that UpdateUser and CreateUserCard compare against, and Replace is
                ' disabled because there is no old card to replace.
                If txtCardID.Text = "0" Then
                    txtCardID.Text = "No card issued"
                    btnReplace.Enabled = False
                Else
                    btnReplace.Enabled = True
                End If
                ' Accepts both True/False text and numeric values from the database. Checking
                ' cbCredit also fires cbCredit_CheckedChanged, which enables the credit group.
                cbCredit.Checked = CBool(dr("CreditEnabled").ToString())
                If cbCredit.Checked Then lblCreditAmount1.Text = dr("CreditAmount").ToString() Else lblCreditAmount1.Text = ""
                cbToggle.Checked = CBool(dr("Toggle").ToString())
                chkPrivacyOverride.Checked = CBool(dr("DnD").ToString())
                strEditUser = dgvUsers.CurrentRow.Cells("colNAME").Value.ToString
                ' The color is stored as a signed ARGB integer. A stored -1 is opaque white, whose
                ' name is "ffffffff"; it is swapped for the named Color.White, the same value
                ' btnAdd_Click assigns.
                Dim selectedColor As Color = Color.FromArgb(CInt(dr("Users.Color").ToString))
                lblSelectedColor.BackColor = selectedColor
                If lblSelectedColor.BackColor.Name = "ffffffff" Then lblSelectedColor.BackColor = Color.White
                ' Each date picker and its time picker get the same DateTime. Later code takes
                ' only the date from the D pickers and only the hour from the T pickers.
                dtpFromD.Value = CDate(dr("validfrom"))
                dtpFromT.Value = dtpFromD.Value
                dtpToD.Value = CDate(dr("validto"))
                dtpToT.Value = dtpToD.Value
                ' A DBNull picture shows an empty box rather than the default profile image.
                If Not IsDBNull(dr("Picture")) Then PicFoto.Image = fnImageFromBytes(dr("Picture")) Else PicFoto.Image = Nothing

            End If

        Catch ex As Exception
            MsgBox("Error in " & System.Reflection.MethodBase.GetCurrentMethod().Name & ", Exception:  ," & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Selects the first grid row whose name matches exactly. Setting CurrentCell then loads that
    ''' user through dgvUsers_CurrentCellChanged.
    ''' </summary>
    Private Sub cboSearch_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboSearchUser.SelectedIndexChanged
        For i As Integer = 0 To (dgvUsers.Rows.Count - 1)
            If dgvUsers("colName", i).Value.ToString = cboSearchUser.Text Then
                dgvUsers.CurrentCell = dgvUsers("colName", i)
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' Saves the detail tabs, inserting a new user when Edit is False and updating the current one
    ''' when Edit is True. Checks run in order (name, department, access level, date order, credit
    ''' limit, duplicate name), and any failure shows a message and leaves the form in edit mode.
    ''' </summary>
    Private Sub UpdateUser()
        Dim strNewUser As String
        Dim CardId As Double
        Dim ValidFrom, ValidTo As DateTime
        Dim temp As Integer
        Dim btPicture As Byte()

        If txtName.Text = "" Then
            MsgBox(My.Resources.msgEnterUserName)
            txtName.Focus()
            Exit Sub
        End If

        ' SelectedValue is Nothing when the typed text matches no list entry, so free text is
        ' refused here.
        If cboDepartment.SelectedValue Is Nothing Then
            MsgBox(My.Resources.msgDepartmentInvalid)
            Exit Sub
        End If

        If cboAL.SelectedValue Is Nothing Then
            MsgBox(My.Resources.msgALInvalid)
            Exit Sub
        End If

        ' A negative hour difference means the start date lies after the end date.
        If DateDiff(DateInterval.Hour, dtpFromD.Value, dtpToD.Value) < 0 Then
            MsgBox(My.Resources.msgWrongDate)
            Exit Sub
        End If
        ' The "No card issued" text and an empty box both save as card ID 0, which
        ' dgvUsers_CurrentCellChanged reads back as "No card issued".
        If txtCardID.Text <> "" And txtCardID.Text <> "No card issued" Then CardId = CDbl(txtCardID.Text) Else CardId = 0

        cmd.Parameters.Clear()
        ' An empty credit label is set to "0" so that the CInt conversions in the SQL below don't
        ' fail.
        If lblCreditAmount1.Text = "" Then lblCreditAmount1.Text = "0"
        If cbCredit.Checked Then
            ' 65534 is the highest allowed credit because CreateUserCard writes 255,255 (65535) to
            ' mark credit as disabled, and btnCredit_Click reads 65535 back as 0.
            If CInt(lblCreditAmount1.Text) > 65534 Then
                MsgBox(My.Resources.msgCreditValue)
                Exit Sub
            End If
        End If
        ' Start times are rounded down to the hour and end times up to its last second. For
        ' example, an end date of 10 May 2030 with an end hour of 17 gives 17:59:59.
        ValidFrom = New DateTime(dtpFromD.Value.Year, dtpFromD.Value.Month, dtpFromD.Value.Day, dtpFromT.Value.Hour, 0, 0)
        ValidTo = New DateTime(dtpToD.Value.Year, dtpToD.Value.Month, dtpToD.Value.Day, dtpToT.Value.Hour, 59, 59)

        ' If no picture is loaded, the default profile image is stored instead of an empty value.
        btPicture = fnImageToBytes(My.Resources.user_profile)
        If Not IsNothing(PicFoto.Image) Then btPicture = fnImageToBytes(PicFoto.Image)

        temp = cboDepartment.SelectedValue

        ' Saved so the selection can be restored once RefreshData has rebuilt the grid.
        If Not IsNothing(dgvUsers.CurrentRow) Then rowIndex = dgvUsers.CurrentRow.Index
        If Edit = False Then
            ' GetMaxID runs this max(REDBR) query, and intMaxID then provides the REDBR used for
            ' the new row.
            cmd.CommandText = "select max(REDBR) from USERS"
            GetMaxID()
            ' The duplicate check compares only with the names now in the grid, that is, the
            ' active users that pass the current filter.
            For Each eRow As DataGridViewRow In dgvUsers.Rows
                If eRow.Cells("colNAME").Value.ToString = txtName.Text Then
                    MsgBox(My.Resources.msgUserExists)
                    Exit Sub
                End If
            Next
            ' Booleans go in through GetHashCode, which is 1 for True and 0 for False. Dates are
            ' written as #M/d/yyyy HH:mm# in invariant culture, for example #5/10/2030 17:59#, so
            ' the seconds are dropped. ACTIVE is always 1 for a new user.
            cmd.CommandText = "INSERT INTO USERS (REDBR,NAME,DEPARTMENT,DETAILS,PICTURE,ACCESSLEVEL,TEL,EMAIL,ADDRESS,employeeID,JOBTITLE,VALIDFROM,VALIDTO,CARDID,TOGGLE,DND,CREDITAMOUNT,CREDITENABLED,TOKEN,COLOR,ACTIVE,DETAILS1,DETAILS2,DETAILS3) " &
                                "VALUES (" & intMaxID & "," &
                                            "?," &
                                            temp & "," &
                                            "?,?," &
                                            cboAL.SelectedValue.ToString & "," &
                                            "?," &
                                            "?," &
                                            "?," &
                                            "?," &
                                            "?," &
                                            "#" & ValidFrom.ToString("M/d/yyyy HH:mm", System.Globalization.CultureInfo.InvariantCulture) & "#," &
                                            "#" & ValidTo.ToString("M/d/yyyy HH:mm", System.Globalization.CultureInfo.InvariantCulture) & "#," &
                                            CardId & "," &
                                            CStr(cbToggle.Checked.GetHashCode()) & "," &
                                            chkPrivacyOverride.Checked.GetHashCode() & ", " &
                                            CInt(lblCreditAmount1.Text) & "," &
                                            cbCredit.Checked.GetHashCode() & "," &
                                            cbTokenType.SelectedValue.ToString() & ", " &
                                            lblSelectedColor.BackColor.ToArgb() & "," &
                                            1 &
                                            ",?" &
                                            ",?" &
                                            ",?" &
                                ")"
            ' The ? placeholders are filled by position, so these calls must follow the order of
            ' the ? marks in the statement above. The parameter names are not what links them.
            cmd.Parameters.AddWithValue("NAME", txtName.Text)
            cmd.Parameters.AddWithValue("DETAILS", txtDetails.Text)
            cmd.Parameters.AddWithValue("PICTURE", btPicture)
            cmd.Parameters.AddWithValue("TEL", txtTel.Text)
            cmd.Parameters.AddWithValue("EMAIL", txtEmail.Text)
            cmd.Parameters.AddWithValue("ADDRESS", txtAddress.Text)
            cmd.Parameters.AddWithValue("EMPLOYEEID", txtEmployeeID.Text)
            cmd.Parameters.AddWithValue("JOBTITLE", txtJobTitle.Text)
            cmd.Parameters.AddWithValue("DETAILS1", txtDetails1.Text)
            cmd.Parameters.AddWithValue("DETAILS2", txtDetails2.Text)
            cmd.Parameters.AddWithValue("DETAILS3", txtDetails3.Text)
            ExecuteQuery()
            ' The name is kept because RefreshData re-sorts by name. The search from the last row
            ' back then reselects the new user, which loads its details.
            strNewUser = txtName.Text
            RefreshData()
            editEnd()
            If dgvUsers.RowCount > 0 Then
                For i As Integer = dgvUsers.RowCount - 1 To 0 Step -1
                    If dgvUsers(1, i).Value.ToString = strNewUser Then
                        dgvUsers.CurrentCell = dgvUsers(1, i)
                        Exit For
                    End If
                Next
            End If
            dgvUsers.Enabled = True
        Else
            ' The filter escapes single quotes by doubling them, so a name such as O'Neil can be
            ' matched, and it leaves out the user's own REDBR.
            If strEditUser <> txtName.Text Then
                findRow = tblUsers.Select("USERS.NAME = " & "'" & txtName.Text.Replace("'", "''") & "' AND USERS.REDBR <> " & intUserID)
                If findRow.Length > 0 Then
                    MsgBox(My.Resources.msgUserExists)
                    Exit Sub
                End If
            End If
            If IsNothing(dgvUsers.CurrentRow) Then Exit Sub
            ' Nothing is written unless the user confirms, and a No answer leaves the form in edit
            ' mode.
            If MessageBox.Show(My.Resources.msgSaveUserChanges & " : " & dgvUsers.CurrentRow.Cells("colName").Value.ToString, "Delete", MessageBoxButtons.YesNo) = DialogResult.Yes Then
                ' The ? order here differs from the insert (NAME, DETAILS, DETAILS1–3, TEL, email,
                ' address, PICTURE, employeeID, jobtitle). The AddWithValue calls below follow it.
                cmd.CommandText = "UPDATE USERS SET " &
                                    "NAME = ?," &
                                    "Department=" & cboDepartment.SelectedValue.ToString & "," &
                                    "Details = ?," &
                                    "Details1 = ?," &
                                    "Details2 = ?," &
                                    "Details3 = ?," &
                                    "Tel=?," &
                                    "email=?," &
                                    "address=?," &
                                    "PICTURE=?," &
                                    "employeeID=?," &
                                    "jobtitle=?," &
                                    "CardID=" & CardId & "," &
                                    "ACCESSLEVEL=" & cboAL.SelectedValue.ToString & "," &
                                    "VALIDFROM=#" & ValidFrom.ToString("M/d/yyyy HH:mm", System.Globalization.CultureInfo.InvariantCulture) & "#," &
                                    "VALIDTO=#" & ValidTo.ToString("M/d/yyyy HH:mm", System.Globalization.CultureInfo.InvariantCulture) & "#," &
                                    "TOGGLE=" & cbToggle.Checked.GetHashCode & "," &
                                    "DND=" & chkPrivacyOverride.Checked.GetHashCode & ", " &
                                    "CREDITAMOUNT = " & CInt(lblCreditAmount1.Text) & "," &
                                    "TOKEN = " & cbTokenType.SelectedValue.ToString & ", " &
                                    "COLOR = " & lblSelectedColor.BackColor.ToArgb() & "," &
                                    "CREDITENABLED = " & cbCredit.Checked.GetHashCode() & " WHERE REDBR = " & dgvUsers.CurrentRow.Cells("colID").Value.ToString & ""
                cmd.Parameters.AddWithValue("NAME", txtName.Text)
                cmd.Parameters.AddWithValue("DETAILS", txtDetails.Text)
                cmd.Parameters.AddWithValue("DETAILS1", txtDetails1.Text)
                cmd.Parameters.AddWithValue("DETAILS2", txtDetails2.Text)
                cmd.Parameters.AddWithValue("DETAILS3", txtDetails3.Text)
                cmd.Parameters.AddWithValue("TEL", txtTel.Text)
                cmd.Parameters.AddWithValue("EMAIL", txtEmail.Text)
                cmd.Parameters.AddWithValue("ADDRESS", txtAddress.Text)
                cmd.Parameters.AddWithValue("PICTURE", btPicture)
                cmd.Parameters.AddWithValue("EMPLOYEEID", txtEmployeeID.Text)
                cmd.Parameters.AddWithValue("JOBTITLE", txtJobTitle.Text)
                ' The grid cell is updated first so the row shows the new name. RefreshData then
                ' rebuilds the whole grid from the database anyway.
                dgvUsers(1, dgvUsers.CurrentRow.Index).Value = txtName.Text
                ExecuteQuery()
                RefreshData()
                editEnd()
                If rowIndex <> 0 Then dgvUsers.CurrentCell = dgvUsers("colName", rowIndex)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Serves two purposes: the first click enters add mode and fills the tabs with defaults, and
    ''' the next click, when the button reads Save, hands off to UpdateUser. The same path saves in
    ''' edit mode.
    ''' </summary>
    Private Sub btnAdd_Click(sender As Object, e As EventArgs) Handles btnAdd.Click
        If AddNew = False And Edit = False Then
            txtName.Text = ""
            txtCardID.Text = ""
            AddNew = True
            txtName.Enabled = True
            btnEdit.Enabled = False
            tabAccess.Enabled = True
            tabUser.Enabled = True
            dgvUsers.Enabled = False
            btnDelete.Enabled = False
            cboDepartment.Text = Nothing
            cbCredit.Checked = False
            cbToggle.Checked = False
            chkPrivacyOverride.Checked = False
            ' The default access level, department and token are chosen by their display text. If
            ' no entry has that text, SelectedValue stays Nothing and UpdateUser refuses the save.
            cboAL.Text = "Unlimited"
            cboDepartment.Text = "Default"
            cbTokenType.Text = "Card"
            btnCard.Enabled = False
            btnReplace.Enabled = False
            txtName.Focus()
            lblSelectedColor.BackColor = Color.White
            ' The default validity covers the full range the pickers allow.
            Dim DateFrom = New Date(2016, 1, 1, 0, 0, 0)
            Dim DateTo = New Date(2099, 12, 31, 23, 59, 59)
            dtpFromD.Value = DateFrom
            dtpFromT.Value = DateFrom
            dtpToD.Value = DateTo
            dtpToT.Value = DateTo
            btnAdd.Text = My.Resources.btnSave
            btnExit.Text = My.Resources.btnCancel
            PicFoto.Image = CType(My.Resources.user_profile, Image)
        Else
            UpdateUser()
        End If
    End Sub

    Private Sub btnAddPicture_Click(sender As Object, e As EventArgs) Handles btnAddPicture1.Click
        If ofdFoto.ShowDialog() = DialogResult.OK Then
            ' subInsertImageToUser draws the file image into a new Bitmap, so disposing the loaded
            ' image at End Using also releases the file.
            Using img As System.Drawing.Image = System.Drawing.Image.FromFile(ofdFoto.FileName)
                subInsertImageToUser(img)
            End Using
        End If
    End Sub

    ''' <summary>
    ''' Issues a card for the selected user. Both card buttons are disabled during the write so it
    ''' can't be started again while the reader is busy.
    ''' </summary>
    Private Sub btnCard_Click(sender As Object, e As EventArgs) Handles btnCard.Click
        btnCard.Enabled = False
        btnReplace.Enabled = False
        If IsNothing(dgvUsers.CurrentRow) Then
            MsgBox(My.Resources.msgSelectUser)
            btnCard.Enabled = True
            btnReplace.Enabled = True
        Else
            Dim drUser As DataRow = tblUsers.Select("USERS.REDBR = " & intUserID & "").FirstOrDefault
            If txtName.Text = "" Then Exit Sub
            CreateUserCard(False)
            btnCard.Enabled = True
            btnReplace.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' The default profile image, not an empty box, stands for "no picture", and it is also what
    ''' UpdateUser stores when there is no image.
    ''' </summary>
    Private Sub btnRemovePic_Click(sender As Object, e As EventArgs) Handles btnRemovePicture1.Click
        PicFoto.Image = CType(My.Resources.user_profile, Image)
    End Sub

    Private Sub txtOpenTimes_KeyPress(sender As Object, e As KeyPressEventArgs)
        Dim keyValue As Long
        keyValue = Asc(e.KeyChar)
        ' Lets through only the digits 0–9 and Backspace.
        e.Handled = Not (keyValue > 47 And keyValue < 58 Or keyValue = 8)
    End Sub

    ''' <summary>
    ''' Soft delete: the user's ACTIVE flag is set to 0 after confirmation. RefreshData then leaves
    ''' the user out, and the row stays in the database.
    ''' </summary>
    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        Dim drUser As DataRow
        Dim CardID As Double
        If IsNothing(dgvUsers.CurrentRow) Then Exit Sub
        If txtName.Text = "" Then Exit Sub
        drUser = tblUsers.Select("USERS.REDBR = " & dgvUsers.CurrentRow.Cells("colID").Value.ToString & "").FirstOrDefault
        CardID = CDbl(drUser("CARDID").ToString)
        If MessageBox.Show(My.Resources.msgDeleteUser & " : " & dgvUsers.CurrentRow.Cells("colName").Value.ToString, "Delete", MessageBoxButtons.YesNo) = DialogResult.Yes Then
            cmd.CommandText = "UPDATE USERS SET ACTIVE=0 WHERE REDBR = " & dgvUsers.CurrentRow.Cells("colID").Value.ToString & ""
            ExecuteQuery()
            RefreshData()
            rowIndex = 0
        End If
    End Sub

    ''' <summary>
    ''' Writes blocks 0, 1 and 2 of the card sector given by g_byteCardSector. Blocks 0 and 1 are
    ''' encrypted with a key made from the 12 HEP bytes plus the card's 4 UID bytes. Only after all
    ''' three writes succeed does it update the CARD and USERS tables. With ReplacementCard True,
    ''' the old card ID in txtCardID goes into block 2 and is blacklisted afterwards.
    ''' </summary>
    Private Sub CreateUserCard(ReplacementCard As Boolean)
        Try
            If IsNothing(dgvUsers.CurrentRow) Then
                MsgBox(My.Resources.msgSelectUser)
                Exit Sub
            End If

            ' An AttachedDevice of 255 on both readers is treated as no reader connected. One
            ' reader is enough.
            If USBReader.AttachedDevice = 255 AndAlso PROX_USB_X_Reader.AttachedDevice = 255 Then
                MsgBox(My.Resources.DesktopReaderNotConnected)
                Exit Sub
            End If

            Dim ret As DesktopReader.ConstantsUSB.ReadIDResault

            ' ErrorCode 255 counts as success. Any other code is shown using the resource string
            ' named "USBError" followed by the code.
            ret = DesktopReadersDispatcher.GetCardID()
            If ret.ErrorCode <> 255 Then
                MsgBox(My.Resources.ResourceManager.GetString("USBError" & ret.ErrorCode.ToString))
                Exit Sub
            End If
            'Treba data da vrakja tip 8 - 1k ili 24 - 4k

            If ret.MifareType <> 8 AndAlso ret.MifareType <> 24 Then
                ' Only MifareType 8 and 24 get past this check, and the message names the rejected
                ' type through the MifareTypes enum.
                MsgBox(My.Resources.CardTypeWrong & vbCrLf & [Enum].GetName(GetType(DesktopReader.ConstantsUSB.MifareTypes), ret.MifareType))
                Exit Sub
            End If

            Dim CardFIN As UInt32
            Dim CardID As UInt32 = 0
            Dim temp As Integer

            ' When UIDLength is 32, the 4-byte UID is read as a little-endian UInt32. Otherwise
            ' the reader's 4-byte conversion of a 7-byte UID is used. The result is the card
            ' number stored in the database.
            If ret.UIDLength = 32 Then CardFIN = BitConverter.ToUInt32(ret.ID, 0) Else CardFIN = BitConverter.ToUInt32(ret.IDConverted7to4, 0)

            If CheckIfBlacklisted(CardFIN) Then
                MsgBox(My.Resources.CardIsBlacklisted)
                Exit Sub
            End If

            ' If formatting fails, the method stops silently, leaving both card buttons disabled.
            If DesktopReadersDispatcher.FormatClassicCard(g_byteCardSector, 3, 13) = False Then Exit Sub

            ' When the user already has a card, a first issue (not a replacement) only accepts
            ' that same card, so a card is rewritten only for its current owner.
            If ReplacementCard = False Then
                If txtCardID.Text <> "No card issued" Then
                    If CardFIN <> txtCardID.Text Then
                        MsgBox(My.Resources.msgValidUserCard)
                        Exit Sub
                    End If
                End If
            End If

            cmd.CommandText = "select * from card where cardID = " & CardFIN & ""

            FillTable("CARD")
            Dim drUser As DataRow
            If tblCard.Rows.Count > 0 Then
                ' A type-22 card already tied to a different user can only be taken over after
                ' confirmation. The previous owner's CARDID is then set to 0, so they show "No
                ' card issued".
                If tblCard.Rows(0)("type").ToString = "22" And tblCard.Rows(0)("user").ToString <> dgvUsers.CurrentRow.Cells("colID").Value.ToString Then
                    drUser = tblUsers.Select("USERS.REDBR = " & tblCard.Rows(0)("user").ToString & "").FirstOrDefault
                    If Not IsNothing(drUser) Then
                        If MessageBox.Show("This card belongs to " & drUser("USERS.NAME").ToString & ", continue?", "Continue?", MessageBoxButtons.YesNo) = DialogResult.No Then
                            Exit Sub
                        Else
                            cmd.CommandText = "UPDATE USERS SET CARDID = 0 WHERE REDBR = " & tblCard.Rows(0)("user").ToString & ""
                            ExecuteQuery()
                        End If
                    End If
                End If
            End If

            Dim intCredit As Int32 = 0

            If lblCreditAmount1.Text <> "" Then
                intCredit = CInt(lblCreditAmount1.Text)
                ' Credit is capped at 65534 because 65535 is the "credit disabled" marker written
                ' below.
                If intCredit > 65534 Then intCredit = 65534
            End If

            Dim tempSector1 As Byte() = New Byte(15) {}
            Dim tempSector2 As Byte() = New Byte(15) {}

            ' The per-card key: bytes 0–11 come from HEP and bytes 12–15 from the same UID bytes
            ' used for CardFIN.
            Array.Copy(HEP, tempSector2, 12)
            Array.ConstrainedCopy(If(ret.UIDLength = 32, ret.ID, ret.IDConverted7to4), 0, tempSector2, 12, 4)

            Dim strAccessPass As String

            ' First() throws if tblSistem has no AccessPass row, and the Catch below reports it.
            ' The stored text is turned into bytes and decrypted with kluc; only its first three
            ' bytes are used.
            strAccessPass = tblSistem.Select("Parameter = 'AccessPass'").First()("Value1").ToString()

            Dim byteAccessPass() As Byte = fnStringToArray(strAccessPass)
            Dim byteAccessPassDec() As Byte = fnDecrypt(byteAccessPass, kluc)

            Dim drAccess As DataRow = tblAccessLevels.Select("REDBR = " & cboAL.SelectedValue.ToString & "").FirstOrDefault

            ' HOURS and DAYS come from the access level chosen in cboAL, even if it has not been
            ' saved yet.
            Dim intHours As Int32 = CInt(drAccess("HOURS").ToString)
            Dim intDays As Int32 = CInt(drAccess("DAYS").ToString)

            If ReplacementCard Then
                ' A replacement must use a different physical card from the one being replaced.
                ' The button is only enabled when a card ID exists, so the CUInt conversion has
                ' digits to work on.
                CardID = CUInt(txtCardID.Text)

                If CardID = CardFIN Then
                    MsgBox(My.Resources.msgReplaceCardErr)
                    Exit Sub
                End If
            End If

            ' Block 0 layout: bytes 0–2 access pass, 3 days, 4 type, 5–7 hours, 8–11 start
            ' hour/day/month/year, 12–15 end hour/day/month/year.
            tempSector1(0) = byteAccessPassDec(0)
            tempSector1(1) = byteAccessPassDec(1)
            tempSector1(2) = byteAccessPassDec(2)
            tempSector1(3) = CByte(intDays)

            If cbToggle.Checked = True Then
                ' Toggle sets the top bit of the days byte. For example, days 5 with toggle on
                ' gives 133.
                tempSector1(3) = CByte(tempSector1(3) + 128)
            End If

            tempSector1(4) = 22 'A ete go i type-ot na klucot

            ' Hours are stored little-endian in three bytes. For example, 70000 (0x011170) becomes
            ' 0x70, 0x11, 0x01.
            tempSector1(5) = CByte(intHours And &HFF)
            tempSector1(6) = CByte((intHours >> 8) And &HFF)
            tempSector1(7) = CByte((intHours >> 16) And &HFF)
            tempSector1(8) = CByte(dtpFromT.Value.Hour)
            tempSector1(9) = CByte(dtpFromD.Value.Day)
            tempSector1(10) = CByte(dtpFromD.Value.Month)
            ' For example, a start year of 2025 is stored as 25. The picker range set in Load
            ' keeps this value within a byte.
            tempSector1(11) = CByte(dtpFromD.Value.Year - 2000)
            tempSector1(12) = CByte(dtpToT.Value.Hour)
            tempSector1(13) = CByte(dtpToD.Value.Day)
            tempSector1(14) = CByte(dtpToD.Value.Month)
            tempSector1(15) = CByte(dtpToD.Value.Year - 2000)
            ' fnEncrypt returns the encrypted block, which replaces the buffer. The buffer is
            ' reused for block 1, and every byte is overwritten below.
            tempSector1 = fnEncrypt(tempSector1, tempSector2)

            ' Block index 0 is written first. If any write fails, the method stops before the
            ' database changes, though the blocks already written stay on the card.
            temp = DesktopReadersDispatcher.WriteMifareClassicBlock(96, 13, g_byteCardSector, 0, tempSector1)

            If temp <> 255 Then
                MsgBox(My.Resources.ErrorWritingBlock & "0" & vbCrLf & My.Resources.ResourceManager.GetString("USBError" & temp.ToString))
                Exit Sub
            End If

            If cbCredit.Checked = True Then
                ' Credit is stored little-endian. For example, 300 (0x012C) gives bytes 44 and 1,
                ' and disabled credit gives 255,255 (65535).
                tempSector1(0) = CByte(intCredit And &HFF)
                tempSector1(1) = CByte(intCredit >> 8)
            Else
                tempSector1(0) = 255
                tempSector1(1) = 255
            End If

            If chkPrivacyOverride.Checked = True Then
                tempSector1(2) = 255
            Else
                tempSector1(2) = 0
            End If

            Dim strLocks As String = drAccess("LOCKS").ToString
            ' LOCKS is a list of 1-based lock numbers split on commas and spaces. Empty pieces,
            ' such as the one between a comma and a following space, are skipped.
            Dim strSector() As String = strLocks.Split(New Char() {","c, " "c})
            Dim intSectors As Int32
            Dim TempCorrect As Int32 = 0
            ' Access level value 1 sets all ten bitmask bytes (3–12) to 255, value 2 clears them,
            ' and any other level sets one bit per listed lock.
            If cboAL.SelectedValue.ToString = "1" Then
                For i As Integer = 3 To 12
                    tempSector1(i) = 255
                Next
            ElseIf cboAL.SelectedValue.ToString = "2" Then
                For i As Integer = 3 To 12
                    tempSector1(i) = 0
                Next
            Else
                For i As Integer = 3 To 12
                    tempSector1(i) = 0
                Next
                For Each sector As String In strSector
                    If sector <> "" Then
                        ' Bitmask example: lock 10 gives index 9, byte offset Int(9/8) = 1 and bit
                        ' 9 - 8 = 1, so byte 4 is ORed with 2. Ten bytes cover locks 1 to 80.
                        intSectors = CInt(sector) - 1
                        TempCorrect = Int(intSectors / 8)
                        tempSector1(TempCorrect + 3) = CByte(tempSector1(TempCorrect + 3) Or CByte(1 << (intSectors - TempCorrect * 8)))
                    End If
                Next
            End If
            ' Byte 13 flags a replacement card, byte 14 is the holiday flag, and byte 15 is always
            ' 255.
            If ReplacementCard = True Then tempSector1(13) = 255 Else tempSector1(13) = 0

            If CByte(drAccess("HOLIDAYS")) = 0 Then  'ovoj bajt e za HOLIDAYS
                tempSector1(14) = 0
            Else
                tempSector1(14) = 1
            End If

            tempSector1(15) = 255
            tempSector1 = fnEncrypt(tempSector1, tempSector2)
            temp = DesktopReadersDispatcher.WriteMifareClassicBlock(96, 13, g_byteCardSector, 1, tempSector1)

            If temp <> 255 Then
                MsgBox(My.Resources.ErrorWritingBlock & "1" & vbCrLf & My.Resources.ResourceManager.GetString("USBError" & temp.ToString))
                Exit Sub
            End If

            ' A replacement's block 2 holds the old card ID little-endian in bytes 0–3. For
            ' example, 0x0A0B0C0D becomes 0D, 0C, 0B, 0A. The same lock bitmask follows, shifted
            ' up one byte to bytes 4–13.
            If ReplacementCard Then
                CardID = CUInt(txtCardID.Text)
                tempSector1(0) = CByte(CardID And &HFF)
                tempSector1(1) = CByte((CardID >> 8) And &HFF)
                tempSector1(2) = CByte((CardID >> 16) And &HFF)
                tempSector1(3) = CByte((CardID >> 24) And &HFF)
                For i As Integer = 4 To 13
                    tempSector1(i) = 0
                Next

                For Each sector As String In strSector
                    If sector <> "" Then
                        intSectors = CInt(sector) - 1
                        TempCorrect = Int(intSectors / 8)
                        tempSector1(TempCorrect + 4) = CByte(tempSector1(TempCorrect + 4) Or CByte(1 << (intSectors - TempCorrect * 8)))
                    End If
                Next
                tempSector1(14) = 255
                tempSector1(15) = 255

            Else
                ' On a first issue, block 2 is filled with 255.
                For i As Integer = 0 To 15
                    tempSector1(i) = 255
                Next

            End If

            ' Unlike blocks 0 and 1, block 2 is written as built, without fnEncrypt.
            temp = DesktopReadersDispatcher.WriteMifareClassicBlock(96, 13, g_byteCardSector, 2, tempSector1)

            If temp <> 255 Then
                MsgBox(My.Resources.ErrorWritingBlock & "2" & vbCrLf & My.Resources.ResourceManager.GetString("USBError" & temp.ToString))
                btnCard.Enabled = True
                Exit Sub
            End If

            MsgBox(My.Resources.msgCardCreated)

            ' The same hour rounding as in UpdateUser, so the CARD row's validity matches the
            ' USERS row.
            Dim dtpFromTemp As Date = New Date(dtpFromD.Value.Year, dtpFromD.Value.Month, dtpFromD.Value.Day, dtpFromT.Value.Hour, 0, 0)
            Dim dtpToTemp As Date = New Date(dtpToD.Value.Year, dtpToD.Value.Month, dtpToD.Value.Day, dtpToT.Value.Hour, 59, 59)

            ' The card row is inserted if the card number is new, or updated if it exists,
            ' recording the user, type 22, the issue time, the operator and the validity.
            cmd.CommandText = "select * from CARD where cardID = " & CStr(CardFIN)
            FillTable("CARD")
            findRow = tblCard.Select("cardID = " & CardFIN & "")
            If findRow.Length = 0 Then
                cmd.CommandText = "insert into CARD (cardID,type,[USER],issuedate,Operator,validfrom,validto) values (" & CardFIN & "," & 22 & "," &
                            dgvUsers.CurrentRow.Cells("colID").Value.ToString & "," &
                            "#" & DateTime.Now.ToString("M/d/yyyy HH:mm", System.Globalization.CultureInfo.InvariantCulture) & "#," &
                            "'" & intOperator & "'," &
                            "#" & dtpFromTemp.ToString("M/d/yyyy HH:mm", System.Globalization.CultureInfo.InvariantCulture) & "#," &
                            "#" & dtpToTemp.ToString("M/d/yyyy HH:mm", System.Globalization.CultureInfo.InvariantCulture) & "#)"
            Else
                cmd.CommandText = "update card set " &
                                    "[USER]=" & dgvUsers.CurrentRow.Cells("colID").Value.ToString & "," &
                                    "type=" & 22 & "," &
                                    "issuedate=#" & DateTime.Now.ToString("M/d/yyyy HH:mm", System.Globalization.CultureInfo.InvariantCulture) & "#," &
                                    "Operator=" & intOperator & "," &
                                    "validfrom =#" & dtpFromTemp.ToString("M/d/yyyy HH:mm", System.Globalization.CultureInfo.InvariantCulture) & "#," &
                                    "validto = #" & dtpToTemp.ToString("M/d/yyyy HH:mm", System.Globalization.CultureInfo.InvariantCulture) & "# " &
                                    "where cardID=" & CardFIN & ""
            End If
            ExecuteQuery()
            If Not IsNothing(dgvUsers.CurrentRow) Then rowIndex = dgvUsers.CurrentRow.Index

            ' Links the new card to the user. RefreshData then rebuilds the grid and tblUsers, so
            ' later lookups see the new card ID.
            cmd.CommandText = "update users set cardid = " & CardFIN & " WHERE REDBR = " & dgvUsers.CurrentRow.Cells("colID").Value.ToString
            ExecuteQuery()
            RefreshData()
            ' After the new card is linked, the old card ID is blacklisted until the user's
            ' validity end date. CardID and dtpToTemp still hold the old ID from txtCardID and the
            ' user's end date, read before RefreshData.
            If ReplacementCard Then
                cmd.CommandText = "update card set blacklisted = 1,blacklisteduntil=#" & dtpToTemp.Date.ToString("M/d/yyyy", System.Globalization.CultureInfo.InvariantCulture) & "#" & "where cardID = " & CardID
                ExecuteQuery()
            End If

            ' The remembered row is reselected, which reloads the details with the new card ID.
            ' The issue is then logged against intUser, which is taken from that row.
            If rowIndex <> 0 Then dgvUsers.CurrentCell = dgvUsers("colName", rowIndex)
            intUser = dgvUsers.CurrentRow.Cells("colID").Value.ToString
            WriteProgramLOG("ISSUECARD", CardFIN, 22)

            Exit Sub
        Catch ex As Exception
            MsgBox("Error in " & System.Reflection.MethodBase.GetCurrentMethod().Name & ", Exception:  ," & ex.Message)
        End Try
    End Sub

    Private Sub txtName_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtName.KeyPress
        ' fnCheckNameBoxKeypress decides which characters are blocked in the name box.
        e.Handled = fnCheckNameBoxKeypress(e.KeyChar)
    End Sub

    Private Sub btnCamera_Click(sender As Object, e As EventArgs) Handles btnCamera1.Click
        ' frmCamera receives this form, and the dialog is shown modally.
        Dim frm As New frmCamera(Me)
        frm.ShowDialog()
    End Sub

    Private Sub tsmiCopyImage_Click(sender As Object, e As EventArgs) Handles tsmiCopyImage.Click
        Try
            ' Clipboard errors, including having no image to copy, are swallowed without a
            ' message.
            Clipboard.SetImage(PicFoto.Image)
        Catch

        End Try
    End Sub

    Private Sub tsmiPasteImage_Click(sender As Object, e As EventArgs) Handles tsmiPasteImage.Click
        Try
            If Clipboard.ContainsImage = True Then
                ' Pasted images go through the same resizing as file and camera images.
                subInsertImageToUser(Clipboard.GetImage)
            End If
        Catch

        End Try
    End Sub

    Private Sub tsmiSaveImageToFile_Click(sender As Object, e As EventArgs) Handles tsmiSaveImageToFile.Click
        Try
            If Not IsNothing(PicFoto.Image) Then
                ' The user's name is offered as the file name, and the image is written as JPEG
                ' whatever extension is chosen.
                sfdSaveImage.FileName = txtName.Text
                If sfdSaveImage.ShowDialog = DialogResult.OK Then
                    Using fSave As New System.IO.FileStream(sfdSaveImage.FileName,
                    System.IO.FileMode.Create, System.IO.FileAccess.Write, System.IO.FileShare.Read)
                        PicFoto.Image.Save(fSave, System.Drawing.Imaging.ImageFormat.Jpeg)
                    End Using
                End If
                ' The folder is remembered so the next save opens there.
                sfdSaveImage.InitialDirectory = System.IO.Path.GetDirectoryName(sfdSaveImage.FileName)
            End If
        Catch ex As Exception
            MsgBox("Error in " & System.Reflection.MethodBase.GetCurrentMethod().Name & ", Exception:  ," & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Scales the image to fit within 124×148 pixels, keeping its aspect ratio. Smaller images keep
    ''' their size. For example, 600×300: 300 &gt; 148 gives width 296 at height 148; 600 &gt; 124
    ''' then gives width 124 and height 300 / (600/124) ≈ 62, so the result is 124×62.
    ''' </summary>
    Private Sub subInsertImageToUser(bm As Drawing.Image)
        Try
            Dim newHeight As Double
            Dim newWidth As Double

            If bm.Height > 148 Then
                newHeight = bm.Height / 148
                newWidth = bm.Width / newHeight
                newHeight = 148
                If bm.Width > 124 Then
                    newWidth = bm.Width / 124
                    newHeight = bm.Height / newWidth
                    newWidth = 124
                End If
            ElseIf bm.Width > 124 Then
                newWidth = bm.Width / 124
                newHeight = bm.Height / newWidth
                newWidth = 124
                If bm.Height > 148 Then
                    newHeight = bm.Height / 148
                    newWidth = bm.Width / newHeight
                    newHeight = 148
                End If
            Else
                newWidth = bm.Width
                newHeight = bm.Height
            End If
            ' The scaled copy is a new Bitmap, so callers may dispose the source image afterwards.
            Dim Bmp = New Bitmap(CInt(newWidth), CInt(newHeight))
            Dim gr As Graphics = Graphics.FromImage(Bmp)
            gr.DrawImage(bm, 0, 0, Bmp.Width, Bmp.Height)
            gr.Dispose()
            PicFoto.Image = Bmp
        Catch ex As Exception
            MsgBox("Error in " & System.Reflection.MethodBase.GetCurrentMethod().Name & ", Exception:  ," & ex.Message)
        End Try
    End Sub

    Private Sub btnEdit_Click(sender As Object, e As EventArgs) Handles btnEdit.Click
        If IsNothing(dgvUsers.CurrentRow) Then
            MsgBox(My.Resources.msgSelectUser)
            Exit Sub
        End If
        ' The original name is recorded so UpdateUser can tell whether it changed.
        strEditUser = dgvUsers.CurrentRow.Cells("colName").Value.ToString
        subEditUser()
    End Sub

    ''' <summary>
    ''' Enters edit mode: the Edit flag is set, the current row is remembered in rowIndex, Add and
    ''' Exit become Save and Cancel, and the grid is locked so the current user can't change while
    ''' the tabs are open.
    ''' </summary>
    Private Sub subEditUser()
        Edit = True
        If Not IsNothing(dgvUsers.CurrentRow) Then rowIndex = dgvUsers.CurrentRow.Index
        btnAdd.Text = My.Resources.btnSave
        btnExit.Text = My.Resources.btnCancel
        btnDelete.Enabled = False
        btnEdit.Enabled = False
        dgvUsers.Enabled = False
        tabAccess.Enabled = True
        tabUser.Enabled = True
        txtName.Enabled = True
    End Sub

    Private Sub btnFilter_Click(sender As Object, e As EventArgs) Handles btnFilter.Click
        ' Once the modal filter dialog closes, RefreshData rebuilds the list using the current
        ' strUsersFilter.
        frmUsersFilter.ShowDialog()
        RefreshData()
    End Sub

    Private Sub btnReset_Click(sender As Object, e As EventArgs) Handles btnReset.Click
        ' Clears the filter dialog's combos and the filter text, then reloads every active user.
        frmUsersFilter.cboAL.Text = ""
        frmUsersFilter.cboDepartment.Text = ""
        strUsersFilter = ""
        lblSearchFilter.Visible = False
        RefreshData()
    End Sub

    Private Sub cbCredit_CheckedChanged(sender As Object, e As EventArgs) Handles cbCredit.CheckedChanged
        ' The selection check comes first, so with no user selected the credit group is not
        ' switched.
        If IsNothing(dgvUsers.CurrentRow) Then
            MsgBox(My.Resources.msgSelectUser)
            Exit Sub
        End If
        If cbCredit.Checked = True Then gbCredit.Enabled = True Else gbCredit.Enabled = False
    End Sub

    Private Sub txtCredit_KeyPress(sender As Object, e As KeyPressEventArgs)
        ' Allows only digits, a decimal point and Backspace.
        If IsNumeric(e.KeyChar) Or e.KeyChar = "." Or e.KeyChar = vbBack Then
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Reads the credit stored on the presented card and opens frmCredit with it. The button stays
    ''' disabled while the reader is in use and is re-enabled on every exit path, including after
    ''' the Catch.
    ''' </summary>
    Private Sub btnCredit_Click(sender As Object, e As EventArgs) Handles btnManageCredit.Click
        Try
            If IsNothing(dgvUsers.CurrentRow) Then
                MsgBox(My.Resources.msgSelectUser)
                Exit Sub
            End If
            ' Only the box being empty is caught here. The "No card issued" text fails the CardFIN
            ' comparison below instead.
            If txtCardID.TextLength = 0 Then
                MsgBox(My.Resources.msgErrCard2)
                Exit Sub
            End If
            btnManageCredit.Enabled = False

            If USBReader.AttachedDevice = 255 AndAlso PROX_USB_X_Reader.AttachedDevice = 255 Then
                MsgBox(My.Resources.DesktopReaderNotConnected)
                btnManageCredit.Enabled = True
                Exit Sub
            End If
            Dim ret As DesktopReader.ConstantsUSB.ReadIDResault

            ret = DesktopReadersDispatcher.GetCardID()
            If ret.ErrorCode <> 255 Then
                MsgBox(My.Resources.ResourceManager.GetString("USBError" & ret.ErrorCode.ToString))
                btnManageCredit.Enabled = True
                Exit Sub
            End If
            'Treba data da vrakja tip 8 - 1k ili 24 - 4k

            If ret.MifareType <> 8 AndAlso ret.MifareType <> 24 Then
                MsgBox(My.Resources.CardTypeWrong & vbCrLf & [Enum].GetName(GetType(DesktopReader.ConstantsUSB.MifareTypes), ret.MifareType))
                btnManageCredit.Enabled = True
                Exit Sub
            End If

            Dim CardFIN As UInt32

            If ret.UIDLength = 32 Then CardFIN = BitConverter.ToUInt32(ret.ID, 0) Else CardFIN = BitConverter.ToUInt32(ret.IDConverted7to4, 0)

            ' Builds the same HEP-plus-UID key CreateUserCard uses, so block 1 can be decrypted.
            Dim byteKey(15) As Byte
            Array.Copy(HEP, byteKey, 12)
            Array.ConstrainedCopy(If(ret.UIDLength = 32, ret.ID, ret.IDConverted7to4), 0, byteKey, 12, 4)

            ' The card on the reader must be the one stored for the selected user.
            If txtCardID.Text <> CardFIN.ToString Then
                MsgBox(My.Resources.msgErrCard1)
                btnManageCredit.Enabled = True
                Exit Sub
            End If

            Dim ret1 As DesktopReader.ConstantsUSB.ReadBlockResault = DesktopReadersDispatcher.ReadMifareClassicBlock(96, 13, g_byteCardSector, 1)
            If ret1.ErrorCode <> 255 Then
                MsgBox(DesktopReadersDispatcher.GetErrorString(ret1.ErrorCode))
                btnManageCredit.Enabled = True
                Exit Sub
            End If

            Dim tempSector1(15) As Byte

            Array.ConstrainedCopy(ret1.BlockData, 0, tempSector1, 0, 16)
            tempSector1 = fnDecrypt(tempSector1, byteKey)

            ' Credit is little-endian in bytes 0–1 of block 1. For example, bytes 44 and 1 give 44
            ' + 256 = 300.
            Dim temp As Integer = tempSector1(0) + tempSector1(1) * 256

            lblCreditAmount1.Text = temp.ToString

            frmCredit.lblUser2.Text = txtName.Text
            ' 65535 is the "credit disabled" marker from CreateUserCard, so it is shown as 0.
            If lblCreditAmount1.Text = "65535" Then lblCreditAmount1.Text = "0"
            frmCredit.lblInitial1.Text = lblCreditAmount1.Text
            intUserID = dgvUsers.CurrentRow.Cells("colID").Value.ToString
            frmCredit.ShowDialog()
        Catch ex As Exception
            MsgBox(System.Reflection.MethodBase.GetCurrentMethod().Name & ", Exception: ," & ex.Message)
        End Try
        btnManageCredit.Enabled = True
    End Sub

    Private Sub btnReplace_Click(sender As Object, e As EventArgs) Handles btnReplace.Click
        btnCard.Enabled = False
        btnReplace.Enabled = False
        ' Runs CreateUserCard in replacement mode only after confirmation. Both buttons are
        ' re-enabled afterwards either way.
        If MessageBox.Show(My.Resources.msgReplaceCardBL, My.Resources.ContinueQuestion, MessageBoxButtons.YesNo) = DialogResult.Yes Then
            CreateUserCard(True)
        End If
        btnCard.Enabled = True
        btnReplace.Enabled = True
    End Sub

    Private Sub dtpFromD_ValueChanged(sender As Object, e As EventArgs) Handles dtpFromD.ValueChanged
        ' The end date is kept after the start date by moving it to one day past the start. For
        ' example, a start of 3 March pushes an end of 2 March to 4 March.
        If dtpFromD.Value >= dtpToD.Value Then dtpToD.Value = dtpFromD.Value.AddDays(1)
    End Sub

    Private Sub btnCreditHistory_Click(sender As Object, e As EventArgs) Handles btnCreditHistory.Click
        If IsNothing(dgvUsers.CurrentRow) Then
            MsgBox(My.Resources.msgSelectUser)
            Exit Sub
        End If
        ' The name is read from grid column 1 of the current row.
        frmCreditHistory.lblUser2.Text = dgvUsers.CurrentRow.Cells(1).Value.ToString
        frmCreditHistory.ShowDialog()
    End Sub

    Sub subTekstVo_dgv()
        ' On Error Resume Next lets the loop carry on past any column whose header assignment
        ' fails. The resource keys end in the column index, such as frmUsers_dgvUsersCol0.
        On Error Resume Next
        Dim y As Integer
        For y = 0 To dgvUsers.ColumnCount - 1
            dgvUsers.Columns(y).HeaderText = My.Resources.ResourceManager.GetString("frmUsers_dgvUsersCol" & y.ToString)
        Next
    End Sub

    Private Sub picHelp_Click(sender As Object, e As EventArgs) Handles picHelp.Click
        Try
            ' The help file for the language in My.Settings.Language is preferred. If it doesn't
            ' exist, a fixed fallback help file is opened at the same topic.
            Dim filePathLang As String = Application.StartupPath + "\Help\CALRENO" + My.Settings.Language + ".chm"
            If System.IO.File.Exists(filePathLang) Then
                Help.ShowHelp(Me, filePathLang, HelpNavigator.Topic, "Users.html")
            Else
                Help.ShowHelp(Me, Application.StartupPath + "\Help\PROAen", HelpNavigator.Topic, "Users.html")
            End If
        Catch ex As Exception
            MsgBox("Error in " & System.Reflection.MethodBase.GetCurrentMethod().Name & ", Exception:  ," & ex.Message)
        End Try
    End Sub

    Private Sub picHelp_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles picHelp.MouseMove
        ' The help icon is highlighted while the pointer is over it and reset when it leaves.
        picHelp.BackColor = System.Drawing.Color.Aqua
    End Sub

    Private Sub picHelp_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles picHelp.MouseLeave
        picHelp.BackColor = Control.DefaultBackColor
    End Sub

    Private Sub frmUsers_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        ' Closing the form while adding or editing discards the unsaved changes through editEnd.
        editEnd()
    End Sub

    Private Sub cboSearchCardID_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboSearchCardID.SelectedIndexChanged
        For i As Integer = 0 To (dgvUsers.Rows.Count - 1)
            ' Matches the first row whose card ID text equals the chosen entry, then selects its
            ' name cell, which loads that user.
            If dgvUsers("colCardID", i).Value.ToString = cboSearchCardID.Text Then
                dgvUsers.CurrentCell = dgvUsers("colName", i)
                Exit For
            End If
        Next
    End Sub

    Private Sub lblSelectedColor_Click(sender As Object, e As EventArgs) Handles lblSelectedColor.Click
        Dim selectedColor As Color
        ' AllowFullOpen False limits the choice to the dialog's basic colors. The chosen color is
        ' saved as its ARGB integer by UpdateUser.
        Dim cdColor As ColorDialog = New ColorDialog With {
             .AllowFullOpen = False
         }
        If cdColor.ShowDialog = DialogResult.OK Then
            selectedColor = cdColor.Color
            lblSelectedColor.BackColor = selectedColor
        End If
    End Sub

    Private Sub txtName_TextChanged(sender As Object, e As EventArgs) Handles txtName.TextChanged
    End Sub

    Private Sub cboSearchCardID_KeyPress(sender As Object, e As KeyPressEventArgs) Handles cboSearchCardID.KeyPress
        ' AllowOnlyNumeric decides which keys the card ID search box accepts.
        AllowOnlyNumeric(e)
    End Sub
End Class
