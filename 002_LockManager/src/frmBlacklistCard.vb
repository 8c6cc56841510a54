''' <summary>
''' A Windows form for managing card blacklisting: it searches the CARD table, joined with operators
''' and users, and writes blacklist command cards with a desktop reader. A search builds a WHERE
''' clause in searchQuery, and subFillTable loads the matching rows into dgvCards and marks
''' blacklisted ones in red. Each of the three blacklist buttons fills the shared 16-byte data
''' buffer and sets BLCardType, then calls IssueCard. IssueCard reads the card on the reader, writes
''' the encrypted buffer to it and records the card in CARD with the selected grid card as
''' BlacklistedCardID. Only when that succeeds does the button update the blacklisted flag and
''' reload the grid.
''' </summary>
Public Class frmBlacklistCard
    Private ReadOnly Q As String
    Private ReadOnly Q1 As String

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Call subResourcesInitialization(Me, 0, Me.Name)

    End Sub
    ''' <summary>
    ''' Card type code that each blacklist button sets before calling IssueCard; IssueCard saves it
    ''' in CARD.type and passes it to the program log.
    ''' </summary>
    Private BLCardType As Byte
    ''' <summary>
    ''' Shared 16-byte buffer (indexes 0 to 15) that each button fills completely before IssueCard
    ''' encrypts it and writes it to the card.
    ''' </summary>
    Dim data(15) As Byte
    ''' <summary>
    ''' WHERE clause, with a leading space, that subFillTable appends to its join; btnSearch builds
    ''' it and the reset button clears it.
    ''' </summary>
    Private searchQuery As String

    ''' <summary>
    ''' The date picker starts one month from now, the owner and operator filters start blank, and
    ''' the type filter is preset to 22 before an initial search runs.
    ''' </summary>
    Private Sub frmBlacklistCard_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        dtpToD.Value = Now
        Call subTekstVo_dgvCards()
        Call g_FormSettings(Me)
        dtpToD.Value = dtpToD.Value.AddMonths(1)
        cmd.CommandText = "select * from CardType"
        Call FillTable("CARDTYPE")
        cboType.DataSource = tblCardType
        cboType.DisplayMember = gstrLanguageCol
        cboType.ValueMember = "cardID"
        cmd.CommandText = "select * from USERS"
        Call FillTable("USERS")
        cboOwner.DataSource = tblUsers
        cboOwner.DisplayMember = "NAME"
        cboOwner.ValueMember = "REDBR"
        cboOwner1.DataSource = tblUsers
        cboOwner1.DisplayMember = "NAME"
        cboOwner1.ValueMember = "REDBR"
        cboOperator.DataSource = tblOperators
        cboOperator.DisplayMember = "NAME"
        cboOperator.ValueMember = "REDBR"
        ' Setting Text to Nothing after binding leaves each filter combo empty, so the search
        ' treats it as unused.
        cboOwner1.Text = Nothing
        cboOperator.Text = Nothing
        cboType.Text = Nothing
        cboType.SelectedValue = 22
        btnSearch_Click(Nothing, Nothing)
    End Sub

    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub subFillTable()
        ' Column names that the joined tables share come back prefixed with their table, which is
        ' why the loop reads USERS.NAME, CARD.validto and card.cardID.
        cmd.CommandText = "SELECT * FROM ((CARD LEFT JOIN OPERATORS ON OPERATORS.REDBR=CARD.OPERATOR) LEFT JOIN USERS ON USERS.REDBR=CARD.[USER])" & searchQuery & " "
        Call FillTable("CARD")
        ' Rows are cleared before the refill so each search replaces the grid instead of adding to
        ' it.
        dgvCards.Rows.Clear()

        Dim ValidTo As String
        For Each row As DataRow In tblCard.Rows
            ' Looks up the card type's name in the current language column by its numeric type ID.
            Dim rowType As DataRow = tblCardType.Select("cardid= " & CInt(row.Item("type").ToString) & "").FirstOrDefault
            Dim CardType = rowType.Item(gstrLanguageCol).ToString
            ' The "blacklisted until" column is filled only for blacklisted cards; for others it
            ' stays empty, and dgvCards_CurrentCellChanged relies on that.
            If row.Item("blacklisted").ToString = "False" Then ValidTo = "" Else ValidTo = row.Item("blacklisteduntil").ToString
            dgvCards.Rows.Add(row.Item("USERS.NAME"), CardType, row.Item("issuedate"), row.Item("CARD.validfrom"), row.Item("CARD.validto"), ValidTo, row.Item("card.cardID"), row.Item("Blacklisted"))


        Next
        Call ColorBlacklisted()
    End Sub

    Private Sub cbExpired_CheckedChanged(sender As Object, e As EventArgs)
        Call subFillTable()
    End Sub

    ''' <summary>
    ''' Steps run in this order: owner check, reader check, read the card ID and type, blacklist
    ''' check, format, encrypt and write block 0, write zeros to block 1, then insert or update the
    ''' CARD row. A status code other than 255 counts as failure, and every failure path re-enables
    ''' gbNewCard and returns False. Because data is ByRef, the caller's buffer is replaced by the
    ''' encrypted result and then zeroed.
    ''' </summary>
    Private Function IssueCard(ByRef data() As Byte) As Boolean
        Dim intError As Integer
        Dim intDevice As Integer, intPort As Integer
        Dim intResult As Integer, intSector As Integer, intLength As Integer
        Try
            If cboOwner.Text = "" Or cboOwner.SelectedValue Is Nothing Then
                MsgBox(My.Resources.msgSelectOwner)
                Return False
            End If
            ' The code treats 255 from both readers as no reader attached.
            If USBReader.AttachedDevice = 255 AndAlso PROX_USB_X_Reader.AttachedDevice = 255 Then
                MsgBox(My.Resources.DesktopReaderNotConnected, MsgBoxStyle.OkOnly)
                Return False
            End If
            ' The group stays disabled while the card is being written, so the user cannot start
            ' another issue.
            gbNewCard.Enabled = False
            Dim result As DesktopReader.ConstantsUSB.ReadIDResault = DesktopReadersDispatcher.GetCardID()
            If result.ErrorCode <> 255 Then
                MsgBox(My.Resources.ResourceManager.GetString("USBError" & result.ErrorCode.ToString))
                gbNewCard.Enabled = True
                Return False
            End If
            If result.MifareType <> DesktopReader.ConstantsUSB.MifareTypes.MifareClassic1K AndAlso
        result.MifareType <> DesktopReader.ConstantsUSB.MifareTypes.MifareClassic4K Then
                MsgBox(My.Resources.CardTypeWrong & vbCrLf & System.Enum.GetName(GetType(DesktopReader.ConstantsUSB.MifareTypes), result.MifareType))
                gbNewCard.Enabled = True
                Return False
            End If

            ' The card number is the first four bytes read as a little-endian UInt32. A 7-byte UID
            ' uses its converted 4-byte form.
            Dim int = If(result.UIDLength = DesktopReader.ConstantsUSB.UIDLengths.UID4bytes, BitConverter.ToUInt32(result.ID, 0), BitConverter.ToUInt32(result.IDConverted7to4, 0))
            If CheckIfBlacklisted(int) Then
                MsgBox(My.Resources.CardIsBlacklisted)
                gbNewCard.Enabled = True
                Return False
            End If

            If Not DesktopReadersDispatcher.FormatClassicCard(g_byteCardSector, 3, 13) Then
                gbNewCard.Enabled = True
                Return False
            End If

            ' The 16-byte block is 12 bytes of HEP followed by the 4-byte card UID. It is passed
            ' to fnEncrypt along with the command bytes.
            Dim dataWrite(15) As Byte
            Array.Copy(HEP, dataWrite, 12)

            Array.ConstrainedCopy(If(result.UIDLength = DesktopReader.ConstantsUSB.UIDLengths.UID4bytes, result.ID, result.IDConverted7to4),
                0, dataWrite, 12, 4)

            data = fnEncrypt(data, dataWrite)

            intError = DesktopReadersDispatcher.WriteMifareClassicBlock(96, 13, g_byteCardSector, 0, data)
            If intError <> 255 Then
                MsgBox(My.Resources.ErrorWritingBlock & "0" & vbCrLf & My.Resources.ResourceManager.GetString("USBError" & intError.ToString))
                gbNewCard.Enabled = True
                Return False
            End If
            ' Block 1 is overwritten with zeros.
            For k As Integer = 0 To 15
                data(k) = 0
            Next
            intError = DesktopReadersDispatcher.WriteMifareClassicBlock(96, 13, g_byteCardSector, 1, data)
            If intError <> 255 Then
                MsgBox(My.Resources.ErrorWritingBlock & "1" & vbCrLf & My.Resources.ResourceManager.GetString("USBError" & intError.ToString))
                gbNewCard.Enabled = True
                Return False
            End If

            MsgBox(My.Resources.msgBlacklistCardCreated)
            ' If the physical card already has a CARD row, it is reset and updated; otherwise a
            ' new row is inserted. Either way, BlacklistedCardID stores the card selected in the
            ' grid.
            cmd.CommandText = "select * from CARD where cardID = " & int
            FillTable("CARD")
            findRow = tblCard.Select("cardID = " & int)
            If findRow.Length = 0 Then
                cmd.CommandText = "insert into CARD (cardID,type,[User],issuedate,Operator,BlacklistedCardID) values (" & int &
                    "," & BLCardType & "," & cboOwner.SelectedValue.ToString & "," & "#" & Now.ToString("M/d/yyyy HH:mm", Globalization.CultureInfo.InvariantCulture) & "#" & ",'" & intOperator & "'," & dgvCards.CurrentRow.Cells("colCardID").Value.ToString & ")"
            Else
                Call ResetCard(int)
                cmd.CommandText = "update card set [User]=" & cboOwner.SelectedValue.ToString &
                 ",type=" & BLCardType & ",issuedate=#" & Now.ToString("M/d/yyyy HH:mm", Globalization.CultureInfo.InvariantCulture) & "#,Operator=" & intOperator & ",BlacklistedCardID=" & dgvCards.CurrentRow.Cells("colCardID").Value.ToString & " where cardID=" & int & ""
            End If
            Call ExecuteQuery()
            intUser = cboOwner.SelectedValue.ToString
            Call WriteProgramLOG("ISSUECARD", int, BLCardType)
        Catch ex As Exception
            MsgBox(System.Reflection.MethodInfo.GetCurrentMethod.Name & ", Exception: ," & ex.Message)
            gbNewCard.Enabled = True
            Return False
        End Try
        gbNewCard.Enabled = True
        Return True
    End Function

    Private Sub btnRemove_Click(sender As Object, e As EventArgs) Handles btnRemoveBL.Click
        If IsNothing(dgvCards.CurrentRow) Then
            Exit Sub
        End If

        Dim intCardID As UInteger = dgvCards.CurrentRow.Cells("colCardID").Value
        BLCardType = 70
        ' Packs the card ID little-endian, so 0x12345678 becomes bytes 78 56 34 12.
        data(0) = intCardID And &HFF
        data(1) = (intCardID >> 8) And &HFF
        data(2) = (intCardID >> 16) And &HFF
        data(3) = (intCardID >> 24) And &HFF

        ' Bytes 4 to 15 are type 70 followed by 0xFF filler. On success the selected card's
        ' blacklisted flag is set to 0.
        data(4) = 70
        For i = 5 To 15
            data(i) = &HFF
        Next
        Dim result As Boolean = IssueCard(data)
        If result = True Then
            cmd.CommandText = "update card set blacklisted = 0 where cardID = " & dgvCards.CurrentRow.Cells("colCardID").Value.ToString & ""
            Call ExecuteQuery()
            Call subFillTable()
        End If
    End Sub
    Private Sub btnClear_Click(sender As Object, e As EventArgs) Handles btnClearBL.Click
        If IsNothing(dgvCards.CurrentRow) Then
            Exit Sub
        End If

        Dim intCardID As UInteger = dgvCards.CurrentRow.Cells("colCardID").Value
        BLCardType = 71
        ' Bytes 0 to 3 hold 0xFF instead of a card ID. On success the update at 198 has no WHERE
        ' clause, so it resets the blacklisted flag on every CARD row.
        For i = 0 To 3
            data(i) = &HFF
        Next
        data(4) = 71
        For i = 5 To 15
            data(i) = &HFF
        Next
        Dim result As Boolean = IssueCard(data)
        If result = True Then
            cmd.CommandText = "update card set blacklisted = 0"
            Call ExecuteQuery()
            Call subFillTable()
        End If
    End Sub

    Private Sub btnAdd_Click(sender As Object, e As EventArgs) Handles btnAddBL.Click
        If IsNothing(dgvCards.CurrentRow) Then
            Exit Sub
        End If
        Dim intCardID As UInteger = dgvCards.CurrentRow.Cells("colCardID").Value
        BLCardType = 69
        data(0) = intCardID And &HFF
        data(1) = (intCardID >> 8) And &HFF
        data(2) = (intCardID >> 16) And &HFF
        data(3) = (intCardID >> 24) And &HFF

        data(4) = 69
        ' The end date is stored as year minus 2000, then month, then day; for example 2025-03-07
        ' becomes 25, 3, 7. Only years 2000 to 2255 fit the byte.
        data(5) = dtpToD.Value.Year - 2000
        data(6) = dtpToD.Value.Month
        data(7) = dtpToD.Value.Day

        For i = 8 To 15
            data(i) = &HFF
        Next
        Dim result As Boolean = IssueCard(data)
        If result = True Then
            ' On success the selected card is flagged and its end date is stored as an invariant
            ' M/d/yyyy date literal.
            cmd.CommandText = "update card set blacklisted = 1,blacklisteduntil=#" &
                       dtpToD.Value.Date.ToString("M/d/yyyy", Globalization.CultureInfo.InvariantCulture) & "#where cardID = " & dgvCards.CurrentRow.Cells("colCardID").Value.ToString & ""
            Call ExecuteQuery()
            Call subFillTable()
        End If
    End Sub

    ''' <summary>
    ''' Column n's header comes from resource frmBlackList_dgvCards plus n. Errors are skipped, so
    ''' the remaining columns still get their headers.
    ''' </summary>
    Private Sub subTekstVo_dgvCards()
        On Error Resume Next
        Dim intRed As Integer
        For intRed = 0 To dgvCards.Columns.Count - 1
            dgvCards.Columns(intRed).HeaderText = My.Resources.ResourceManager.GetString("frmBlackList_dgvCards" & intRed.ToString)
        Next
    End Sub

    Private Sub btnSearch_Click(sender As Object, e As EventArgs) Handles btnSearch.Click
        If cboOwner1.Text = Nothing And cboOperator.Text = Nothing And cboType.Text = Nothing And Not chkBlacklisted.Checked And txtCardID.Text = Nothing Then
            MsgBox("No search parameter selected")
            Exit Sub
        End If
        ' The base condition lets each filter below be appended with AND. It also leaves out card
        ' ID 0.
        searchQuery = " WHERE CARD.CARDID <> 0"
        ' Text typed into a combo without matching an item leaves SelectedValue as Nothing, and
        ' the search stops with a message.
        If cboOwner1.Text <> Nothing And IsNothing(cboOwner1.SelectedValue) Then
            MsgBox(My.Resources.msgNotValidOwner)
            Exit Sub
        ElseIf cboType.Text <> Nothing And IsNothing(cboType.SelectedValue) Then
            MsgBox(My.Resources.msgNotValidRtype)
            Exit Sub
        ElseIf cboOperator.Text <> Nothing And IsNothing(cboOperator.SelectedValue) Then
            MsgBox(My.Resources.msgNotValidOper)
            Exit Sub
        Else
            If cboOwner1.Text <> Nothing Then
                searchQuery &= " AND CARD.[USER] = " & cboOwner1.SelectedValue.ToString
            End If
            If cboType.Text <> Nothing Then
                searchQuery &= " AND TYPE = " & cboType.SelectedValue.ToString
            End If
            If cboOperator.Text <> Nothing Then
                searchQuery &= " AND OPERATOR = " & cboOperator.SelectedValue.ToString
            End If
            If chkBlacklisted.Checked = True Then
                ' Concatenating True produces the word True in the SQL text.
                searchQuery &= " AND BLACKLISTED = " & True
            End If

            If txtCardID.Text <> Nothing Then
                Dim searchCardID As Long
                ' If the text isn't numeric, searchCardID stays 0, and with the CARDID <> 0 base
                ' condition no rows match.
                Long.TryParse(txtCardID.Text, searchCardID)
                searchQuery &= " AND CARD.CARDID = " & searchCardID
            End If
            Call subFillTable()

        End If
    End Sub
    Private Sub ColorBlacklisted()
        For Each row As DataGridViewRow In dgvCards.Rows
            ' Only the owner-name cell of a blacklisted row is colored.
            If row.Cells("colBlacklisted").Value.ToString = "True" Then
                row.Cells(0).Style.BackColor = Color.Red
            End If
        Next
    End Sub

    Private Sub btnClear_Click_1(sender As Object, e As EventArgs) Handles btnReset.Click
        cboOwner1.Text = Nothing
        cboOperator.Text = Nothing
        cboType.Text = Nothing
        chkBlacklisted.Checked = False
        ' With an empty searchQuery the join has no WHERE clause, so every card is listed.
        searchQuery = ""
        Call subFillTable()
    End Sub

    Private Sub picHelp_Click(sender As Object, e As EventArgs) Handles picHelp.Click
        Try
            Dim HelpLoc As String
            ' Opens the help file for the current language setting, or the fixed fallback file if
            ' that one doesn't exist.
            HelpLoc = Application.StartupPath & "\Help\" & "CALRENO" & My.Settings.Language & ".chm"
            If System.IO.File.Exists(HelpLoc) Then
                Help.ShowHelp(Me, HelpLoc, HelpNavigator.Topic, "blacklistcards.html")
            Else
                Help.ShowHelp(Me, Application.StartupPath & "\Help\" & "PROAen.chm",
                HelpNavigator.Topic, "blacklistcards.html")
            End If
        Catch ex As Exception
            MsgBox("Error in " & Reflection.MethodInfo.GetCurrentMethod.Name & ", Exception:  ," & ex.Message)
        End Try
    End Sub

    Private Sub picHelp_MouseMove(sender As Object, e As MouseEventArgs) Handles picHelp.MouseMove
        picHelp.BackColor = Color.Aqua
    End Sub

    Private Sub picHelp_MouseLeave(sender As Object, e As EventArgs) Handles picHelp.MouseLeave
        picHelp.BackColor = Control.DefaultBackColor
    End Sub

    Private Sub dgvCards_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvCards.CellContentClick

    End Sub

    Private Sub dgvCards_CurrentCellChanged(sender As Object, e As EventArgs) Handles dgvCards.CurrentCellChanged
        ' Under Mono a row is entered while Rows.Add runs, before its values are set.
        If IsNothing(dgvCards.CurrentRow) OrElse IsNothing(dgvCards.CurrentRow.Cells("colValidTo").Value) Then Exit Sub
        If dgvCards.CurrentRow.Cells("colValidTo").Value.ToString = "" Then Exit Sub
        ' Copies the selected row's "blacklisted until" date into the picker, so adding a
        ' blacklist again reuses that date by default.
        dtpToD.Value = dgvCards.CurrentRow.Cells("colValidTo").Value
    End Sub
End Class
