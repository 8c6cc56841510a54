''' <summary>
''' Shows firmware warning text for a product code and, on closing, stores the checkbox state as
''' that product's show-warning setting, then saves settings.
''' </summary>
Public Class frmFirmwareWarning
    Private Product As Byte
    Public Sub New(_Product As Byte)
        Me.InitializeComponent()
        ButtonClose.Text = My.Resources.CloseX
        CheckBoxShowWarning.Text = My.Resources.ShowWarning
        Product = _Product
        ' Codes 0, 102 and 104 all get the same text; any other code leaves the details box as the
        ' designer set it.
        Select Case Product
            Case 0
                TextBoxDetails.Text = "AL-500" + vbNewLine + vbNewLine + My.Resources.FWWarning104_1 + vbNewLine + My.Resources.FWWarning104_2 + vbNewLine + My.Resources.FWWarning104_3
            Case 102
                TextBoxDetails.Text = "AL-500" + vbNewLine + vbNewLine + My.Resources.FWWarning104_1 + vbNewLine + My.Resources.FWWarning104_2 + vbNewLine + My.Resources.FWWarning104_3
            Case 104
                TextBoxDetails.Text = "AL-500" + vbNewLine + vbNewLine + My.Resources.FWWarning104_1 + vbNewLine + My.Resources.FWWarning104_2 + vbNewLine + My.Resources.FWWarning104_3
        End Select
        ' Code 0 hides the checkbox, and the Closing handler stores nothing for 0.
        CheckBoxShowWarning.Visible = (Product <> 0)
    End Sub

    Private Sub frmFirmwareWarning_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Select Case Product
            Case 102
                My.Settings.ShowFWWarning_102 = CheckBoxShowWarning.Checked
            Case 104
                My.Settings.ShowFWWarning_104 = CheckBoxShowWarning.Checked
        End Select
        ' Settings are saved on every close, even for codes that changed none.
        subSaveSettings()
    End Sub
End Class
