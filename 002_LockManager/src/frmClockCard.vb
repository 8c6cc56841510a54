' This form writes a clock-setting card. On a button click it checks that a desktop USB reader is
' attached, reads the card UID and rejects wrong card types and blacklisted cards. It then formats
' the card sector and builds a 16-byte block holding a target date and time plus the shared DST
' bytes. That block is encrypted with a key made from HEP and the UID, written to block 13, and
' recorded in the CARD table and the program log. The target time is either now plus nudAddMin
' minutes or the picked date and time, and the radio buttons enable only the matching inputs.
Imports System.IO
Imports DesktopReader
Imports DesktopReader.ConstantsUSB
Imports LockManager.modVarijabli
Imports LockManager.modFunkcii
Imports LockManager.modDB
Imports LockManager.modDataTables
Public Class frmClockCard

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()
        subResourcesInitialization(Me, 0, Me.Name)
        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub frmClockCard_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        g_FormSettings(Me)

        cmd.CommandText = "SELECT * FROM OPTIONS"
        FillTable("OPTIONS")
        ' Loads the default minute offset from the OPTIONS row 'AddMinutes'. First throws if that
        ' row is missing.
        nudAddMin.Value = CInt(tblOptions.Select("Parameter = 'AddMinutes'").First.Item("Value1"))
    End Sub

    Private Sub btnCard_Click(sender As Object, e As EventArgs) Handles btnCard.Click
        Try
            ' &HFF in AttachedDevice means no device. The click aborts only when both reader kinds
            ' report it, so either reader is enough.
            If USBReader.AttachedDevice = &HFF AndAlso PROX_USB_X_Reader.AttachedDevice = &HFF Then
                MsgBox(My.Resources.DesktopReaderNotConnected)
                Exit Sub
            End If

            btnCard.Enabled = False

            Dim cardIDBytes As ReadIDResault = DesktopReadersDispatcher.GetCardID()
            ' Here &HFF means success. Any other code is shown through the resource string
            ' "USBError" plus the code, for example "USBError5".
            If cardIDBytes.ErrorCode <> &HFF Then
                MsgBox(My.Resources.ResourceManager.GetString("USBError" & cardIDBytes.ErrorCode.ToString))
                btnCard.Enabled = True
                Exit Sub
            End If
            ' Only MifareType 8 or 24 is accepted. Any other value is shown by its MifareTypes
            ' enum name.
            If cardIDBytes.MifareType <> 8 AndAlso cardIDBytes.MifareType <> 24 Then
                MsgBox(My.Resources.CardTypeWrong & vbNewLine & System.Enum.GetName(GetType(MifareTypes), cardIDBytes.MifareType))
                btnCard.Enabled = True
                Exit Sub
            End If
            ' A 32-bit UID uses the first four bytes of ID. Otherwise the converted 4-byte form is
            ' used. BitConverter follows machine byte order, so on little-endian bytes 01 02 03 04
            ' give &H04030201.
            Dim lngCardID As UInt32 = If(cardIDBytes.UIDLength = 32, BitConverter.ToUInt32(cardIDBytes.ID, 0), BitConverter.ToUInt32(cardIDBytes.IDConverted7to4, 0))
            If CheckIfBlacklisted(lngCardID) Then
                MsgBox(My.Resources.CardIsBlacklisted)
                btnCard.Enabled = True
                Exit Sub
            End If
            ' If formatting fails, the click stops quietly after re-enabling the button.
            If Not DesktopReadersDispatcher.FormatClassicCard(g_byteCardSector, 3, 13) Then
                btnCard.Enabled = True
                Exit Sub
            End If
            ' Block layout: bytes 0-6 hold the date and time, and bytes 7-15 hold the nine DST
            ' bytes.
            Dim aryBytesToWrite(0 To 15) As Byte

            Array.ConstrainedCopy(g_byteDST, 0, aryBytesToWrite, 7, 9) ' 9 DST bytes

            ' CByte throws above 255, which the Catch reports. For example, 23:50 plus 20 minutes
            ' gives 00:10, and the day, month and year roll over with it.
            Dim dtContainer As Date = Now.AddMinutes(CByte(nudAddMin.Value))
            ' The time comes from dtpTime and the date from dtpDate, so each picker supplies only
            ' its own part.
            Dim dtNow As New Date(dtpTime.Value.Year, dtpTime.Value.Month, dtpTime.Value.Day, dtpTime.Value.Hour, dtpTime.Value.Minute, dtpTime.Value.Second)
            Dim dtpDateTime As New Date(dtpDate.Value.Year, dtpDate.Value.Month, dtpDate.Value.Day, dtpDate.Value.Hour, dtpDate.Value.Minute, dtpDate.Value.Second)
            If rbAddMinutes.Checked Then
                ' The year is stored as an offset from 2000, so 2025 becomes 25. Byte 4 is always
                ' 51, the same value later stored as the card type. Weekday returns 1 for Sunday,
                ' so byte 6 runs 0-6 with Sunday as 0.
                aryBytesToWrite(0) = dtContainer.Year - 2000
                aryBytesToWrite(1) = dtContainer.Month
                aryBytesToWrite(2) = dtContainer.Day
                aryBytesToWrite(3) = dtContainer.Hour
                aryBytesToWrite(4) = 51
                aryBytesToWrite(5) = dtContainer.Minute
                aryBytesToWrite(6) = Weekday(dtContainer) - 1
            Else
                aryBytesToWrite(0) = dtpDateTime.Year - 2000
                aryBytesToWrite(1) = dtpDateTime.Month
                aryBytesToWrite(2) = dtpDateTime.Day
                aryBytesToWrite(3) = dtNow.Hour
                aryBytesToWrite(4) = 51
                aryBytesToWrite(5) = dtNow.Minute
                aryBytesToWrite(6) = Weekday(dtpDateTime) - 1
            End If


            Dim aryCardDivers(0 To 15) As Byte
            ' Key bytes 0-11 come from HEP and bytes 12-15 from the same four UID bytes used for
            ' lngCardID.
            Array.Copy(HEP, aryCardDivers, 12)
            Array.ConstrainedCopy(If(cardIDBytes.UIDLength = 32, cardIDBytes.ID, cardIDBytes.IDConverted7to4), 0, aryCardDivers, 12, 4)

            aryBytesToWrite = fnEncrypt(aryBytesToWrite, aryCardDivers)

            ' block 13 (data block) of the card
            Dim intError As Int32 = DesktopReadersDispatcher.WriteMifareClassicBlock(96, 13, g_byteCardSector, 0, aryBytesToWrite)
            ' &HFF again means success. Errors reuse the "USBError" resource lookup.
            If intError <> &HFF Then
                MsgBox(My.Resources.ErrorWritingBlock & "0" & vbNewLine & My.Resources.ResourceManager.GetString("USBError" & intError.ToString))
                btnCard.Enabled = True
                Exit Sub
            End If
            MsgBox(My.Resources.msgCardCreated)
            ' A card already in CARD is reset and updated, and a new card is inserted. Both paths
            ' stamp the current time with type 51 and the operator.
            cmd.CommandText = "select * from CARD where cardID = " & lngCardID & ""
            FillTable("CARD")
            findRow = tblCard.Select("cardID = " & lngCardID & "")
            If findRow.Length = 0 Then
                cmd.CommandText = "insert into CARD (cardID,type,issuedate,Operator) values (" & lngCardID & "," &
                    CByte(51) & ",#" & Date.Now.ToString("M/d/yyyy HH:mm", Globalization.CultureInfo.InvariantCulture) & "#," & intOperator & ")"
            Else
                ResetCard(lngCardID)
                cmd.CommandText = "update card set type=" & CByte(51) & ",issuedate=#" & Date.Now.ToString("M/d/yyyy HH:mm", Globalization.CultureInfo.InvariantCulture) &
                              "#,Operator=" & intOperator & " where cardID=" & lngCardID & ""
            End If
            ExecuteQuery()
            WriteProgramLOG("ISSUECARD", lngCardID, 51)

        Catch ex As Exception
            MsgBox(Reflection.MethodBase.GetCurrentMethod.Name & ", Exception: ," & ex.Message)
        End Try
        btnCard.Enabled = True
    End Sub


    Private Sub btnExit_Click(sender As System.Object, e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub picHelp_Click(sender As System.Object, e As System.EventArgs) Handles picHelp.Click
        Try
            ' Looks for a help file for the current language and falls back to PROAen.chm.
            Dim strChmFile As String = Application.StartupPath & "\Help\CALRENO" & My.Settings.Language & ".chm"
            If File.Exists(strChmFile) Then
                Help.ShowHelp(Me, strChmFile, HelpNavigator.Topic, "clockcard.html")
            Else
                Help.ShowHelp(Me, Application.StartupPath & "\Help\PROAen.chm", HelpNavigator.Topic, "clockcard.html")
            End If
        Catch ex As Exception
            MsgBox("Error in " & Reflection.MethodBase.GetCurrentMethod.Name & ", Exception:  ," & ex.Message)
        End Try
    End Sub

    Private Sub picHelp_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles picHelp.MouseMove
        picHelp.BackColor = Color.Aqua
    End Sub

    Private Sub picHelp_MouseLeave(sender As Object, e As System.EventArgs) Handles picHelp.MouseLeave
        picHelp.BackColor = DefaultBackColor
    End Sub

    ''' <summary>
    ''' Handles both radio buttons, so whichever one turns on updates the enabled inputs.
    ''' </summary>
    Private Sub rbAddMinutes_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rbSpecificTime.CheckedChanged, rbAddMinutes.CheckedChanged
        If rbAddMinutes.Checked Then
            pnlDate.Enabled = False
            nudAddMin.Enabled = True
        ElseIf rbSpecificTime.Checked Then
            pnlDate.Enabled = True
            nudAddMin.Enabled = False
        End If
    End Sub

    Private Sub Timer1_Tick(sender As System.Object, e As System.EventArgs) Handles Timer1.Tick
        ' Shows a live clock for comparison with the target time.
        lblTime.Text = Date.Now.ToString("HH:mm:ss")
    End Sub
End Class
