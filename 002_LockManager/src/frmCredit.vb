''' <summary>
''' Lets an operator add credit to or remove credit from a user's card balance by rewriting an
''' encrypted block on a MIFARE Classic card through a desktop USB reader, then recording the change
''' in the database. Changes to the amount box and to the add option go through
''' txtAmount_TextChanged, which splits the amount into the two form-level fields that btnSave_Click
''' later logs. Saving checks for a reader, verifies that the presented card matches the selected
''' user's stored card ID, and works out the new balance from the displayed initial value. It writes
''' that balance to the card, and only then inserts the CREDIT row and updates the USERS balance.
''' </summary>
Public Class frmCredit

    ''' <summary>
    ''' Amount to remove, logged in the Dolzi column; stays 0 when adding.
    ''' </summary>
    Private intDolzi As Integer = 0
    ''' <summary>
    ''' Amount to add, logged in the Pobaruva column; stays 0 when removing.
    ''' </summary>
    Private intPobaruva As Integer = 0
    Sub New()

        ' This call is required by the designer.
        InitializeComponent()
        subResourcesInitialization(Me, 0, Me.Name)
    End Sub

    Private Sub frmCredit_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        g_FormSettings(Me)
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Try

            ' Saving is blocked only when neither reader type reports an attached device; either
            ' reader alone is enough.
            If USBReader.AttachedDevice = 255 And PROX_USB_X_Reader.AttachedDevice = 255 Then
                MsgBox(My.Resources.DesktopReaderNotConnected, , vbNullString)
                Exit Sub
            End If

            btnSave.Enabled = False

            Dim bCardSector As Byte = tblOptions.Select("Parameter = 'CardSector'").First.Item("Value1")
            Dim ReadID = GetCardID()

            ' Any error code other than 255 counts as a failure, and the code is used to look up a
            ' localized message.
            If ReadID.ErrorCode <> 255 Then
                MsgBox(My.Resources.ResourceManager.GetString("USBError" & ReadID.ErrorCode.ToString), , Nothing)
                btnSave.Enabled = True
                Exit Sub
            End If

            ' Only MifareType values 8 and 24 are accepted; any other type is shown by its enum
            ' name.
            If ReadID.MifareType <> 8 And ReadID.MifareType <> 24 Then
                MsgBox(My.Resources.CardTypeWrong + vbCrLf + [Enum].GetName(GetType(ConstantsUSB.MifareTypes), ReadID.MifareType), , Nothing)
                btnSave.Enabled = True
                Exit Sub

            End If

            ' With a UIDLength of 32 the first four bytes of the raw ID form the number; otherwise
            ' the 7-to-4 converted ID is used, and the same choice feeds the key below.
            Dim lngCardID As UInt32 = If(ReadID.UIDLength = 32, BitConverter.ToUInt32(ReadID.ID, 0), BitConverter.ToUInt32(ReadID.IDConverted7to4, 0))

            Dim drSelUser As DataRow = tblUsers.Select("USERS.REDBR = " & intUserID & "").FirstOrDefault
            Dim lngUserCard As UInt32 = drSelUser.Item("cardid").ToString
            ' The card on the reader must be the one stored for this user, so credit cannot be
            ' written to another person's card.
            If lngUserCard <> lngCardID Then
                MsgBox(My.Resources.msgCardBelongUser)
                btnSave.Enabled = True
                Exit Sub
            End If

            If txtAmount.Text = "" Then
                MsgBox(My.Resources.msgCreditEnterAmount)
                btnSave.Enabled = True
                Exit Sub
            End If

            Dim intInitial As Integer = lblInitial1.Text

            ' Example: an initial 500 with 200 added gives 700, while removing 600 gives -100,
            ' which the check below rejects.
            If cbAdd.Checked = True Then
                intInitial = intInitial + CInt(txtAmount.Text)
            ElseIf cbRemove.Checked = True Then
                intInitial = intInitial - CInt(txtAmount.Text)
            End If

            ' These two branches show a message and write nothing, then fall through to re-enable
            ' the button. The 65534 cap keeps the balance within the two bytes it is stored in.
            If intInitial < 0 Then
                MsgBox(My.Resources.msgCreditNegative)
            ElseIf intInitial > 65534 Then
                MsgBox(My.Resources.msgCreditmaximumvalue)
            Else

                txtAmount.Text = ""

                Dim byteBlockData(15) As Byte
                Dim byteKey(15) As Byte

                ' The 16-byte cipher key is 12 bytes from HEP followed by the four card-ID bytes,
                ' so each card uses its own key.
                Array.Copy(HEP, byteKey, 12)
                Array.ConstrainedCopy(If(ReadID.UIDLength = 32, ReadID.ID, ReadID.IDConverted7to4), 0, byteKey, 12, 4)

                Dim ReadBlock = ReadMifareClassicBlock(96, 13, g_byteCardSector, 1)

                If ReadBlock.ErrorCode <> 255 Then
                    MsgBox(GetErrorString(ReadBlock.ErrorCode), , Nothing)
                    btnSave.Enabled = True
                    Exit Sub
                End If

                Dim byteCreditInfo(15) As Byte

                Array.ConstrainedCopy(ReadBlock.BlockData, 0, byteCreditInfo, 0, 16)

                ' The existing block is decrypted so that bytes 2 to 15 can be carried over
                ' unchanged, and only the balance is replaced.
                byteCreditInfo = fnDecrypt(byteCreditInfo, byteKey)

                ' The balance is stored little-endian; for example, 1000 gives byte 0 = 232 and
                ' byte 1 = 3.
                byteBlockData(0) = intInitial And 255
                byteBlockData(1) = intInitial >> 8

                byteBlockData(2) = byteCreditInfo(2)
                byteBlockData(3) = byteCreditInfo(3)
                byteBlockData(4) = byteCreditInfo(4)
                byteBlockData(5) = byteCreditInfo(5)
                byteBlockData(6) = byteCreditInfo(6)
                byteBlockData(7) = byteCreditInfo(7)
                byteBlockData(8) = byteCreditInfo(8)
                byteBlockData(9) = byteCreditInfo(9)
                byteBlockData(10) = byteCreditInfo(10)
                byteBlockData(11) = byteCreditInfo(11)
                byteBlockData(12) = byteCreditInfo(12)
                byteBlockData(13) = byteCreditInfo(13)
                byteBlockData(14) = byteCreditInfo(14)
                byteBlockData(15) = byteCreditInfo(15)

                byteBlockData = fnEncrypt(byteBlockData, byteKey)

                Dim resault = WriteMifareClassicBlock(96, 13, g_byteCardSector, 1, byteBlockData)

                If resault <> 255 Then
                    MsgBox(My.Resources.ErrorWritingBlock & "0" & vbCrLf & My.Resources.ResourceManager.GetString("USBError" & resault.ToString), , Nothing)
                    btnSave.Enabled = True
                    Exit Sub
                End If

                ' intDolzi and intPobaruva are set in txtAmount_TextChanged, and one of them is
                ' always zero. The row is logged only once the card holds the new balance.
                cmd.CommandText = "INSERT INTO CREDIT (Datum,UserID,OperatorID,CardID,Dolzi,Pobaruva) VALUES (#" & Date.Now.ToString("M/d/yyyy HH:mm", System.Globalization.CultureInfo.InvariantCulture) & "#," & intUserID & "," & intOperator & "," & lngCardID & "," & intDolzi & "," & intPobaruva & ")"
                ExecuteQuery()
                frmUsers.lblCreditAmount1.Text = intInitial.ToString

                ' Saving also marks credit as enabled for the user, even if it was off before.
                cmd.CommandText = "UPDATE USERS SET CREDITENABLED = " & True & ", CREDITAMOUNT = " & intInitial & " WHERE REDBR = " & intUserID & ""
                ExecuteQuery()

                Me.Close()

            End If

        Catch ex As Exception
            MsgBox("Error in " & System.Reflection.MethodInfo.GetCurrentMethod.Name & ", Exception:  ," & ex.Message)
        End Try

        btnSave.Enabled = True

    End Sub

    Private Sub btnSave_KeyDown(sender As Object, e As KeyEventArgs) Handles btnSave.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' The handler ignores its arguments, so passing Nothing is harmless.
            btnSave_Click(Nothing, Nothing)
        End If
    End Sub

    Private Sub cbAdd_CheckedChanged(sender As Object, e As EventArgs) Handles cbAdd.CheckedChanged
        ' Recomputes the add/remove split after the direction changes, so the logged columns
        ' follow the current choice.
        txtAmount_TextChanged(Nothing, Nothing)
        txtAmount.Focus()
    End Sub

    Private Sub txtAmount_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtAmount.KeyPress
        ' Only digit keys and backspace reach the box, so the amount holds no sign or separators.
        If IsNumeric(e.KeyChar) Or e.KeyChar = vbBack Then
            e.Handled = False
        Else
            e.Handled = True
        End If

    End Sub

    Private Sub btnHistory_Click(sender As Object, e As EventArgs)
        ' Copies the user label to the history form before showing it modally.
        frmCreditHistory.lblUser2.Text = lblUser2.Text
        frmCreditHistory.ShowDialog()
    End Sub

    Private Sub txtAmount_TextChanged(sender As Object, e As EventArgs) Handles txtAmount.TextChanged
        Try

            ' An empty box leaves the previous split in place; btnSave_Click rejects an empty
            ' amount separately.
            If txtAmount.Text <> "" Then
                If cbAdd.Checked = True Then
                    intPobaruva = txtAmount.Text
                    intDolzi = 0
                ElseIf cbRemove.Checked = True Then
                    intDolzi = txtAmount.Text
                    intPobaruva = 0
                End If

            End If
        Catch ex As Exception
            MsgBox("Error in " & System.Reflection.MethodInfo.GetCurrentMethod.Name & ", Exception:  ," & ex.Message)
        End Try
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

End Class
