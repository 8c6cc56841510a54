''' <summary>
''' Checks for a newer release and shows its change history when one exists. The check fetches an
''' update text, reads the version from it and compares that with the running assembly's version. It
''' runs once when the form loads and again each time the check button is pressed. All captions come
''' from resources.
''' </summary>
Public Class frmUpdate


    Sub New()
        InitializeComponent()

        ' Captions are set after InitializeComponent so they replace the designer's text.
        Me.Text = My.Resources.ChecksoftwareUpdate
        Me.CheckBoxAutoCheck.Text = My.Resources.AutoCheck
        Me.LabelDays.Text = My.Resources.Days
        Me.LabelLastUpdate.Text = My.Resources.LastUpdateDate

        Me.btnCheck.Text = My.Resources.ChecksoftwareUpdate
        Me.ButtonOpenDownloadFolder.Text = My.Resources.Download1
        Me.btnClose.Text = My.Resources.CloseX

    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnCheck_Click(sender As Object, e As EventArgs) Handles btnCheck.Click
        Me.Cursor = Cursors.WaitCursor

        Dim strTosplit As String
        Dim s() As String

        TextBoxUpdteDetails.Clear()

        Try
            strTosplit = DownloadUpdateFileAsync()

            ' In Visual Basic an empty string also equals Nothing, so empty content takes this
            ' branch.
            If strTosplit = Nothing Then
                TextBoxUpdteDetails.Text = My.Resources.FailToGetUpdate
            Else

                s = Split(strTosplit, vbLf)

                ' The version is read from the line after the "<Version>" marker. If the marker is
                ' at index 3, s(4) is parsed.
                If My.Application.Info.Version < New Version(s(Array.FindIndex(s, Function(x) x = "<Version>") + 1)) Then

                    MsgBox(My.Resources.NewVersionAvailable)

                    Dim i, j As Integer

                    i = Array.FindIndex(s, Function(x) x = "<History>") + 1
                    j = Array.FindIndex(s, Function(x) x = "<History end>") - 1

                    For index = i To j

                        TextBoxUpdteDetails.Text += s(index) & vbCrLf

                    Next
                Else
                    TextBoxUpdteDetails.Text = My.Resources.NoUpdateAvailable
                End If
            End If

        Catch ex As Exception
            ' Any download, index or parse failure ends up here instead of escaping the handler.
            TextBoxUpdteDetails.Text = My.Resources.UpdateError
        End Try

        ' This runs after the Try block in every case, because the Catch absorbs all exceptions.
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub ButtonOpenDownloadFolder_Click(sender As Object, e As EventArgs) Handles ButtonOpenDownloadFolder.Click

        Try
            ' The empty Catch ignores any failure to open the folder.
            Process.Start(OEM.DownloadFolder)
        Catch
        End Try

    End Sub

    Private Sub frmUpdate_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Both arguments are Nothing because the handler does not use them.
        btnCheck_Click(Nothing, Nothing)
    End Sub
End Class
