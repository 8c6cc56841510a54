''' <summary>
''' Windows Forms dialog for editing the repository folder and ZIP password held in the shared
''' SyncOptions. The constructor sets localized captions from resources and loads the current
''' SyncOptions values into the controls. Browsing changes only the displayed label. Save copies the
''' label and text box back into SyncOptions, calls subSaveSettings and closes the form. Closing any
''' other way leaves SyncOptions unchanged.
''' </summary>
Public Class frmRepositoryOptions

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Text = My.Resources.RepositoryConfiguration
        lblRepositoryFolder.Text = My.Resources.RepositoryFolder
        lblZIPPassword.Text = My.Resources.lblPassword
        btnSave.Text = My.Resources.btnSave
        lblFolder.Text = SyncOptions.Folder
        txtZIPPassword.Text = SyncOptions.ZIPPassword
    End Sub


    Private Sub btnFolder_Click(sender As Object, e As EventArgs) Handles btnFolder.Click
        Dim objDialog As New FolderBrowserDialog
        With objDialog
            .SelectedPath = lblFolder.Text
            .ShowNewFolderButton = True
            If .ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                ' Picking the application's own Database folder is silently ignored and keeps the
                ' previous path. The trailing separator is trimmed so that a selection ending in
                ' "\Database\" also matches.
                If IO.Path.GetFullPath(.SelectedPath).TrimEnd(IO.Path.DirectorySeparatorChar) = IO.Path.GetFullPath(My.Application.Info.DirectoryPath + "\Database") Then
                    Exit Sub
                End If
                lblFolder.Text = .SelectedPath
            End If
        End With
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        SyncOptions.Folder = lblFolder.Text
        SyncOptions.ZIPPassword = txtZIPPassword.Text
        subSaveSettings()
        Me.Close()
    End Sub


    Private Sub picHelp_Click(sender As Object, e As EventArgs) Handles picHelp.Click
        Try

            Dim strFileName As String

            ' The help file name embeds the language setting: for example, "de" gives
            ' Help\PROAde.chm. If that file is missing, PROAen.chm is opened instead.
            strFileName = System.Windows.Forms.Application.StartupPath() + "\Help\PROA" + My.Settings.Language + ".chm"
            If System.IO.File.Exists(strFileName) Then
                Call Help.ShowHelp(Me, strFileName, HelpNavigator.Topic, "repositoryconfiguration.html")
            Else
                Call Help.ShowHelp(Me, System.Windows.Forms.Application.StartupPath() + "\Help\PROAen.chm", HelpNavigator.Topic, "repositoryconfiguration.html")
            End If

        Catch Ex As Exception
            MsgBox("Error in " & System.Reflection.MethodBase.GetCurrentMethod.Name & ", Exception:  ," & Ex.Message)
        End Try
    End Sub

    Private Sub picHelp_MouseMove(sender As Object, e As MouseEventArgs) Handles picHelp.MouseMove
        ' Highlights the help icon while the pointer is over it. MouseLeave restores the default
        ' colour.
        picHelp.BackColor = Color.Aqua
    End Sub

    Private Sub picHelp_MouseLeave(sender As Object, e As EventArgs) Handles picHelp.MouseLeave
        picHelp.BackColor = DefaultBackColor
    End Sub
End Class
