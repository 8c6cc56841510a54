Namespace My
Partial Friend Class MyApplication

    Public Sub New()
        MyBase.New(Global.Microsoft.VisualBasic.ApplicationServices.AuthenticationMode.Windows)
        ' A second launch is handed to the running instance instead of starting another.
        Me.IsSingleInstance = True
        Me.EnableVisualStyles = False
        Me.SaveMySettingsOnExit = False
        ' Closing the login form does not end the program while another form stays open.
        Me.ShutdownStyle = Global.Microsoft.VisualBasic.ApplicationServices.ShutdownMode.AfterAllFormsClose
    End Sub

    Protected Overrides Sub OnCreateMainForm()
        Me.MainForm = My.Forms.frmLogin
    End Sub

    Private Sub MyApplication_Startup(ByVal sender As Object, ByVal e As Microsoft.VisualBasic.ApplicationServices.StartupEventArgs) Handles Me.Startup

        modDB.ReadDBType()
        My.Application.ChangeUICulture(My.Settings.Language)
        ' Any unlisted language falls back to column L1.
        Select Case My.Settings.Language
            Case "it"
                gstrLanguageCol = "L2"
            Case "es"
                gstrLanguageCol = "L3"
            Case "nl"
                gstrLanguageCol = "L4"
            Case "fr"
                gstrLanguageCol = "L5"
            Case "de"
                gstrLanguageCol = "L6"
            Case "cs"
                gstrLanguageCol = "L8"
            Case "pt"
                gstrLanguageCol = "L10"
            Case Else
                gstrLanguageCol = "L1"
        End Select


        subGetSettings()
    End Sub

End Class
End Namespace
