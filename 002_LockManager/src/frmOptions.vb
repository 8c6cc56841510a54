''' <summary>
''' Shows and saves the card sector setting kept in the OPTIONS table. Loading fills the options and
''' operators tables through the shared cmd and FillTable, then shows the CardSector row's Value1 in
''' nudCardSector. Saving writes the value to the cached row, to the database and to
''' g_byteCardSector. The help icon opens a per-language help file, falling back to a fixed one, and
''' turns aqua while the pointer is over it.
''' </summary>
Public Class frmOptions

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        subResourcesInitialization(Me, 0, Me.Name)
    End Sub

    Private Sub frmOptions_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        g_FormSettings(Me)
        cmd.CommandText = "SELECT * FROM OPTIONS"
        FillTable("OPTIONS")

        cmd.CommandText = "SELECT * FROM operators"
        FillTable("OPERATORS")

        ' First throws if no CardSector row exists, and the value must lie within the control's
        ' Minimum and Maximum.
        nudCardSector.Value = CInt(tblOptions.Select("Parameter = 'CardSector'").First()("Value1"))
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        tblOptions.Select("Parameter = 'CardSector'").First()("Value1") = nudCardSector.Value

        cmd.CommandText = "UPDATE OPTIONS set Value1 = " & nudCardSector.Value & " where Parameter = 'CardSector'"
        ExecuteQuery()

        ' Convert.ToByte rounds the decimal and throws above 255.
        g_byteCardSector = Convert.ToByte(nudCardSector.Value)
        MsgBox(My.Resources.msgSettingsSaved)
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Close()
    End Sub

    Private Sub picHelp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picHelp.Click
        Try
            'centralizovana pomos
            Dim helpFile As String = Application.StartupPath & "\Help\CALRENO" & My.Settings.Language & ".chm"
            ' For example, Language "de" gives Help\CALRENOde.chm under the startup folder.
            If System.IO.File.Exists(helpFile) Then
                Help.ShowHelp(Me, helpFile, HelpNavigator.Topic, "System.html")
            Else
                Help.ShowHelp(Me, Application.StartupPath & "\Help\PROAen.chm", HelpNavigator.Topic, "System.html")
            End If
        Catch ex As Exception
            MsgBox("Error in " & System.Reflection.MethodBase.GetCurrentMethod.Name & ", Exception: " & " ," & ex.Message)
        End Try
    End Sub

    Private Sub picHelp_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picHelp.MouseMove
        picHelp.BackColor = Color.Aqua
    End Sub

    Private Sub picHelp_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles picHelp.MouseLeave
        ' Undoes the hover colour set by MouseMove.
        picHelp.BackColor = Control.DefaultBackColor
    End Sub
End Class
