Imports LockManager.modDB, LockManager.modDataTables, System.Text.RegularExpressions, LockManager.modFunkcii

''' <summary>
''' Login form that lists the sites found as Access database files and checks the typed name and
''' password against the OPERATORS table of the chosen site. On success it enables the main form's
''' toolbar buttons from the operator's permission columns, shows the main form and closes itself.
''' </summary>
Public Class frmLogin

    ''' <summary>
    ''' Localized resources for this form and the logo from the program folder are loaded here; any
    ''' failure is swallowed, so the form still opens without them.
    ''' </summary>
    Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Try
            Dim sender As Object = Me
            subResourcesInitialization(sender, 0, Me.Name)
            PictureLogo.ImageLocation = My.Application.Info.DirectoryPath + "/AppLogo.jpg"
        Catch ex As Exception
        End Try
    End Sub

    Private Sub frmLogin_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            g_FormSettings(Me)
            RefreshSites()
            ' With no site database present, the site dialog is shown modally so one can be
            ' created, and then the list is rebuilt. Disposing the default frmSite instance lets
            ' the next access create a new one.
            If cboSite.Items.Count < 1 Then
                frmSite.ShowDialog()
                frmSite.Dispose()
                RefreshSites()
            Else

            End If
            ' Both fields are cleared and focus goes to the user name each time the form loads.
            txtUsername.Text = ""
            txtPassword.Text = ""
            txtUsername.Select()

        Catch ex As Exception
            MsgBox("Error in " & System.Reflection.MethodInfo.GetCurrentMethod.Name & ", Exception:  ," & ex.Message)
        End Try
    End Sub

    Public Sub RefreshSites()
        ' Each .accdb file in the Database folder is one entry, named by its file name without
        ' extension; for example, Database\Plant1.accdb appears as Plant1. AccessLock and ALLang
        ' are left out of the list. If the folder is missing, GetFiles throws and the callers'
        ' Catch blocks report it.
        cboSite.Items.Clear()
        Dim rnd As String()
        rnd = System.IO.Directory.GetFiles(My.Application.Info.DirectoryPath & "\Database\", "*.accdb")
        Dim strFileName, strSiteName As String
        For Each strFileName In rnd
            strSiteName = System.IO.Path.GetFileNameWithoutExtension(strFileName)
            If strSiteName <> "AccessLock" AndAlso strSiteName <> "ALLang" Then cboSite.Items.Add(strSiteName)
        Next
        ' The last chosen site is restored; a name that is not in the list still shows as text,
        ' and login will use it.
        cboSite.Text = My.Settings.LastSiteOpen
    End Sub

    Private Sub btnLogin_Click(sender As Object, e As EventArgs) Handles btnLogin.Click
        Try
            ' The button is disabled during the attempt so a second click is blocked; every path
            ' below, including the Catch, enables it again.
            btnLogin.Enabled = False
            If txtUsername.Text = "" Then
                MsgBox(My.Resources.Resources.msgEnterUserName)
                txtUsername.Focus()
            ElseIf txtPassword.Text = "" Then
                MsgBox(My.Resources.Resources.msgEnterPassword)
                txtPassword.Focus()
            ElseIf cboSite.Text = "" Then
                MsgBox("Select site")
                If cboSite.Items.Count = 0 Then
                    frmSite.ShowDialog()
                    frmSite.Dispose()
                    RefreshSites()
                End If
            Else
                ' The connection is built for the chosen site before OPERATORS is read, so the
                ' search below runs against that site's operators.
                g_SiteName = cboSite.Text
                ConnectionStringAccess(g_SiteName)
                cmd.CommandText = "SELECT * FROM OPERATORS"
                FillTable("OPERATORS")
                ' Single quotes are doubled so a name like O'Neil stays a valid Select literal. If
                ' names are duplicated, only the first match is used.
                Dim drow = (From row As DataRow In tblOperators.Select("NAME = '" & txtUsername.Text.Replace("'", "''") & "'")).FirstOrDefault
                'Check if user and password exists 
                If Not IsNothing(drow) Then
                    ' REDBR is kept in intOperator before the password check, so Login can find
                    ' the same row again.
                    intOperator = drow("REDBR").ToString
                    If drow("PASSWORD").ToString <> txtPassword.Text Then
                        MsgBox(My.Resources.Resources.msgWrongUserOrPass)
                        ClearTextBox(Me)
                        txtUsername.Focus()
                    Else
                        ' Login shows frmMain and closes this form; the version check and the
                        ' LOGIN log entry still run afterwards in this handler.
                        Login()
                        CheckDBVersion()
                        WriteProgramLOG("LOGIN", 0UI, 0)


                    End If

                Else
                    MsgBox("Operator does not exist")
                End If

            End If

            btnLogin.Enabled = True

        Catch ex As Exception
            MsgBox("Error in " & System.Reflection.MethodInfo.GetCurrentMethod.Name & ", Exception:  ," & ex.Message)
            btnLogin.Enabled = True
        End Try


    End Sub
    Private Sub cmdIzlez_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub


    Private Sub txtUsername_KeyDown(sender As Object, e As KeyEventArgs) Handles txtUsername.KeyDown
        ' Enter moves from name to password, and Enter in the password box clicks login, so the
        ' whole sign-in works from the keyboard.
        If e.KeyCode = Keys.Enter Then txtPassword.Focus()
    End Sub

    Private Sub txtPassword_KeyDown(sender As Object, e As KeyEventArgs) Handles txtPassword.KeyDown
        If e.KeyCode = Keys.Enter Then btnLogin.PerformClick()
    End Sub

    Private Sub Login()
        ' The row is found again by the REDBR value saved during the check and is concatenated
        ' unquoted into the filter.
        Dim drow = (From row As DataRow In tblOperators.Select("REDBR = " & intOperator)).FirstOrDefault
        ' Each permission text is converted with CBool, and a value it cannot convert throws to
        ' the caller's Catch. PAL also drives Departments, and PSystem also drives Options.
        frmMain.tsbLocks.Enabled = CBool(drow("PLocks").ToString)
        frmMain.tsbAL.Enabled = CBool(drow("PAL").ToString)
        frmMain.tsbDepartments.Enabled = CBool(drow("PAL").ToString)
        frmMain.tsbUsers.Enabled = CBool(drow("PUsers").ToString)
        frmMain.tsbOperators.Enabled = CBool(drow("POperators").ToString)
        frmMain.tsbSystem.Enabled = CBool(drow("PSystem").ToString)
        frmMain.tsbOptions.Enabled = CBool(drow("PSystem").ToString)
        frmMain.tsbReports.Enabled = CBool(drow("PReports").ToString)
        frmMain.tsbCards.Enabled = CBool(drow("PCards").ToString)
        frmMain.tsbSites.Enabled = CBool(drow("PSites").ToString)
        strOperator = drow("NAME").ToString
        strPassword = drow("password").ToString
        ConnectionStringAccess(g_SiteName)
        frmMain.Show()
        Me.Close()
    End Sub

    Private Sub cboSite_SelectedValueChanged(sender As Object, e As EventArgs) Handles cboSite.SelectedValueChanged
        ' Every site change is saved at once, so RefreshSites preselects it on the next start.
        My.Settings.LastSiteOpen = cboSite.Text
        subSaveSettings()
    End Sub

    Private Sub frmLogin_HelpButtonClicked(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.HelpButtonClicked
        ' The help file is picked by the language setting; for example, Language "en" gives
        ' Help\CALRENOen.chm.
        Help.ShowHelp(Me, Application.StartupPath & "\Help\CALRENO" & My.Settings.Language & ".chm", HelpNavigator.Topic, "Login.html")
    End Sub

    Private Sub frmLogin_HelpRequested(sender As Object, hlpevent As HelpEventArgs) Handles Me.HelpRequested
        Help.ShowHelp(Me, Application.StartupPath & "\Help\CALRENO" & My.Settings.Language & ".chm", HelpNavigator.Topic, "Login.html")
    End Sub


    Private Sub picHelp_Click(sender As Object, e As EventArgs) Handles picHelp.Click
        Try
            Dim ahelp As String = Application.StartupPath & "\Help\CALRENO" & My.Settings.Language & ".chm"
            ' Only this handler falls back to PROAen.chm when the language file is missing; F1 and
            ' the title-bar help button do not check for it.
            If System.IO.File.Exists(ahelp) Then
                Help.ShowHelp(Me, ahelp, HelpNavigator.Topic, "Login.html")
                Return

            Else
                Help.ShowHelp(Me, Application.StartupPath & "\Help\PROAen.chm", HelpNavigator.Topic, "Login.html")
                Return

            End If
        Catch ex As Exception
            MsgBox("Error in " & System.Reflection.MethodInfo.GetCurrentMethod.Name & ", Exception:  ," & ex.Message)

        End Try
    End Sub


    Private Sub picHelp_MouseMove(sender As Object, e As MouseEventArgs) Handles picHelp.MouseMove
        ' The icon is highlighted while the mouse is over it, and MouseLeave restores the default
        ' colour.
        picHelp.BackColor = Color.Aqua
    End Sub

    Private Sub picHelp_MouseLeave(sender As Object, e As EventArgs) Handles picHelp.MouseLeave

        picHelp.BackColor = Control.DefaultBackColor
    End Sub


End Class
