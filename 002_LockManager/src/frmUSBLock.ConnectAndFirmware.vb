' Talks to a USB lock reader through USBLock.SendData, using 65-byte command buffers that carry a
' command code in bytes 2 and 3 and often a checksum, and shows the replies on the form.
' btnConnect_Click reads the product configuration and stores shared state: ProductCode, the USB
' encryption key bytes, the lock type and the event and blacklist counts. It then enables the
' controls that match what it found. The later handlers depend on that state, so connecting must
' come first: the firmware update uses ProductCode and USBEncryptionPW, and the blacklist reader
' uses intNoBL. Help and hover handlers complete the form.
Imports System.IO

Imports LockManager.modVarijabli
Imports LockManager.modDB
Imports LockManager.modFunkcii

Partial Public Class frmUSBLock
    Inherits System.Windows.Forms.Form

    Private Sub btnConnect_Click(sender As Object, e As EventArgs) Handles btnConnect.Click
        Try
            'Ovie komandi gi prakjam na lokot..
            'Get product configuration
            Dim byteCommand(64) As Byte
            ' Only bytes 2 to 4 are set. The other 62 bytes of the 65-byte buffer stay zero.
            byteCommand(2) = &H4
            byteCommand(3) = &HA1
            byteCommand(4) = &HA5
            Dim byteResponse() As Byte = USBLock.SendData(byteCommand, 0)
            ' A Nothing reply means the reader did not answer. A byte 2 strictly between &H40 and
            ' &HFF, that is &H41 to &HFE, is treated as a rejection code, so &H40 and &HFF both
            ' fall through to the success branch.
            If IsNothing(byteResponse) = True Then
                'Nema odgovor
                MsgBox(My.Resources.msgNoResponseReader)
                Exit Sub
            ElseIf byteResponse(2) < &HFF And byteResponse(2) > &H40 Then
                'Komandata e odbiena 
                MsgBox(My.Resources.Commandrejected & byteResponse(2).ToString)
                Exit Sub
            Else
                ' ProductCode is shared with btnFirmware_Click, which chooses the warning dialog
                ' and the firmware folder from it. Every case sets a label, including the unknown
                ' one.
                ProductCode = byteResponse(4)
                Select Case ProductCode
                    Case &H64
                        lblProductTypeName.Text = "MTPX-MF-SA, DINMTPX-MF-SA, 77.24.1011"
                        gbBattery.Enabled = False
                    Case &H66
                        lblProductTypeName.Text = "HL500-MF, AL500-MF"
                        gbBattery.Enabled = True
                    Case &H69
                        lblProductTypeName.Text = "UCONTROL BATTERY"
                        gbBattery.Enabled = True
                    Case &H68
                        lblProductTypeName.Text = "AL500PB-MF"
                        gbBattery.Enabled = True
                    Case Else
                        lblProductTypeName.Text = "Unknown product type"
                End Select
                ' Bytes 5 and 6 form the version as major.minor; for example, 3 and 12 show as
                ' "3.12".
                lblFWVer.Text = byteResponse(5).ToString & "." & byteResponse(6).ToString
                Dim strAccessPass As String
                ' First throws if tblSistem has no AccessPass row. The outer Catch then reports it
                ' and the connect stops.
                strAccessPass = tblSistem.Select("Parameter = 'AccessPass'").First.Item("Value1").ToString
                ' The first three decrypted bytes fill positions 12 to 14 of USBEncryptionPW.
                ' sendFirmwareCmd encrypts with that key later, so it needs this step to have run.
                byteHotelPass = fnDecrypt(fnStringToArray(strAccessPass), kluc)
                'Pravljenje kluc vo slucaj na enkripcija za USB
                USBEncryptionPW(12) = byteHotelPass(0)
                USBEncryptionPW(13) = byteHotelPass(1)
                USBEncryptionPW(14) = byteHotelPass(2)
                ' Converting the byte to a string and back to a byte gives the same value. A guest
                ' room needs byte 12 = &HAA and a non-zero lock ID in byte 9. A public room needs
                ' only &H55. Byte 12 = &HAA with byte 9 = 0 ends up as Unknown.
                If (CByte(byteResponse(12).ToString) = &HAA And byteResponse(9) <> &H0) Then
                    strLockType = "Guest room"
                ElseIf CByte(byteResponse(12).ToString) = &H55 Then
                    strLockType = "Public room"
                Else
                    strLockType = "Unknown"
                    ' Nemame lokot-Trgni sî
                    For Each ctrl As Control In gbLockConfig.Controls
                        If ctrl.GetType.Name = "TextBox" Then
                            ctrl.Text = ""
                        End If
                    Next
                    dgvAutoOpen.Rows.Clear()
                    ' Resets the auto-open grid to four default rows, each at 00:00 with action
                    ' &H0 and eight unchecked flags.
                    For intCount = 0 To 3
                        dgvAutoOpen.Rows.Add({"00:00", dicAutomaticActions(&H0), False, False, False, False, False, False, False, False})
                    Next
                    lblPRVD.Text = ""
                    lblPRVH.Text = ""
                End If
                ' BitConverter reads four bytes in machine byte order: offsets 13 to 16 for the
                ' event count and 18 to 21 for the blacklist count. Byte 17 is not part of either.
                ' intNoBL later bounds the address loop in btnGetBL_Click.
                intNoEvents = BitConverter.ToInt32(byteResponse, 13)
                intNoBL = BitConverter.ToInt32(byteResponse, 18)
                If strLockType <> "Unknown" Then
                    PubRoomID = byteResponse(9)
                    ' Lock ID byte 9 selects the lock row. Rows(0) below throws if the database
                    ' has no such lock, and the outer Catch handles that.
                    cmd.CommandText = "select * from locks where lockid = " & byteResponse(9).ToString
                    FillTable("TEMP")
                    lblLockName.Text = tblTEMP.Rows(0).Item("NAME").ToString
                    ' Only &H66 and &H68 read the battery at once. &H69 enables the battery group
                    ' but still shows the no-battery text here.
                    Select Case byteResponse(4)
                        Case &H66
                            btnBattery_Click(Nothing, Nothing)
                        Case &H68
                            btnBattery_Click(Nothing, Nothing)
                        Case Else
                            lblNoOpenings.Text = My.Resources.lblNoBattery
                    End Select
                    gbUSBCommands.Enabled = True
                    gbInitLock.Enabled = True
                    cboLock.Text = lblLockName.Text
                    cboLock.Enabled = True
                    btnClear.Enabled = True
                    btnFirmwareUpdate.Enabled = True
                    btnUploadConfig.Enabled = True
                    ' The configuration is fetched as soon as the command groups are enabled.
                    ' cboLock is enabled a few lines up and disabled again at the end, so it stays
                    ' locked while a known lock is connected.
                    btnGetConfig_Click(Nothing, Nothing)
                    btnInit.Text = My.Resources.lblClearReader
                    gbInitLock.Text = My.Resources.lblClearReader
                    cboLock.Enabled = False
                Else 'ne postoi lokot
                    ' With no recognised lock, configuration upload and the USB command group are
                    ' disabled, but the init group stays on so the reader can be initialised.
                    btnUploadConfig.Enabled = False
                    lblLockName.Text = My.Resources.lblUnknown
                    gbInitLock.Enabled = True
                    cboLock.Enabled = True
                    If lblProductTypeName.Text <> "" Then
                        btnFirmwareUpdate.Enabled = True
                    End If
                    gbUSBCommands.Enabled = False
                    btnInit.Text = My.Resources.btnInit
                    gbInitLock.Text = My.Resources.btnInit
                    cboLock.Enabled = True

                End If
            End If
        Catch ex As Exception
            ' Any exception in the connect sequence shows the method name and the message, and the
            ' form stays as far as it got.
            MsgBox(System.Reflection.MethodInfo.GetCurrentMethod.Name & ", Exception: ," & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Adds the bytes from StartByte through EndByte inclusive and compares the low 8 bits with
    ''' CheckSum. For example, &amp;H80 + &amp;H90 = &amp;H110 gives &amp;H10. It returns False when
    ''' the range is reversed or EndByte is past the array. Data is only read.
    ''' </summary>
    Function fnCheckSumOK(ByRef Data() As Byte, StartByte As Integer, EndByte As Integer, CheckSum As Byte) As Boolean
        If Not EndByte < StartByte Then
            If Data.Length > EndByte Then
                'Proverka na checksum
                Dim intCSum As Integer = 0
                For index As Integer = StartByte To EndByte
                    intCSum = intCSum + Data(index)
                Next
                If CByte(intCSum And &HFF) = CheckSum Then
                    Return True
                End If
            End If
        End If
        Return False
    End Function

    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Sets the grid headers from resource keys frmBlackList_dgvCards0, frmBlackList_dgvCards1, and
    ''' so on. On Error Resume Next lets the loop go on past any column whose lookup fails.
    ''' </summary>
    Private Sub subTekstVo_dgvCards()
        'frmBlackList
        On Error Resume Next
        For i As Integer = 0 To dgvCards.Columns.Count - 1
            dgvCards.Columns(i).HeaderText = My.Resources.ResourceManager.GetString("frmBlackList_dgvCards" & i.ToString)
        Next
    End Sub
    ''' <summary>
    ''' Steps run in this order: an optional per-product warning, a confirmation, clearing old .ehx
    ''' files, copying the chosen .hhh file as .ehx, sending the firmware command to the lock, then
    ''' starting the bootloader. Cancelling the file dialog exits before the bootloader starts.
    ''' </summary>
    Private Sub btnFirmware_Click(sender As Object, e As EventArgs) Handles btnFirmwareUpdate.Click
        Try
            Select Case ProductCode
                Case &H66
                    ' The setting names use the decimal product code: &H66 is 102 and &H68 is 104.
                    If My.Settings.ShowFWWarning_102 Then
                        Dim frmTemp As New frmFirmwareWarning(ProductCode)
                        frmTemp.ShowDialog()
                    End If
                Case &H68
                    If My.Settings.ShowFWWarning_104 Then
                        Dim frmTemp As New frmFirmwareWarning(ProductCode)
                        frmTemp.ShowDialog()
                    End If
            End Select
            If MessageBox.Show(My.Resources.ChangeFWQuestion, My.Resources.ThisActionWillReset, MessageBoxButtons.YesNo) = DialogResult.Yes Then
                Dim strFolder As String = ""
                Dim strFileName As String = ""
                Dim strDirectory As String = My.Application.Info.DirectoryPath & "\Bootloader\win\"
                Dim firmwarePath As String = ""
                ' Deleting every .ehx file first leaves only the newly copied image in the folder.
                ' It also keeps CopyFile, which does not overwrite here, from throwing on an
                ' existing name.
                Dim extFiles As String() = Directory.GetFiles(Application.StartupPath & "\Bootloader\win\", "*.ehx")
                For Each filepath As String In extFiles
                    File.Delete(filepath)
                Next
                ' The initial folder is named by ProductCode in decimal, so product &H66 opens
                ' Firmware\102.
                Dim dlg As New OpenFileDialog With {.CheckFileExists = False, .Filter = "HHH files (*.hhh)|*.hhh", .Title = "Select firmware version", .InitialDirectory = My.Application.Info.DirectoryPath & "\Bootloader\win\Firmware\" & ProductCode.ToString}
                If dlg.ShowDialog = Windows.Forms.DialogResult.OK Then
                    strFolder = dlg.SafeFileName
                    ' The file name loses its extension, and the copy is saved as .ehx; for
                    ' example, "v2.1.hhh" becomes "v2.1.ehx" in the bootloader folder.
                    firmwarePath = System.IO.Path.GetFileNameWithoutExtension(strFolder)
                    My.Computer.FileSystem.CopyFile(dlg.FileName, strDirectory & firmwarePath & ".ehx")
                    sendFirmwareCmd()
                Else
                    MsgBox(My.Resources.msgCancelled)
                    Exit Sub
                End If
                Process.Start(Application.StartupPath & "\Bootloader\win\HIDBootloader.exe")
            End If
        Catch ex As Exception
            MsgBox("Error in " & System.Reflection.MethodInfo.GetCurrentMethod.Name & ", Exception:  ," & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Builds a command whose 16-byte payload starts from AllFFBytes. The payload checksum goes
    ''' into byte 20 before encryption, the encrypted payload goes into bytes 4 to 19, and a second
    ''' checksum over bytes 0 to 20 goes into byte 21 last, so it covers the encrypted data.
    ''' </summary>
    Private Sub sendFirmwareCmd()
        Try
            Dim byteCommand(64) As Byte
            byteCommand(2) = &H15
            byteCommand(3) = &H12
            Dim byteTemp() As Byte = AllFFBytes
            byteCommand(20) = fnCSUM(byteTemp, 0, 15)
            byteTemp = fnEncrypt(byteTemp, USBEncryptionPW)
            Array.Copy(byteTemp, 0, byteCommand, 4, 16)
            byteCommand(21) = fnCSUM(byteCommand, 0, 20)
            'Ovie komandi gi prakjam na lokot..
            Dim byteResponse() As Byte = USBLock.SendData(byteCommand, 0)
            If IsNothing(byteResponse) = True Then
                'Nema odgovor
                MsgBox(My.Resources.msgNoResponseReader)
                Exit Sub
            End If
            ' A rejection here only shows a message. The caller still goes on to start the
            ' bootloader.
            If byteResponse(2) < &HFF And byteResponse(2) > &H40 Then
                'Komandata e odbiena 
                MsgBox("Get product command rejected, response = " & byteResponse(2).ToString)
            End If
        Catch ex As Exception
            MsgBox("Error in " & System.Reflection.MethodInfo.GetCurrentMethod.Name & ", Exception:  ," & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Reads the blacklist from lock memory in blocks, then decodes the collected bytes as 16-byte
    ''' records into dgvBLEvents.
    ''' </summary>
    Private Sub btnGetBL_Click(sender As Object, e As EventArgs) Handles btnGetBL.Click
        Try
            gbReadBL.Visible = True
            ' The progress bar goes from 1 to 508 in steps of 3, which mirrors the address loop's
            ' step.
            pbReadBL.Minimum = 1
            pbReadBL.Maximum = 508
            pbReadBL.Value = 1
            pbReadBL.Step = 3
            Cursor = Cursors.WaitCursor
            txtLock.Text = Now.ToString
            If USBLock.DeviceAttached Then
                Dim byteCommand(64) As Byte
                byteCommand(2) = &H8
                byteCommand(3) = &HA5
                Dim intRead As Integer
                Dim lstEvents As New List(Of Byte)
                ' Each request asks for an address. A good reply carries 48 payload bytes (16 to
                ' 63), which is three 16-byte records, so the address moves by 3. For example,
                ' intNoBL = 7 requests addresses 1, 4 and 7, giving nine records.
                For intCounter = 1 To intNoBL Step 3
                    'Copy Address
                    Array.Copy(BitConverter.GetBytes(intCounter), 0, byteCommand, 4, 4)
                    'Calculate CSUM
                    byteCommand(8) = fnCSUM(byteCommand, 0, 7)
                    'send command
                    Dim byteResponse() As Byte = USBLock.SendData(byteCommand, 0)
                    If IsNothing(byteResponse) = True Then
                        'Nema response od reader!
                        Cursor = Cursors.Default
                        MsgBox(My.Resources.msgNoResponseReader)
                        Exit Sub
                    End If
                    ' A valid reply echoes &HA5 in byte 3, repeats the requested address in bytes
                    ' 12 to 15, and carries a checksum over bytes 0 to 63 in byte 64.
                    If byteResponse(3) = &HA5 Then
                        intRead = BitConverter.ToInt32(byteResponse, 12)
                        If intCounter = intRead Then
                            'checksum dobar
                            If fnCheckSumOK(byteResponse, 0, 63, byteResponse(64)) Then
                                For intEvents = 16 To 63
                                    lstEvents.Add(byteResponse(intEvents))
                                Next
                            Else
                                '.CheckSum Error!
                                MsgBox(My.Resources.Badmessagechecksum)
                                ' Each Exit For keeps the records gathered so far, and they are
                                ' still decoded below.
                                Exit For
                            End If
                        Else
                            'Go vrakja pogresna lokacija vo memorija,verojatno nema nov event zapisan vo Reader-Memory                        
                            MsgBox(My.Resources.Requestedmemorylocation & intCounter.ToString & vbCrLf & My.Resources.Returnedmemorylocation & intRead.ToString)
                            Exit For
                        End If
                    Else
                        'Komandata e odbiena 
                        MsgBox(My.Resources.Commandrejected & byteResponse(2).ToString)
                        Exit For
                    End If
                    pbReadBL.PerformStep()
                Next
                Cursor = Cursors.Default
                gbReadBL.Visible = False
                Dim bytEvents() As Byte = lstEvents.ToArray
                Dim strEvent As String = ""
                Dim datvreme As Double = 0
                Dim strCard As String = ""
                Dim strStart As String = ""
                Dim strEnd As String = ""
                Dim strName As String = ""
                Dim drBusiness As DataRow = Nothing
                cmd.CommandText = "SELECT * FROM ((CARD LEFT JOIN OPERATORS ON OPERATORS.REDBR=CARD.OPERATOR) LEFT JOIN USERS ON USERS.REDBR=CARD.[USER])"
                FillTable("CARD")
                dgvBLEvents.Rows.Clear()
                ' Byte 0 of each record is its status. Only status 2, blocked, adds a grid row:
                ' the card ID from bytes 1 to 4, a start date from bytes 5 to 7 and an end date
                ' from bytes 8 to 10, joined with slashes. Statuses 0 and 1 only set the text, and
                ' &HFF ends decoding.
                For intEvents = 0 To lstEvents.Count - 1 Step 16
                    'Decode Card or letter events
                    If bytEvents(intEvents + 0) = &H0 Then
                        'deleted user
                        strEvent = "Deleted user"
                    ElseIf bytEvents(intEvents + 0) = &H1 Then
                        'Valid user
                        strEvent = "Valid user"
                    ElseIf bytEvents(intEvents + 0) = &H2 Then
                        'Blocked user
                        strEvent = "Blocked user"
                        strStart = bytEvents(intEvents + 5).ToString & "/" & bytEvents(intEvents + 6).ToString & "/" & bytEvents(intEvents + 7).ToString
                        strEnd = bytEvents(intEvents + 8).ToString & "/" & bytEvents(intEvents + 9).ToString & "/" & bytEvents(intEvents + 10).ToString
                        datvreme = BitConverter.ToUInt32(bytEvents, intEvents + 1)
                        drBusiness = tblCard.Select("card.cardid = " & datvreme & "").FirstOrDefault
                        strName = ""
                        If Not IsNothing(drBusiness) Then
                            strName = drBusiness("users.name").ToString
                        End If
                        dgvBLEvents.Rows.Add({strEvent, datvreme, strStart, strEnd})
                    ElseIf bytEvents(intEvents + 0) = &HFF Then
                        '.EndOfdata
                        Exit For
                    End If
                Next
            Else
                Cursor = Cursors.Default
                gbReadBL.Visible = False
            End If
            ' The total counts grid rows, so it counts only blocked records.
            lblBlacklistTotal.Text = "Total number of blacklisted cards: " & dgvBLEvents.Rows.Count
        Catch ex As Exception
            MsgBox("Error in " & System.Reflection.MethodInfo.GetCurrentMethod.Name & ", Exception:  ," & ex.Message)
        End Try
    End Sub

    Private Sub picHelp_Click(sender As Object, e As EventArgs) Handles picHelp.Click
        Try
            ' Chooses the help file for the current language and falls back to PROAen.chm when it
            ' is missing. The topic depends on whether the blacklist tab is selected.
            Dim strFileName As String = Application.StartupPath & "\Help\CALRENO" & My.Settings.Language & ".chm"
            If Not File.Exists(strFileName) Then strFileName = Application.StartupPath & "\Help\PROAen.chm"
            If tabMain.SelectedTab Is tabBlacklist Then
                Help.ShowHelp(Me, strFileName, HelpNavigator.Topic, "USBBlacklist.html")
            Else
                Help.ShowHelp(Me, strFileName, HelpNavigator.Topic, "USBConnect.html")
            End If
        Catch ex As Exception
            MsgBox("Error in " & System.Reflection.MethodInfo.GetCurrentMethod.Name & ", Exception:  ," & ex.Message)
        End Try
    End Sub

    Private Sub btnFirmwareInfo_Click(sender As Object, e As EventArgs) Handles btnFirmwareInfo.Click
        ' Passes 0 instead of a product code to show the general firmware information.
        Dim frmTemp As New frmFirmwareWarning(0)
        frmTemp.ShowDialog()
    End Sub

    Private Sub picHelp_MouseMove(sender As Object, e As MouseEventArgs) Handles picHelp.MouseMove
        ' Highlights the help icon while the mouse is over it; MouseLeave restores the default
        ' colour.
        picHelp.BackColor = Color.Aqua
    End Sub

    Private Sub picHelp_MouseLeave(sender As Object, e As EventArgs) Handles picHelp.MouseLeave
        picHelp.BackColor = Control.DefaultBackColor
    End Sub
End Class
