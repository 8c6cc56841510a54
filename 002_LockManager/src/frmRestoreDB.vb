' Restores selected Access database files from the folder shown in lblDBLocation into the
' application's Database folder. Grid headers are localized by column index, and the cbAll
' checkbox toggles a cell in every row. On OK, each checked row's existing database is first
' copied into a backup folder for the current day, then overwritten with the chosen file. If no
' row is checked, a message is shown and the form stays open.
Imports System.IO

Public Class frmRestoreDB


    Sub New()
        InitializeComponent()

        subResourcesInitialization(Me, 0, Me.Name)

        '. TBL Translator Ver(A3)

        subTekstVo_dgv()

    End Sub

    Private Sub subTekstVo_dgv()
        On Error Resume Next

        Dim LIntCount As Integer

        'TBL Translator Ver(A3)

        For LIntCount = 0 To dgvRestore.Columns.Count() - 1

            '6.2.17 datum:24.08.2017 vreme :13:02 opis: Promeni nesto vo imena na resursi dosta imaa da dupliram za da mozhe so LIntCount da go otceham toj string..
            dgvRestore.Columns(LIntCount).HeaderText = My.Resources.ResourceManager.GetString($"frmRestoreDB_dgvRestoreCol{LIntCount.ToString()}")

        Next LIntCount

    End Sub

    Private Sub btnOk_Click(sender As Object, e As EventArgs) Handles btnOk.Click
        Dim seedDir As String
        Dim destDir As String
        Dim backupDir As String
        Dim noSelection As Boolean = True
        seedDir = My.Application.Info.DirectoryPath & "\Database\"
        destDir = lblDBLocation.Text
        'Proveri dali ova postoi

        backupDir = seedDir & "\Backup\System created backup\" & Now.Year.ToString + "_" + Now.Month.ToString + "_" + Now.Day.ToString

        ' The Readme is written only when the folder for the day is first created. Later restores
        ' on the same day reuse that folder.
        If Not Directory.Exists(backupDir) Then
            Directory.CreateDirectory(seedDir & "\Backup\System created backup\" & Now.Year.ToString + "_" + Now.Month.ToString + "_" + Now.Day.ToString)
            Using sw As StreamWriter = File.CreateText(seedDir & "\Backup\System created backup\" & "Readme.txt")
                sw.WriteLine("This folder is automatically created by the software, it keeps backup of every database file, prior to it's restoration")
            End Using
        End If

        For Each row As DataGridViewRow In dgvRestore.Rows
            ' CBool of an empty cell gives False, so rows that were never ticked are skipped.
            If CBool(row.Cells("colSelect").Value) Then
                noSelection = False
                ' Only the file-name part of colName is used for the target. The source path at
                ' the copy below appends the full colName value to destDir.
                Dim strSiteName As String = Path.GetFileName(row.Cells("colName").Value.ToString)
                'do imeto na postoecki datoteki treba da dodademe AccessAccdb.FileExtensionToSearchFor za da go kopirame backup-oto
                If File.Exists(seedDir & strSiteName & ".accdb") Then
                    ' The current database is backed up before it is overwritten. A second restore
                    ' of the same file on the same day replaces that backup.
                    FileCopy(seedDir & strSiteName & ".accdb", seedDir & "Backup\System created backup\" &
                             Now.Year.ToString + "_" + Now.Month.ToString + "_" + Now.Day.ToString & "\" & strSiteName & ".accdb")
                End If
                FileCopy(destDir & row.Cells("colName").Value.ToString & ".accdb", seedDir & strSiteName & ".accdb")

            End If
        Next

        ' The form closes only after at least one file has been copied.
        If noSelection Then
            MsgBox(My.Resources.msgNoDBSelected, vbOKOnly)
        Else
            MsgBox(My.Resources.msgFilesRestored, vbOKOnly)
            Close()
        End If
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub cbAll_CheckedChanged(sender As Object, e As EventArgs) Handles cbAll.CheckedChanged
        For Each row As DataGridViewRow In dgvRestore.Rows
            If cbAll.Checked Then
                ' Sets the cell at index 1 in every row to match cbAll.
                row.Cells(1).Value = True
            Else
                row.Cells(1).Value = False
            End If
        Next
    End Sub
End Class
