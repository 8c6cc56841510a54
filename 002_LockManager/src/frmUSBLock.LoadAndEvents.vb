' Reads the event log from a USB-attached lock and stores new entries in the EventLog table, as
' part of the lock form. The constructor and Load handler set up the grids, the bound data tables
' and a USB connection. The connection's attach/detach event toggles the Connect button. The Get
' Events handler requests records three at a time, checks each reply, keeps records for PubRoomID,
' then merges them into the database while skipping rows already there. FormClosing detaches the
' handler before disposing the connection.
Imports System.Threading
Imports System.Globalization

Partial Public Class frmUSBLock
    Inherits System.Windows.Forms.Form

    Dim byteKey(15) As Byte
    Dim byteHotelPass(2) As Byte

    Dim USBEncryptionPW(15) As Byte

    Dim byteRoomPassOld(2) As Byte
    Dim byteRoomPassNew(2) As Byte

    Dim byteFloorPassOld(2) As Byte
    Dim byteBuildingPassOld(2) As Byte

    Dim AutoOpenCMD(3) As Byte
    Dim AutoOpenHour(3) As Byte
    Dim AutoOpenMinute(3) As Byte
    Dim AutoOpenWD(3) As Byte

    ''' <summary>
    ''' Only log records whose byte 11 equals this value are kept in btnGetEvents_Click.
    ''' </summary>
    Dim PubRoomID As Byte = 0

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        Call subResourcesInitialization(Me, 0, Me.Name)

        ' Add any initialization after the InitializeComponent() call.
        System.Array.Copy(HEP, USBEncryptionPW, 12)
        ' Only the first 12 bytes come from HEP, so bytes 12 to 14 keep their default and the last
        ' byte is forced to &HFF.
        USBEncryptionPW(15) = &HFF

        Dim Out As New modControls.TimeColumn
        Dim Input As New modControls.TimeColumn

        Out.Name = "colTime"

        Input.Name = "colTime1"

        Out.Width = 100


        ' Inserting at index 0 makes the custom time column the first column of each grid, ahead
        ' of any designer columns.
        dgvAutoOpen.Columns.Insert(0, Out)
        dgvAutoOpenINIT.Columns.Insert(0, Input)

    End Sub

    Private Sub frmUSBLock_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        colHol.HeaderText = My.Resources.Resources.Hol
        btnFirmwareInfo.Text = My.Resources.Resources.FirmwareNotice
        Call g_FormSettings(Me)
        'Setup database
        cmd.CommandText = "select * from CardType"

        Call FillTable("CARDTYPE")

        cmd.CommandText = "select * from holidays order by datefrom asc"
        Call FillTable("HOLIDAYS")

        cmd.CommandText = "select * from locks order by lockID asc"
        Call FillTable("LOCKS")
        ' The combo is bound only after FillTable("LOCKS") has filled tblLocks, so the list has
        ' rows to show.
        cboLock.DataSource = tblLocks
        cboLock.DisplayMember = "NAME"
        cboLock.ValueMember = "LOCKID"

        dtpToD.Value = dtpToD.Value.AddDays(1)

        subTekstVo_dgvPRoomCol()
        subTekstVo_dgvCards()


        gbUSBCommands.Enabled = False
        lblBattery.Visible = False
        ProgressBar1.Visible = False
        cboLock.Enabled = False
        lblLockName.Text = ""
        gbInitLock.Enabled = False
        cboLock.Text = Nothing
        tabMain.TabPages.RemoveByKey("tabFirmware")
        lblBatteryLow.Visible = False


        lblNoOpenings.Text = ""


        'Setup connection to lock
        USBLock = New USBDevice.USBConnection(63, 1240)
        AddHandler USBLock.USBEvent, AddressOf USBLockEventHandler
        EnableControl(USBLock.DeviceAttached)
    End Sub

    Private Sub frmUSBLock_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The handler is removed before Dispose so that no USB event reaches a form that is
        ' closing.
        RemoveHandler USBLock.USBEvent, AddressOf USBLockEventHandler
        USBLock.Dispose()
        USBLock = Nothing
    End Sub

    Public Sub USBLockEventHandler(ByVal sender As Object, ByVal connected As Boolean)
        EnableControl(connected)
    End Sub

    ''' <summary>
    ''' Only btnConnect follows the connection state; the other USB controls are disabled in the
    ''' Load handler.
    ''' </summary>
    Sub EnableControl(ByVal connected As Boolean)
        btnConnect.Enabled = connected


    End Sub

    Private Sub btnGetEvents_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGetEvents.Click

        Dim intAddress As Integer
        Dim intLastSuccessfulAddress As Integer
        Dim n_event As Integer

        Dim Command(64) As Byte
        Dim Ret() As Byte
        Dim intTemp As Integer
        Dim k As Integer
        Dim tempMin As Date
        Dim tempMax As Date
        Dim dt As Data.DataTable

        Dim lstEvents As List(Of modEventsDatabase.stEvent)
        Dim tempEvent As modEventsDatabase.stEvent

        Try
            n_event = 0
            intLastSuccessfulAddress = 0
            Dim tmp As String = ""
            gbReadEvents.Visible = True
            pbReadEvents.Minimum = 1
            pbReadEvents.Maximum = 3580
            pbReadEvents.Value = 1
            pbReadEvents.Step = 3


            Cursor = Cursors.WaitCursor
            txtLock.Text = Now.ToString

            'If device insert then return value of command


            If USBLock.DeviceAttached = False Then
                Cursor = Cursors.Default
                gbReadEvents.Visible = False
                MsgBox(My.Resources.Resources.msgLockNotFound)
                Exit Sub
            End If


            tempMin = New Date(2000, 1, 1)
            tempMax = Now


            ' The request frame uses byte 2 for the command, byte 3 for the event code, bytes 4 to
            ' 7 for the start address and byte 8 for the checksum over bytes 0 to 7.
            Command(2) = 8 '2 byte is command No

            Command(3) = 160 '0xa0 is No of eventot


            lstEvents = New List(Of modEventsDatabase.stEvent)

            ' Each reply carries three 16-byte records at offsets 16, 32 and 48, so the address
            ' advances by 3 per request.
            For intAddress = 1 To intNoEvents Step 3

                ' BitConverter writes the address in the machine's byte order; for address 4 on a
                ' little-endian host, bytes 4 to 7 become 04 00 00 00.
                Array.Copy(BitConverter.GetBytes(intAddress), 0, Command, 4, 4)

                Command(8) = fnCSUM(Command, 0, 7)

                Ret = USBLock.SendData(Command, 10)


                If IsNothing(Ret) Then
                    Cursor = Cursors.Default
                    MsgBox(My.Resources.Resources.USBNoResponse & vbCrLf & vbCrLf &
                            String.Format("Read/Max {0} / {1}", intAddress, intNoEvents))
                    Exit Sub
                End If
                ' A failed check below uses Exit For instead of Exit Sub, so events already
                ' collected are still saved.
                If Ret(3) = &HA0 Then 'rx ok
                    ' The lock echoes the start address in bytes 12 to 15; a mismatch means the
                    ' reply belongs to another request.
                    intTemp = BitConverter.ToInt32(Ret, 12)
                    If intAddress = intTemp Then 'ova treba da bide

                        ' The reply checksum covers bytes 0 to 63 and is compared with byte 64.
                        If fnCheckSumOK(Ret, 0, 63, Ret(64)) Then 'proveri ja kontrolna suma

                            'parsiranje soodvetno na LLTY
                            For k = 16 To 63 Step 16
                                Try
                                    Dim tempLog(15) As Byte
                                    Array.ConstrainedCopy(Ret, k, tempLog, 0, 16)
                                    ' Each 16-byte record is laid out as: bytes 0 to 3 card ID, 4
                                    ' to 9 second, minute, hour, day, month and year since 2000,
                                    ' 10 card type, 11 room, 15 event ID.
                                    If PubRoomID = tempLog(11) Then

                                        tempEvent = New modEventsDatabase.stEvent
                                        ' If the date bytes are invalid, the constructor throws,
                                        ' and the empty Catch skips only that record.
                                        tempEvent.EventDate = New Date(tempLog(9) + 2000,
                                                                       tempLog(8),
                                                                       tempLog(7),
                                                                       tempLog(6),
                                                                       tempLog(5),
                                                                       tempLog(4))

                                        tempEvent.EventID = tempLog(15)
                                        tempEvent.CardType = tempLog(10)
                                        tempEvent.CardID = BitConverter.ToUInt32(tempLog, 0)


                                        ' tempMin ends at the latest event date and tempMax at the
                                        ' earliest; the query below uses them as its upper and
                                        ' lower bounds.
                                        If tempEvent.EventDate > tempMin Then
                                            tempMin = tempEvent.EventDate
                                        End If

                                        If tempEvent.EventDate < tempMax Then
                                            tempMax = tempEvent.EventDate
                                        End If

                                        lstEvents.Add(tempEvent)

                                    End If


                                Catch ex As Exception
                                End Try

                            Next

                        Else 'lose msg checksum
                            MsgBox(My.Resources.Resources.Badmessagechecksum)
                            Exit For
                        End If
                    Else
                        MsgBox(My.Resources.Resources.Requestedmemorylocation & intAddress.ToString & vbCrLf & My.Resources.Resources.Returnedmemorylocation & intTemp.ToString)
                        Exit For
                    End If
                Else 'rx nok
                    MsgBox(My.Resources.Resources.Commandrejected & Ret(2).ToString)
                    Exit For
                End If

                pbReadEvents.PerformStep()

            Next

            'ADDING TO DATABASE

            If lstEvents.Count > 0 Then
                Dim cnt As Integer = 0
                Dim tmpStr As String
                Dim row As DataRow

                dt = New DataTable

                ' Only existing rows for this room within one day either side of the read events
                ' are loaded, keeping the duplicate check small. Example: events on 3 and 5 March
                ' query 2 March to 6 March.
                tmpStr = "SELECT * " &
                     "FROM EventLog " &
                     "WHERE (PubRoomID = " & PubRoomID.ToString & ") AND Datum BETWEEN #" &
                               tempMax.AddDays(-1).ToString("M/d/yyyy", CultureInfo.InvariantCulture) &
                               "# AND #" &
                               tempMin.AddDays(1).ToString("M/d/yyyy", CultureInfo.InvariantCulture) & "#"

                fnSet_DA_Events(dt, tmpStr)

                'Insert u tblEvents
                For Each aEvent In lstEvents

                    ' A row is added only when no loaded or just-added row matches on event ID,
                    ' time, card ID and card type. A record read twice is therefore stored once.
                    If IsNothing(dt.Select("(EventID = " & aEvent.EventID.ToString & ")" &
                               " AND (Datum = #" & aEvent.EventDate.ToString("yyyy-MM-dd HH:mm:ss") & "#)" &
                               " AND (CardID = " & aEvent.CardID.ToString & ")" &
                               " AND (CardType = " & aEvent.CardType.ToString & ")").FirstOrDefault) Then
                        row = dt.NewRow

                        row.Item("EventID") = aEvent.EventID
                        row.Item("Datum") = aEvent.EventDate
                        row.Item("CardID") = aEvent.CardID
                        row.Item("CardType") = aEvent.CardType
                        row.Item("PubRoomID") = PubRoomID
                        ' New rows start with RedBr at 0.
                        row.Item("RedBr") = 0

                        dt.Rows.Add(row)
                    End If
                Next

                ' The update writes only the rows added in this pass, because the loaded rows are
                ' unchanged.
                gACC_DA_Events.Update(dt)

                If MessageBox.Show("Would you Like To print Event report", "Print?",
                                   MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
                    frmReports.tabPrint.SelectTab("tabRepEventlog")
                    frmReports.ShowDialog()
                End If
            Else
                MsgBox(My.Resources.Resources.msgNoEventsOnCard)
            End If

            gbReadEvents.Visible = False


        Catch ex As Exception
            MsgBox(System.Reflection.MethodBase.GetCurrentMethod().Name & ", Exception: ," & ex.Message)
        End Try

        Cursor = Cursors.Default

    End Sub

    Private Sub subTekstVo_dgvPRoomCol()

        ' On Error Resume Next lets a missing resource string or a missing colAction column skip
        ' that step without stopping the form load.
        On Error Resume Next

        Dim i As Integer
        ' The last column is skipped; each other header comes from the resource key
        ' frmLocks_dgvAutoOpenCol followed by the column index.
        For i = 0 To dgvAutoOpen.Columns.Count - 2
            dgvAutoOpen.Columns(i).HeaderText = My.Resources.Resources.ResourceManager.GetString("frmLocks_dgvAutoOpenCol" & i.ToString)
        Next

        Dim col As DataGridViewComboBoxColumn = CType(dgvAutoOpen.Columns("colAction"), DataGridViewComboBoxColumn)

        ' The combo column lists the dictionary's values, in the dictionary's enumeration order.
        For Each kvp In dicAutomaticActions
            col.Items.Add(kvp.Value)
        Next
    End Sub

End Class
