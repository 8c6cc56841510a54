' Backs up, compacts and restores the Access (.accdb) databases kept in the Database folder under
' the application directory, and opens the help page for these tasks. Backup copies every .accdb
' file into a dated subfolder of a folder the user picks. Compact runs the DAO engine on one
' chosen file, writes the result to a temporary file and then puts it in place of the original.
' Restore checks the chosen backup folder, lists its databases in frmRestoreDB and hands over to
' that form.
Imports System.IO

Public Class frmDatabase

    Public Sub New()
        InitializeComponent()
        ' Runs after InitializeComponent so the form's controls already exist when it is called.
        Call subResourcesInitialization(Me, 0, Me.Name)
    End Sub

    'Backup
    Private Sub btnBackup_Click(sender As Object, e As EventArgs) Handles btnBackup.Click
        Try
            Dim currPath, currBackupPath As String
            Dim formattedDate As String
            Dim MyFiles() As String
            ' Both paths end in a backslash, so a file name can be appended directly.
            currPath = My.Application.Info.DirectoryPath & "\Database\"
            currBackupPath = My.Application.Info.DirectoryPath & "\Database\Backup\"

            ' Creates the default backup folder so the folder dialog has a folder to open in.
            If Not Directory.Exists(currBackupPath) Then
                Directory.CreateDirectory(currBackupPath)
            End If

            ' The leading backslash makes this a subfolder name when it is appended to the chosen
            ' path. D2 pads the month and day, so month 3 becomes "03" and the folder names sort
            ' by date.
            formattedDate = "\" & "CALRENO MS" & " " & "Backup" & " " & Now.Year.ToString & "_" & Now.Month.ToString("D2") & "_" & Now.Day.ToString("D2")

            FolderBrowserDialog1.SelectedPath = currBackupPath
            FolderBrowserDialog1.Description = My.Resources.SelectDestinationFolder
            If FolderBrowserDialog1.ShowDialog = DialogResult.OK Then
                ' CreateDirectory does nothing if the folder exists, so a second backup on the
                ' same day reuses that folder. The overwrite flag in File.Copy then replaces the
                ' earlier copies.
                Directory.CreateDirectory(FolderBrowserDialog1.SelectedPath & formattedDate)
                currBackupPath = FolderBrowserDialog1.SelectedPath & formattedDate
                ' GetFiles searches only the top level, so the Backup subfolder's contents are not
                ' copied.
                MyFiles = Directory.GetFiles(currPath, "*.accdb")
                For Each FoundFile As String In MyFiles
                    File.Copy(FoundFile, Path.Combine(currBackupPath, Path.GetFileName(FoundFile)), True)
                Next
                MsgBox(My.Resources.msgBackupCreated)
            Else
                'do nothing
            End If
        Catch ex As Exception
            ' GetCurrentMethod.Name puts this handler's name in the message.
            MsgBox("Error in " & System.Reflection.MethodInfo.GetCurrentMethod.Name & ", Exception:  ," & ex.Message)
        End Try
    End Sub

    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    'Compact DB
    Private Sub btnCompact_Click(sender As Object, e As EventArgs) Handles btnCompact.Click
        Dim newDb As New Microsoft.Office.Interop.Access.Dao.DBEngine
        Dim sourceFile As String
        Dim destFile As String
        OpenFileDialog1.InitialDirectory = My.Application.Info.DirectoryPath & "\Database"
        OpenFileDialog1.Filter = "Access files (*.accdb)|*.accdb"

        Try
            OpenFileDialog1.Title = My.Resources.SelectSourceFile
            OpenFileDialog1.FileName = ""
            If OpenFileDialog1.ShowDialog = System.Windows.Forms.DialogResult.OK Then
                ' SafeFileName holds only the file name, so the path is rebuilt under the Database
                ' folder whatever folder the dialog showed.
                sourceFile = OpenFileDialog1.SafeFileName
                sourceFile = My.Application.Info.DirectoryPath & "\Database\" & sourceFile
            Else
                Return
            End If

            OpenFileDialog1.Title = My.Resources.SelectDestinationFile
            If OpenFileDialog1.ShowDialog = System.Windows.Forms.DialogResult.OK Then
                destFile = OpenFileDialog1.SafeFileName
                ' The compacted output goes to a separate ".temp" file, so the source stays open
                ' for reading while it is compacted.
                destFile = My.Application.Info.DirectoryPath & "\Database\" & destFile & ".temp"
            Else
                Return
            End If

            ' The password is passed in the DAO connect string so the engine can open the
            ' database.
            newDb.CompactDatabase(sourceFile, destFile, , , ";" & "pwd=" & "YOUR_DB_PASSWORD")
            ' Deletes the original, copies the compacted file to its name and then removes the
            ' temporary file, leaving one compacted database under the original name.
            File.Delete(sourceFile)
            File.Copy(destFile, sourceFile)
            File.Delete(destFile)

            MsgBox(My.Resources.msgCompactDB)
        Catch ex As Exception
            MsgBox("Error in " & System.Reflection.MethodInfo.GetCurrentMethod.Name & ", Exception:  ," & ex.Message)
        End Try

    End Sub

    'HELP
    Private Sub btnHelp1_Click(sender As Object, e As EventArgs) Handles btnHelp1.Click
        Try
            ' The language setting selects the help file, for example "en" gives CALRENOen.chm. If
            ' that file is missing, the English file is used.
            Dim helpPath As String = Application.StartupPath + "\Help\CALRENO" + My.Settings.Language + ".chm"
            If File.Exists(helpPath) Then
                Help.ShowHelp(Me, helpPath, HelpNavigator.Topic, "Database.html")
            Else
                Help.ShowHelp(Me, Application.StartupPath & "\Help\CALRENO" & "en" & ".chm", HelpNavigator.Topic, "Database.html")
            End If
        Catch ex As Exception
            MsgBox("Error in " & System.Reflection.MethodInfo.GetCurrentMethod.Name & ", Exception:  ," & ex.Message)
        End Try
    End Sub

    'Restore
    Private Sub btnRestore_Click(sender As Object, e As EventArgs) Handles btnRestoreDB.Click
        Try
            Dim currPath, currBackupPath As String
            currPath = My.Application.Info.DirectoryPath & "\Database\"
            currBackupPath = My.Application.Info.DirectoryPath & "\Database\Backup\"

            FolderBrowserDialog1.SelectedPath = currBackupPath
            FolderBrowserDialog1.Description = My.Resources.SelectDatabaseLocationFolder
            If FolderBrowserDialog1.ShowDialog = DialogResult.OK Then
                currBackupPath = FolderBrowserDialog1.SelectedPath & "\"
                ' GetFullPath normalises both paths, so choosing the live Database folder in any
                ' spelling is caught and refused.
                If Path.GetFullPath(currBackupPath) = Path.GetFullPath(currPath) Then
                    MsgBox(My.Resources.msgDefaultDBLocation)
                ElseIf Directory.GetFiles(currBackupPath, "*.accdb").Length = 0 Then
                    MsgBox(My.Resources.msgNoDBFiles)
                Else
                    ' Clears rows left from an earlier use of the form before the new list is
                    ' built.
                    frmRestoreDB.dgvRestore.Rows.Clear()
                    Dim fileName As String
                    Dim MyFiles() As String
                    MyFiles = Directory.GetFiles(currBackupPath, "*.accdb")
                    For Each FoundFile As String In MyFiles
                        fileName = Path.GetFileNameWithoutExtension(FoundFile)
                        frmRestoreDB.dgvRestore.Rows.Add(fileName)
                    Next
                    ' The label passes the chosen folder to frmRestoreDB, which only receives file
                    ' names without their extension.
                    frmRestoreDB.lblDBLocation.Text = currBackupPath
                    frmRestoreDB.ShowDialog()
                End If
            Else
                'do nothing
            End If
        Catch ex As Exception
            MsgBox("Error in " & System.Reflection.MethodInfo.GetCurrentMethod.Name & ", Exception:  ," & ex.Message)
        End Try
    End Sub

End Class
