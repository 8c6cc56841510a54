' Lists the Access database files (.accdb) in the application's Database folder as sites, and lets
' the user add, open or delete them. A new site is made by copying a blank template database.
' Opening a site makes it the active one through the shared g_SiteName, and closing the form then
' loads that site with subLoadSite. The shared AddNew and Edit flags switch btnAdd between
' starting add mode and saving. Deleting a site first loads its USERS table, and the result
' decides how many confirmations are asked for.
Imports System.IO
Imports System.Reflection
Public Class frmSite
    ''' <summary>
    ''' strSite carries the name of the site picked for deletion from btnDel_Click into
    ''' subConfirmDeleteSite. editSite is only ever cleared, in editEnd.
    ''' </summary>
    Dim strSite, editSite As String

    Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        subResourcesInitialization(Me, 0, Me.Name)
    End Sub

    ''' <summary>
    ''' Runs after btnOpen_Click too, because that handler sets g_SiteName before calling Me.Close,
    ''' so the newly chosen site is the one loaded. If no site is active, nothing is loaded.
    ''' </summary>
    Private Sub frmSite_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If Not g_SiteName Is Nothing Then
            subLoadSite(g_SiteName)
        End If
    End Sub

    Private Sub frmSite_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        Dim files As String() = IO.Directory.GetFiles(My.Application.Info.DirectoryPath & "\Database\", "*.accdb")
        g_FormSettings(Me)
        pnlSite.Visible = False

        Dim dbr, strDataBase As String

        ' Each file name loses its extension, so "...\Database\North.accdb" becomes the row
        ' "North". The active site is left out, so it can't be reopened or deleted from this list.
        For Each dbr In files
            strDataBase = Path.GetFileNameWithoutExtension(dbr)
            If strDataBase <> g_SiteName Then
                dgvSite.Rows.Add(New Object() {strDataBase})
            End If
        Next

        ' The grid selects its first row on its own, so that selection is cleared. Open and Delete
        ' are available only when at least one row exists.
        If dgvSite.Rows.Count <> 0 Then
            dgvSite.Rows(0).Selected = False
            btnOpen.Enabled = True
            btnDel.Enabled = True
        Else
            btnOpen.Enabled = False
            btnDel.Enabled = False
        End If
        If Not IsNothing(g_SiteName) Then
            lblActiveSite.Text = My.Resources.lblActiveSite & ":  " & g_SiteName.ToString
        Else
            lblActiveSite.Text = My.Resources.lblNoActiveSite
        End If
        subTekstVo_dgv()
    End Sub

    Private Sub subTekstVo_dgv()
        ' Each header text comes from a resource keyed by column index, so column 0 reads
        ' "frmSite_dgvSiteCol0". An error on any column is skipped and the loop carries on.
        On Error Resume Next
        Dim i As Integer
        For i = 0 To Me.dgvSite.ColumnCount - 1
            dgvSite.Columns.Item(i).HeaderText = My.Resources.ResourceManager.GetString("frmSite_dgvSiteCol" & i.ToString)
        Next
    End Sub

    Private Sub btnAdd_Click(sender As System.Object, e As System.EventArgs) Handles btnAdd.Click
        Try
            ' The first click enters add mode: it locks the grid, Open and Delete, shows the name
            ' panel and relabels the buttons as Save and Cancel. A later click while AddNew or
            ' Edit is set saves through UpdateSite.
            If AddNew = False And Edit = False Then
                btnDel.Enabled = False
                dgvSite.Enabled = False
                btnOpen.Enabled = False
                AddNew = True
                pnlSite.Visible = True
                btnAdd.Text = My.Resources.btnSave
                btnExit.Text = My.Resources.btnCancel
                ClearTextBox(Me)
                txtSiteName.Focus()
            Else
                UpdateSite()
            End If
        Catch ex As Exception
            MsgBox("Error in " & MethodBase.GetCurrentMethod().Name & ", Exception:  ," & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' An empty name or a name whose file already exists is rejected with a message, and the form
    ''' stays in add mode so the name can be corrected. Otherwise the template AccessLock.accdb is
    ''' copied to "&lt;name&gt;.accdb", a row is added and add mode ends. A failed copy raises to
    ''' the Catch in btnAdd_Click.
    ''' </summary>
    Private Sub UpdateSite()
        If txtSiteName.Text = "" Then
            MsgBox(My.Resources.msgSiteName)
        Else
            If File.Exists(gstrDatabasePath & txtSiteName.Text & ".accdb") = True Then
                MsgBox(My.Resources.msgSiteExist)
            Else
                File.Copy(gstrBlankDatabasePath & "AccessLock.accdb", gstrDatabasePath & txtSiteName.Text & ".accdb")
                dgvSite.Rows.Add(New Object() {txtSiteName.Text})
                dgvSite.Rows(0).Selected = False
                editEnd()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Both a save and a cancel end here. It restores the normal button captions and state and
    ''' clears both mode flags, so the next btnAdd click starts add mode again.
    ''' </summary>
    Private Sub editEnd()
        btnAdd.Text = My.Resources.btnAdd
        btnExit.Text = My.Resources.btnExit
        btnDel.Enabled = True
        dgvSite.Enabled = True
        editSite = Nothing
        pnlSite.Visible = False
        btnOpen.Enabled = True
        Edit = False
        AddNew = False

    End Sub

    Private Sub btnExit_Click(sender As System.Object, e As System.EventArgs) Handles btnExit.Click
        ' While adding, the Exit button works as Cancel and leaves add mode without closing the
        ' form.
        If Edit = True Or AddNew = True Then
            editEnd()
        Else
            Me.Close()
        End If
    End Sub

    Private Sub dgvSite_CellClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvSite.CellClick
        If Not IsNothing(dgvSite.CurrentRow) Then
            btnOpen.Enabled = True
            btnDel.Enabled = True
        Else
            btnOpen.Enabled = False
            btnDel.Enabled = False
        End If
    End Sub

    Private Sub btnOpen_Click(sender As System.Object, e As System.EventArgs) Handles btnOpen.Click
        Try
            If Not IsNothing(dgvSite.CurrentRow) Then
                ' The chosen name is stored as the last opened site and becomes the active site.
                ' It is also shown on the main form and selected in the login combo, and it is
                ' added to the combo only if it is missing, to avoid duplicates.
                My.Settings.LastSiteOpen = dgvSite.CurrentRow.Cells("colSiteName").Value.ToString
                g_SiteName = dgvSite.CurrentRow.Cells("colSiteName").Value.ToString
                frmMain.tsSite.Text = g_SiteName
                If Not frmLogin.cboSite.Items.Contains(g_SiteName) Then frmLogin.cboSite.Items.Add(g_SiteName)
                frmLogin.cboSite.Text = g_SiteName
                Me.Close()
            Else
                MsgBox(My.Resources.lblNoActiveSite)
            End If
        Catch ex As Exception
            MsgBox("Error in " & MethodBase.GetCurrentMethod().Name & ", Exception:  ," & ex.Message)
        End Try
    End Sub

    Private Sub btnDel_Click(sender As System.Object, e As System.EventArgs) Handles btnDel.Click
        If Not IsNothing(dgvSite.CurrentRow) Then
            strSite = dgvSite.CurrentRow.Cells(0).Value.ToString
            ' The connection is pointed at the chosen site's database before USERS is filled, so
            ' tblUsers reflects that site when the rows are counted.
            ConnectionStringAccess(strSite)
            cmd.CommandText = "SELECT * FROM USERS"
            FillTable("USERS")

            Try
                ' The active site can't be deleted. A site that has users needs two Yes answers,
                ' and an empty one needs one. In every prompt No is the default button.
                If g_SiteName = strSite Then
                    MsgBox(My.Resources.msgDeleteSite)
                Else
                    If tblUsers.Rows.Count > 0 Then
                        Dim User As Integer = MessageBox.Show("This site contains Users, are you sure you wish to delete it?", "Delete", MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2)
                        If User = DialogResult.Yes Then
                            Dim Confirm As Integer = MessageBox.Show("Confirm delete?", "delete?", MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2)
                            If Confirm = DialogResult.Yes Then
                                subConfirmDeleteSite()
                            Else
                                Exit Sub
                            End If
                        Else
                            Exit Sub
                        End If
                    Else
                        Dim User As Integer = MessageBox.Show(My.Resources.msgDeleteSiteConfirm & ":" & strSite & "", "Delete site?", MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2)
                        If User = DialogResult.Yes Then
                            subConfirmDeleteSite()
                        Else
                            Exit Sub
                        End If
                    End If
                End If
            Catch ex As Exception
                MsgBox("Error in " & MethodBase.GetCurrentMethod().Name & ", Exception:  ," & ex.Message)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Relies on CurrentRow still being the row whose name was read into strSite. It deletes the
    ''' file, then removes the grid row and the login combo entry.
    ''' </summary>
    Private Sub subConfirmDeleteSite()
        File.Delete(gstrDatabasePath & strSite & ".accdb")
        dgvSite.Rows.Remove(dgvSite.CurrentRow)
        frmLogin.cboSite.Items.Remove(strSite)
    End Sub

    Private Sub txtSiteName_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtSiteName.KeyPress
        ' fnCheckNameBoxKeypress decides which characters to block; a True result suppresses the
        ' key.
        e.Handled = fnCheckNameBoxKeypress(e.KeyChar)
    End Sub

    Private Sub txtSiteName_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles txtSiteName.KeyDown
        ' Enter triggers the same path as clicking Add or Save.
        If e.KeyCode = Keys.Enter Then btnAdd.PerformClick()
    End Sub

    Private Sub picHelp_Click(sender As System.Object, e As System.EventArgs) Handles picHelp.Click
        Try
            ' The help file is picked by language; for example, Language "en" gives
            ' "\Help\CALRENOen.chm", with PROAen.chm as the fallback.
            Dim path As String = (Application.StartupPath & "\Help\CALRENO" & My.Settings.Language & ".chm")
            If File.Exists(path) Then
                Help.ShowHelp(Me, path, HelpNavigator.Topic, "Sites.html")
            Else
                Help.ShowHelp(Me, Application.StartupPath & "\Help\PROAen.chm", HelpNavigator.Topic, "Sites.html")
            End If
        Catch ex As Exception
            MsgBox("Error in " & MethodBase.GetCurrentMethod().Name & ", Exception:  ," & ex.Message)
        End Try
    End Sub

    Private Sub picHelp_MouseMove(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles picHelp.MouseMove
        ' The help icon is highlighted while the pointer is over it and returns to the default
        ' colour when the pointer leaves.
        picHelp.BackColor = Color.Aqua
    End Sub

    Private Sub picHelp_MouseLeave(sender As System.Object, e As System.EventArgs) Handles picHelp.MouseLeave
        picHelp.BackColor = Control.DefaultBackColor
    End Sub


End Class
