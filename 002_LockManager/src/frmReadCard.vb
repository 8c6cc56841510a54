''' <summary>
''' Fills lblCardInfo when the form loads with what the desktop reader reports. It checks that a
''' reader is attached, reads the card, accepts only MIFARE Classic 1K or 4K results, then looks the
''' ID up in the CARD table and adds the blacklist status. The lookup uses the shared cmd,
''' FillTable("TEMP") and tblTEMP.
''' </summary>
Public Class frmReadCard
    ''' <summary>
    ''' Called after InitializeComponent so the form's controls already exist when it runs.
    ''' </summary>
    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        subResourcesInitialization(Me, 0, Me.Name)
    End Sub

    ''' <summary>
    ''' Reads the card on the desktop reader and shows its ID and its CARD row, or why it cannot.
    ''' </summary>
    Private Sub frmReadCard_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' When both reader types report 255, the form is treated as having no reader.
            If USBReader.AttachedDevice = 255 AndAlso PROX_USB_X_Reader.AttachedDevice = 255 Then
                lblCardInfo.Text = My.Resources.DesktopReaderNotConnected
                Exit Sub
            End If
            Dim result As DesktopReader.ConstantsUSB.ReadIDResault = DesktopReadersDispatcher.GetCardID()
            If result.ErrorCode = DesktopReader.ConstantsUSB.ErrorCodes.NoCard Then
                lblCardInfo.Text = My.Resources.lblNoCardPresent
                Exit Sub
            End If
            ' Only ErrorCode 255 counts as a good read here.
            If result.ErrorCode <> 255 OrElse (result.MifareType <> DesktopReader.ConstantsUSB.MifareTypes.MifareClassic1K AndAlso
                result.MifareType <> DesktopReader.ConstantsUSB.MifareTypes.MifareClassic4K) Then
                lblCardInfo.Text = My.Resources.CannotReadCard
                Exit Sub
            End If
            ' The ID is the first four bytes of ID when UIDLength is 32, otherwise of
            ' IDConverted7to4. For example, bytes 01 00 00 00 give 1 on a little-endian machine.
            Dim cardID As UInteger = If(result.UIDLength = 32, BitConverter.ToUInt32(result.ID, 0), BitConverter.ToUInt32(result.IDConverted7to4, 0))
            Dim info As String = My.Resources.lblCardID & ": " & cardID.ToString
            ' cmd is shared, so parameters are cleared before and after the query to stop them
            ' leaking into other queries.
            cmd.Parameters.Clear()
            ' The ? is positional, so the parameter name is not used for matching. The left joins
            ' keep the card row even when it has no type or owner.
            cmd.CommandText = "select CARDTYPE." & gstrLanguageCol & " as TYPENAME, USERS.NAME as OWNER, CARD.issuedate, CARD.validfrom, CARD.validto " &
                "from ((CARD left join CARDTYPE on CARD.type = CARDTYPE.CARDID) left join USERS on CARD.[USER] = USERS.REDBR) where CARD.cardID = ?"
            cmd.Parameters.AddWithValue("@cardID", cardID)
            FillTable("TEMP")
            cmd.Parameters.Clear()
            ' No row means the card is not registered, so only its ID is shown.
            If tblTEMP.Rows.Count = 0 Then
                lblCardInfo.Text = info & vbCrLf & My.Resources.msgNotCALRENO
                Exit Sub
            End If
            With tblTEMP.Rows(0)
                info &= vbCrLf & My.Resources.lblType1 & ": " & .Item("TYPENAME").ToString &
                    vbCrLf & My.Resources.lblCardOwner & ": " & .Item("OWNER").ToString &
                    vbCrLf & My.Resources.lblIssueDate & ": " & .Item("issuedate").ToString &
                    vbCrLf & My.Resources.lblValidity & ": " & .Item("validfrom").ToString & " - " & .Item("validto").ToString
            End With
            lblCardInfo.Text = info & vbCrLf & If(CheckIfBlacklisted(cardID), My.Resources.msgCardBlacklisted, My.Resources.msgNotBlacklisted)
        Catch ex As Exception
            MsgBox(System.Reflection.MethodInfo.GetCurrentMethod.Name & ", Exception: ," & ex.Message)
        End Try
    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        Close()
    End Sub

End Class
