''' <summary>
''' Shows an about dialog with the logo, application version and OEM company details, and frees the
''' logo image when the form closes.
''' </summary>
Public Class frmAbout
    Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

        Dim strVersion As String
        subResourcesInitialization(Me, 0, Me.Name)
        strVersion = My.Application.Info.Version.ToString
        ' Image.FromFile keeps the file open until the image is disposed, which FormClosed does.
        Me.PictureBox1.Image = System.Drawing.Image.FromFile(My.Application.Info.DirectoryPath & "/AppLogo.jpg")
        Me.lblAppInfo.Text = OEM.SoftwareName & " " & My.Application.Info.Version.ToString
        Me.lblCompany.Text = OEM.Company
        Me.lblWeb.Text = OEM.CompanyWeb
    End Sub

    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub frmAbout_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Dim img As System.Drawing.Image = Me.PictureBox1.Image
        ' Detaching the image first keeps the picture box from drawing a disposed image.
        Me.PictureBox1.Image = Nothing
        If img IsNot Nothing Then img.Dispose()
    End Sub

    Private Sub lblWeb_Click(sender As Object, e As EventArgs) Handles lblWeb.Click
        Try
            Dim LinkToGo As String
            LinkToGo = OEM.CompanyWeb
            ' Any failure to open the address is swallowed, so the click then does nothing.
            Process.Start(LinkToGo)
        Catch ex As Exception

        End Try
    End Sub
End Class
