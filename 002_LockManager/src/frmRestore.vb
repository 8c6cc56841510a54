' Lists the Access database backups in the RepositoryBackup folder under the application's
' Database directory, grouped by site, and copies a chosen backup over that site's live database.
' On load, each backup path is cut down to a base name, and the site names found fill the combo
' box. Choosing a site fills the grid with that site's backup timestamps, read from the shared
' FullNamesList. Clicking a restore cell rebuilds the backup file name from the site and the
' timestamp, then copies it. The load must run first, because the selection handler reads
' FullNamesList.
Imports System
Imports System.IO

Public Class frmRestore
    Private LocalDBPath As String = My.Application.Info.DirectoryPath & "\Database"
    Private RepositoryBackupFolder As String = LocalDBPath & "\RepositoryBackup"
    ''' <summary>
    ''' After load, holds bare file names. Names that match the timestamp pattern also lose
    ''' ".accdb", while others keep it, so those never match the pattern in the selection handler.
    ''' </summary>
    Private FullNamesList() As String
    Private Sites As New List(Of String)

    Sub New()
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        Me.Text = My.Resources.RestorePreviousVersion
        lblSite.Text = My.Resources.tslSite
        colBackupDate.HeaderText = My.Resources.BackupFileDate
        btnOpenBackupFolder.Text = My.Resources.OpenBackupFolder
        btnClose.Text = My.Resources.cboClose

    End Sub
    Private Sub frmRestore_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim s As String
        Me.Cursor = Cursors.WaitCursor
        Try
            If Directory.Exists(RepositoryBackupFolder) Then
                FullNamesList = Directory.GetFiles(RepositoryBackupFolder, "*.accdb", SearchOption.TopDirectoryOnly)
                If FullNamesList.Count > 0 Then
                    For i = 0 To FullNamesList.Count - 1
                        FullNamesList(i) = Split(FullNamesList(i), Path.DirectorySeparatorChar).Last
                        ' The suffix is a space, a 19-character timestamp and the 6-character
                        ' ".accdb". For a 31-character name, dropping 6 leaves 25 characters, and
                        ' dropping a further 20 leaves the 5-character site name.
                        If FullNamesList(i) Like "* ####.##.## ##.##.##.accdb" Then
                            FullNamesList(i) = Microsoft.VisualBasic.Left(FullNamesList(i), FullNamesList(i).Length - 6)
                            s = Microsoft.VisualBasic.Left(FullNamesList(i), FullNamesList(i).Length - 20)
                            ' Sites keeps each site name once, so the combo box gets no duplicates
                            ' when a site has several backups.
                            If Not Sites.Contains(s) Then
                                Sites.Add(s)
                                comboSites.Items.Add(s)
                            End If
                        End If
                    Next
                End If
            End If
        Catch ex As Exception
            MsgBox("Error in " & System.Reflection.MethodBase.GetCurrentMethod().Name & ", Exception:  ," & ex.Message)
        End Try
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub comboSites_SelectedIndexChanged(sender As Object, e As EventArgs) Handles comboSites.SelectedIndexChanged
        Try
            dgvCopies.Rows.Clear()

            For i = 0 To FullNamesList.Count - 1
                ' The site name is followed by a space and the timestamp, with no extension,
                ' because load already removed it.
                If FullNamesList(i) Like comboSites.Text & " ####.##.## ##.##.##" Then
                    ' The last 19 characters are the timestamp, and the second cell carries the
                    ' restore caption.
                    dgvCopies.Rows.Add(Microsoft.VisualBasic.Right(FullNamesList(i), 19), My.Resources.RestorePreviousVersion)

                End If
            Next

        Catch ex As Exception
            MsgBox("Error in " & System.Reflection.MethodBase.GetCurrentMethod().Name & ", Exception:  ," & ex.Message)
        End Try
    End Sub

    Private Sub dgvCopies_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvCopies.CellClick
        Try
            ' A negative row index is a header click and is ignored.
            If e.ColumnIndex = colRestore.Index AndAlso e.RowIndex >= 0 Then

                ' The source name is rebuilt as site, space, timestamp and ".accdb", and the live
                ' file is overwritten. gstrDatabasePath is joined to the site name with no
                ' separator, so it must already end with one.
                System.IO.File.Copy(RepositoryBackupFolder & "\" & comboSites.Text & " " & dgvCopies(colBackupDate.Index, e.RowIndex).Value.ToString & ".accdb", gstrDatabasePath & comboSites.Text & ".accdb", True)
                ' Only the currently loaded site is reloaded, so it picks up the restored data.
                If g_SiteName = comboSites.Text Then subLoadSite(g_SiteName)
                MsgBox(My.Resources.RestoreDoneText)
            End If
        Catch ex As Exception
            MsgBox("Error in " & System.Reflection.MethodBase.GetCurrentMethod().Name & ", Exception:  ," & ex.Message)
        End Try
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnOpenRepositoryFolder_Click(sender As Object, e As EventArgs) Handles btnOpenBackupFolder.Click
        Try
            Process.Start("explorer.exe", RepositoryBackupFolder)
        Catch ex As Exception
            MsgBox("Error in " & System.Reflection.MethodBase.GetCurrentMethod().Name & ", Exception:  ," & ex.Message)
        End Try
    End Sub

    Private Sub picHelp_Click(sender As Object, e As EventArgs) Handles picHelp.Click
        Try
            ' Uses the help file for the current language setting and falls back to the PROAen
            ' file when that file is absent.
            Dim strHelpFile = Application.StartupPath & "\Help\CALRENO" & My.Settings.Language & ".chm"
            If File.Exists(strHelpFile) Then
                Help.ShowHelp(CType(Me, Control), strHelpFile, HelpNavigator.Topic, "restoreprevioussitedatabaseversions.html")
            Else
                Help.ShowHelp(CType(Me, Control), Application.StartupPath & "\Help\PROAen.chm", HelpNavigator.Topic, "restoreprevioussitedatabaseversions.html")

            End If
        Catch ex As Exception
            MsgBox("Error in " & System.Reflection.MethodBase.GetCurrentMethod().Name & ", Exception:  ," & ex.Message)
        End Try
    End Sub

    Private Sub picHelp_MouseMove(sender As Object, e As MouseEventArgs) Handles picHelp.MouseMove
        Me.picHelp.BackColor = Color.Aqua
    End Sub
    Private Sub picHelp_MouseLeave(sender As Object, e As EventArgs) Handles picHelp.MouseLeave
        Me.picHelp.BackColor() = Control.DefaultBackColor
    End Sub
End Class
