' Lists the site archives in the shared sync folder next to the local database copies, and lets
' the user copy one into the local Database folder. On load, two file watchers are pointed at both
' folders and the grid is filled through subRefresh; only then are the watchers switched on, so
' any later create, change, delete or rename in either folder rebuilds the grid. A click in the
' action column backs up the existing local database, extracts the matching entry from the
' password-protected archive, and reloads the site when it is the one currently open. The grid's
' first column holds the site name that links an archive to its local file.
Imports Ionic.Zip

Public Class frmDownload
    Private DownloadText As String = My.Resources.Download1
    Private RepositoryDate As String = My.Resources.RepositoryDate
    Private DatabaseUpdatedText As String = My.Resources.DatabaseUpdatedText
    Private AddText As String = My.Resources.btnAdd
    Private DBWillBeReplacedWarning As String = My.Resources.DBWillBeReplacedWarning
    ''' <summary>
    ''' Local databases live in a Database subfolder next to the executable, and backups go into a
    ''' folder inside it.
    ''' </summary>
    Private LocalDBPath As String = My.Application.Info.DirectoryPath & "\Database"
    Private RepositoryBackupFolder As String = LocalDBPath & "\RepositoryBackup"
    Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.Text = DownloadText
        colSite.HeaderText = My.Resources.tslSite
        colUploadDate.HeaderText = My.Resources.RepositoryDate
        colLocalDate.HeaderText = My.Resources.LocalDBDate

        btnOpenLocalFolder.Text = My.Resources.OpenLocalDBFolder
        btnOpenRepositoryFolder.Text = My.Resources.OpenRepositoryFolder
        btnClose.Text = My.Resources.cboClose
    End Sub

    ''' <summary>
    ''' The paths are set and the grid is filled before EnableRaisingEvents is turned on, so no
    ''' watcher event can start a refresh until this first one has run.
    ''' </summary>
    Private Sub frmUpdate_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        fswRepositary.Path = SyncOptions.Folder
        fswLocal.Path = LocalDBPath
        subRefresh()
        fswLocal.EnableRaisingEvents = True
        fswRepositary.EnableRaisingEvents = True
    End Sub

    ''' <summary>
    ''' Rebuilds the grid from scratch with one row for each .zip file in the top level of the sync
    ''' folder. Each row holds the archive write time, the local database write time when that file
    ''' exists, and the action text. On an error a message box is shown, and the grid keeps whatever
    ''' rows were added before the error.
    ''' </summary>
    Public Sub subRefresh()
        Me.Cursor = Cursors.WaitCursor
        dgvSites.Rows.Clear()
        Try
            Dim f As String() = System.IO.Directory.GetFiles(SyncOptions.Folder, "*.zip", System.IO.SearchOption.TopDirectoryOnly)

            If f.Count > 0 Then
                For i As Integer = 0 To f.Count - 1
                    ' Keeps only the part after the last separator and then drops the last four
                    ' characters, the ".zip" extension, so "C:\Sync\North.zip" becomes "North".
                    Dim arrFullPath As String() = Split(f(i), IO.Path.DirectorySeparatorChar)
                    f(i) = arrFullPath.Last
                    f(i) = Strings.Left(f(i), f(i).Length - 4)
                Next
                ' Sorting is done on the bare names, so rows appear in site-name order.
                Array.Sort(f)
                For i As Integer = 0 To f.Count - 1
                    ' The full path is rebuilt from the bare name because the array no longer
                    ' holds paths.
                    Dim LastWriteTime As DateTime = IO.File.GetLastWriteTime(SyncOptions.Folder & "\" & f(i) & ".zip")
                    Dim sLastWriteTime As String = Format(LastWriteTime, "yyyy/MM/dd HH:mm:ss")
                    Dim sLocalDBWriteTime As String = ""
                    ' The action starts as the Add text and changes to the Download text only when
                    ' a .accdb file of the same name exists locally. The click handler later
                    ' compares this cell text to decide whether to ask for confirmation and make a
                    ' backup.
                    Dim sAction As String = AddText
                    Dim sLocalDBPath As String = LocalDBPath & "\" & f(i) & ".accdb"
                    If System.IO.File.Exists(sLocalDBPath) Then
                        Dim LocalDBWriteTime As DateTime = IO.File.GetLastWriteTime(sLocalDBPath)
                        sLocalDBWriteTime = Format(LocalDBWriteTime, "yyyy/MM/dd HH:mm:ss")
                        sAction = DownloadText
                    End If

                    dgvSites.Rows.Add(f(i), sLastWriteTime, sLocalDBWriteTime, sAction)
                Next
            End If
        Catch ex As Exception
            MsgBox("Error in " & System.Reflection.MethodInfo.GetCurrentMethod.Name & ", Exception: " & ex.Message)
        End Try
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub dgvSites_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvSites.CellClick
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Only clicks on data rows in the action column go on; header clicks have a row index
            ' of -1.
            If e.ColumnIndex <> colUpdate.Index OrElse e.RowIndex < 0 Then
                Me.Cursor = Cursors.Default : Exit Sub
            End If
            Dim siteName As String = dgvSites.Item(0, e.RowIndex).Value.ToString
            Dim siteDBFileName As String = dgvSites.Item(0, e.RowIndex).Value.ToString & ".accdb"
            'first backup current db file
            If Not IO.Directory.Exists(RepositoryBackupFolder) Then
                IO.Directory.CreateDirectory(RepositoryBackupFolder & "\")
            End If
            ' The choice depends on the cell's text, so it must exactly match the DownloadText
            ' written by subRefresh.
            Dim sAction As String = dgvSites.Item(e.ColumnIndex, e.RowIndex).Value.ToString
            If sAction = DownloadText Then
                If MsgBox(DBWillBeReplacedWarning, MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then
                    Me.Cursor = Cursors.Default : Exit Sub
                End If

                If IO.File.Exists(LocalDBPath & "\" & siteDBFileName) Then
                    ' The backup name adds a timestamp that uses dots instead of slashes and
                    ' colons, which Windows does not allow in file names, so repeated downloads
                    ' never overwrite older backups.
                    IO.File.Copy(LocalDBPath & "\" & siteDBFileName, RepositoryBackupFolder & "\" & siteName & " " & Format(Now(), "yyyy.MM.dd HH.mm.ss") & ".accdb")
                End If

            Else 'add new

            End If
            ' The archive is found by site name in the sync folder, and its password comes from
            ' the sync options.
            Using zip1 As ZipFile = ZipFile.Read(SyncOptions.Folder & "\" & dgvSites.Item(0, e.RowIndex).Value.ToString & ".zip")
                zip1.Password = SyncOptions.ZIPPassword
                ' Only the entry named after the selected site's database is extracted into the
                ' local folder, and an existing file with that name is replaced without asking.
                For Each entry As ZipEntry In zip1
                    If String.Equals(entry.FileName, siteDBFileName, StringComparison.OrdinalIgnoreCase) Then
                        entry.ExtractWithPassword(LocalDBPath, ExtractExistingFileAction.OverwriteSilently, SyncOptions.ZIPPassword)
                    End If
                Next
            End Using
            ' The site is reloaded only when the downloaded site is the one currently open, so the
            ' program works with the replaced file.
            If siteName = g_SiteName Then
                subLoadSite(siteName)
            End If
            MsgBox(DatabaseUpdatedText, MsgBoxStyle.OkOnly)
        Catch ex As Exception
            MsgBox("Error in " & System.Reflection.MethodInfo.GetCurrentMethod.Name & ", Exception:  ," & ex.Message)
        End Try
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub btnOpenRepositoryFolder_Click(sender As Object, e As EventArgs) Handles btnOpenRepositoryFolder.Click
        Try
            Process.Start("explorer.exe", SyncOptions.Folder)
        Catch ex As Exception
            MsgBox("Error in " & System.Reflection.MethodInfo.GetCurrentMethod.Name & ", Exception:  ," & ex.Message)
        End Try
    End Sub

    Private Sub btnOpenLocalFolder_Click(sender As Object, e As EventArgs) Handles btnOpenLocalFolder.Click
        Try
            Process.Start("explorer.exe", LocalDBPath)
        Catch ex As Exception
            MsgBox("Error in " & System.Reflection.MethodInfo.GetCurrentMethod.Name & ", Exception:  ," & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' One handler covers create, change and delete events in both folders, and each event causes a
    ''' full refresh, so a single file copy may rebuild the grid several times.
    ''' </summary>
    Private Sub fswRepositary_Changed(sender As Object, e As IO.FileSystemEventArgs) Handles fswLocal.Deleted, fswRepositary.Created,
     fswLocal.Created, fswRepositary.Deleted, fswLocal.Changed, fswRepositary.Changed
        subRefresh()
    End Sub

    Private Sub fswRepositary_Renamed(sender As Object, e As IO.RenamedEventArgs) Handles fswLocal.Renamed, fswRepositary.Renamed
        subRefresh()
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub picHelp_Click(sender As Object, e As EventArgs) Handles picHelp.Click
        Try
            ' The help file name is built from the language setting; when that file is missing,
            ' the fixed PROAen.chm file is opened at the same topic instead.
            Dim HelpFile As String = Application.StartupPath & "\Help\CALRENO" & My.Settings.Language & ".chm"
            If System.IO.File.Exists(HelpFile) Then
                Help.ShowHelp(Me, HelpFile, HelpNavigator.Topic, "downloadsitefromrepository.html")
            Else
                Help.ShowHelp(Me, Application.StartupPath & "\Help\PROAen.chm", HelpNavigator.Topic, "downloadsitefromrepository.html")
            End If
        Catch ex As Exception
            MsgBox("Error in " & System.Reflection.MethodInfo.GetCurrentMethod.Name & ", Exception:  ," & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Highlights the help icon while the mouse is over it; MouseLeave puts back the default color.
    ''' </summary>
    Private Sub picHelp_MouseMove(sender As Object, e As MouseEventArgs) Handles picHelp.MouseMove
        picHelp.BackColor = Color.Aqua
    End Sub

    Private Sub picHelp_MouseLeave(sender As Object, e As EventArgs) Handles picHelp.MouseLeave
        picHelp.BackColor = Control.DefaultBackColor
    End Sub
End Class
