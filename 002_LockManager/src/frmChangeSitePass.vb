''' <summary>
''' Form that lets the operator replace or roll back the site access password and the encrypted key
''' stored with it in the system settings table tblSistem. Creating a new password needs two
''' confirmations and the operator password, and copies the current AccessPass and HEPass values
''' into their Old rows before writing new ones. Reverting swaps the current and Old rows instead.
''' Both paths save tblSistem through gaccdaSistem and then restart the application.
''' </summary>
Public Class frmChangeSitePass
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        subResourcesInitialization(Me, 0, Name)
    End Sub

    ''' <summary>
    ''' Both prompts use Button2 as the default, so pressing Enter answers No and nothing changes.
    ''' </summary>
    Private Sub btnCreatePassB_Click(sender As Object, e As EventArgs) Handles btnCreatePass.Click
        Dim p As String
        Dim pp As String
        If MessageBox.Show(My.Resources.Resources.msgChangeAccessPass, 
            frmMain.tsbChangePass.Text,
            MessageBoxButtons.YesNo,
            MessageBoxIcon.Exclamation,
            MessageBoxDefaultButton.Button2) = DialogResult.Yes Then
            If MessageBox.Show(My.Resources.Resources.msgChangeAccessPass1, 
                    frmMain.tsbChangePass.Text,
                    MessageBoxButtons.YesNo,
                    MessageBoxIcon.Exclamation,
                    MessageBoxDefaultButton.Button2) = DialogResult.Yes Then
                Dim input = InputBox(My.Resources.Resources.msgChangeAccessPass1 &
                        vbNewLine & vbNewLine & vbNewLine & vbNewLine &
                        My.Resources.Resources.msgEnterOperPass, 
                        frmMain.tsbChangePass.Text)
                ' The typed text must match strPassword, the operator password already held in
                ' memory.
                If input = strPassword Then
                    ' The current values are kept in the Old rows so that btnRevert can swap them
                    ' back later.
                    p = tblSistem.Select("Parameter = 'AccessPass'").First.Item("Value1")
                    Dim newP As stPassword
                    newP = fnGeneratePass()
                    tblSistem.Select("Parameter = 'AccessPass'").First.Item("Value1") = newP.strPass
                    tblSistem.Select("Parameter = 'AccessPassOld'").First.Item("Value1") = p
                    pp = tblSistem.Select("Parameter = 'HEPass'").First.Item("Value1")
                    tblSistem.Select("Parameter = 'HEPassOld'").First.Item("Value1") = pp
                    ' A new random 16-byte GUID becomes the key HEP. It is encrypted with kluc and
                    ' stored as text in HEPass. The 16-byte array allocated next is replaced by
                    ' the array fnEncrypt returns.
                    HEP = System.Guid.NewGuid().ToByteArray()
                    Dim bytesEncypted As Byte() = New Byte(15) {}
                    bytesEncypted = fnEncrypt(HEP, kluc)
                    pp = fnArrayToString(bytesEncypted)
                    tblSistem.Select("Parameter = 'HEPass'").First.Item("Value1") = pp
                    MsgBox(My.Resources.Resources.msgPassChanged)
                    ' The table is saved before Restart, and End then stops this instance so no
                    ' further code runs.
                    gaccdaSistem.Update(tblSistem)
                    System.Windows.Forms.Application.Restart()
                    End
                Else
                    MsgBox(My.Resources.Resources.msgWrongPass)
                End If
            End If
        End If
    End Sub

    Private Sub btnRevertB_Click(sender As Object, e As EventArgs) Handles btnRevert.Click
        Dim input = InputBox(My.Resources.Resources.msgEnterOperPass, "Password verification")
        If input = strPassword Then
            Dim pOld As String
            Dim pNew As String
            Dim AHEPOld As String
            Dim AHEP As String
            ' All four values are read before any write, so the swap does not overwrite a value it
            ' still needs.
            pOld = tblSistem.Select("Parameter = 'AccessPassOld'").First.Item("Value1")
            pNew = tblSistem.Select("Parameter = 'AccessPass'").First.Item("Value1")
            AHEPOld = tblSistem.Select("Parameter = 'HEPassOld'").First.Item("Value1")
            AHEP = tblSistem.Select("Parameter = 'HEPass'").First.Item("Value1")
            tblSistem.Select("Parameter = 'AccessPassOld'").First.Item("Value1") = pNew
            tblSistem.Select("Parameter = 'AccessPass'").First.Item("Value1") = pOld
            tblSistem.Select("Parameter = 'HEPassOLD'").First.Item("Value1") = AHEP
            tblSistem.Select("Parameter = 'HEPass'").First.Item("Value1") = AHEPOld

            MsgBox(My.Resources.Resources.msgPassReverted)
            gaccdaSistem.Update(tblSistem)
            System.Windows.Forms.Application.Restart()
            End

        Else
            MsgBox(My.Resources.Resources.msgWrongPass)
        End If
    End Sub

    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        Close()
    End Sub

    Private Sub btnHelp1_Click(sender As Object, e As EventArgs) Handles btnHelp1.Click
        Try
            ' The help file name includes the language setting, so "de" gives CALRENOde.chm. If
            ' that file is missing, the English PROAen.chm is used, and any help error is ignored.
            Dim path As String = Application.StartupPath + "\Help\" + "CALRENO" + My.Settings.Language + ".chm"
            If IO.File.Exists(path) Then
                Help.ShowHelp(Me, path, HelpNavigator.Topic, "password.html")
            Else
                Help.ShowHelp(Me, Application.StartupPath & "\Help\PROAen.chm", HelpNavigator.Topic, "password.html")
            End If
        Catch ex As Exception
        End Try
    End Sub
End Class
