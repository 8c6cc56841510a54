' Sets up the application as a single instance using Windows authentication, with the login form
' as its main form. Startup creates the two reader objects and reads the database type. It then
' applies the saved UI language, maps that language to a text column name, reads OEM data, loads
' the resource texts and reads the settings.
Namespace My
Partial Friend Class MyApplication

    Public Sub New()
        MyBase.New(Global.Microsoft.VisualBasic.ApplicationServices.AuthenticationMode.Windows)
        Me.IsSingleInstance = True
        Me.EnableVisualStyles = False
        Me.SaveMySettingsOnExit = False
        ' The application keeps running while any form is open, so the login form can close once
        ' another form has opened.
        Me.ShutdownStyle = Global.Microsoft.VisualBasic.ApplicationServices.ShutdownMode.AfterAllFormsClose
    End Sub

    Protected Overrides Sub OnCreateMainForm()
        Me.MainForm = My.Forms.frmLogin
    End Sub

    Private Sub MyApplication_Startup(ByVal sender As Object, ByVal e As Microsoft.VisualBasic.ApplicationServices.StartupEventArgs) Handles Me.Startup

        USBReader = New DesktopReader.Reader
        PROX_USB_X_Reader = New PROX_USB_X
        modDB.ReadDBType()
        My.Application.ChangeUICulture(My.Settings.Language)
        ' For example, "fr" gives "L5". Any language not listed, English included, falls back to
        ' "L1".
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
        ReadOEM()
        ' Runs after ChangeUICulture so that resource lookups return texts in the chosen language.
        subLoadTexts()

        subGetSettings()
    End Sub

    ''' <summary>
    ''' Texts the code reads from variables: the automatic actions by their codes (resources
    ''' AutomaticActions&lt;code&gt;) and the weekday names.
    ''' </summary>
    Friend Shared Sub subLoadTexts()
        ' Clearing first lets this method run again without adding the same codes twice.
        dicAutomaticActions.Clear()
        For Each code As Byte In New Byte() {0, 166, 168, 170, 175, 200, 204, 207}
            dicAutomaticActions.Add(code, My.Resources.ResourceManager.GetString("AutomaticActions" & code, My.Resources.Culture))
        Next
        strMonday = My.Resources.cbMonday
        strTuesday = My.Resources.cbTuesday
        strWednesday = My.Resources.cbWednesday
        strThursday = My.Resources.cbThursday
        strFriday = My.Resources.cbFriday
        strSaturday = My.Resources.cbSaturday
        strSunday = My.Resources.cbSunday
    End Sub

End Class
End Namespace
