' Lists the Access databases in a local Database folder beside their repository archives, and lets
' the user upload one by zipping it into the sync folder. On load, each .accdb name is cut down to
' a site name, the names are sorted, and each row shows the archive's and the local file's last
' write times. Clicking a row's commit cell rebuilds that site's archive, encrypted with the sync
' password. If the archive is newer than the local database, the user must confirm first. The help
' icon opens a language-specific help file when it exists.
Imports System.IO
Imports Ionic.Zip


Public Class frmUpload
    Dim LocalDBPath As String = My.Application.Info.DirectoryPath & "\Database"


    Public Sub New()
        InitializeComponent()

        Me.Text = My.Resources.UploadToRepository
        colSite.HeaderText = My.Resources.tslSite
        colUploadDate.HeaderText = My.Resources.RepositoryDate
        colLocalDate.HeaderText = My.Resources.LocalDBDate
        btnClose.Text = My.Resources.cboClose

    End Sub

    Private Sub frmCommit_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim files() As String = Directory.GetFiles(LocalDBPath, "*.accdb", SearchOption.TopDirectoryOnly)

            If files.Count > 0 Then
                Dim i As Integer

                ' Strips the folder and the six-character ".accdb" extension, so
                ' "...\Database\SiteA.accdb" becomes "SiteA". The bare name is later used to
                ' rebuild both the database path and the archive path.
                For i = 0 To files.Count - 1
                    files(i) = Split(files(i), Path.DirectorySeparatorChar).Last
                    files(i) = Strings.Left(files(i), files(i).Length - 6)
                Next

                Array.Sort(files)
                Dim lastWriteTime As String
                Dim zipPath As String
                Dim fileUpload As String

                For i = 0 To files.Count - 1
                    lastWriteTime = Format(File.GetLastWriteTime(LocalDBPath & "\" & files(i) & ".accdb"), "yyyy/MM/dd HH:mm:ss")
                    ' Reset on each row so that a site with no archive shows an empty repository
                    ' date instead of the previous row's date.
                    fileUpload = ""
                    zipPath = SyncOptions.Folder & "\" & files(i) & ".zip"
                    If File.Exists(zipPath) Then
                        fileUpload = Format(File.GetLastWriteTime(zipPath), "yyyy/MM/dd HH:mm:ss")
                    End If

                    dgvSites.Rows.Add(files(i), fileUpload, lastWriteTime, My.Resources.UploadToRepository)
                Next
            End If

        Catch ex As Exception
            MsgBox("Error in " & System.Reflection.MethodBase.GetCurrentMethod().Name & ", Exception:  ," & ex.Message)
        End Try

        Me.Cursor = Cursors.Default
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub dgvSites_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvSites.CellClick
        ' Only the commit column reacts, and clicks on the header row (row index -1) are ignored.
        If e.ColumnIndex <> colCommit.Index OrElse e.RowIndex < 0 Then Exit Sub

        Me.Cursor = Cursors.WaitCursor
        Dim fileName As String = dgvSites(colSite.Index, e.RowIndex).Value.ToString()
        Dim databaseFile As String = gstrDatabasePath & fileName & ".accdb"
        Dim zipPath As String = SyncOptions.Folder & "\" & fileName & ".zip"
        Try
            ' A missing archive reports a 1601 write time, so a first upload never prompts. Only
            ' an archive newer than the database needs confirmation.
            If File.GetLastWriteTime(zipPath) > File.GetLastWriteTime(databaseFile) Then
                If MsgBox(My.Resources.NeverRepositoryFileWarning, MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then
                    Me.Cursor = Cursors.Default
                    Exit Sub
                End If
            End If

            Using zip As ZipFile = New ZipFile()
                zip.Password = SyncOptions.ZIPPassword
                zip.Encryption = EncryptionAlgorithm.WinZipAes256
                ' An empty directory path stores the database at the root of the archive.
                zip.AddFile(databaseFile, "")
                zip.Save(zipPath)
            End Using

            MsgBox(My.Resources.DatabaseUploadedText)

        Catch ex As Exception
            MsgBox("Error in " & System.Reflection.MethodBase.GetCurrentMethod().Name & ", Exception:  ," & ex.Message)
        End Try
        Me.Cursor = Cursors.Default
    End Sub

    'dokumentacija
    Private Sub picHelp_Click(sender As Object, e As EventArgs) Handles picHelp.Click
        Try
            ' The language setting picks the help file. A fixed help file is used when that
            ' localized file is absent.
            Dim helpFile As String = Application.StartupPath & "\Help\CALRENO" & My.MySettings.Default.Language & ".chm"
            If File.Exists(helpFile) Then
                Help.ShowHelp(Me, helpFile, HelpNavigator.Topic, "uploadsitedatabasetorepository.html")
            Else
                Help.ShowHelp(Me, Application.StartupPath & "\Help\PROAen.chm", HelpNavigator.Topic, "uploadsitedatabasetorepository.html")
            End If
        Catch ex As Exception
            MsgBox("Error in " & System.Reflection.MethodBase.GetCurrentMethod().Name & ", Exception:  ," & ex.Message)
        End Try
    End Sub

    Private Sub picHelp_MouseMove(sender As Object, e As MouseEventArgs) Handles picHelp.MouseMove
        ' Highlights the help icon while the mouse is over it; MouseLeave restores the default
        ' colour.
        picHelp.BackColor = Color.Aqua
    End Sub

    Private Sub picHelp_MouseLeave(sender As Object, e As EventArgs) Handles picHelp.MouseLeave
        picHelp.BackColor = Control.DefaultBackColor
    End Sub
End Class
