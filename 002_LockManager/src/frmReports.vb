' Builds Crystal Reports on cards, users, the program log and the event log, using filter controls
' on four tabs. On load the form sets its captions from resources and fills shared tables through
' cmd and FillTable. It then binds the combo boxes and the department grid to those tables and
' sets a default date window. On Show, the click handler takes the branch for the tab that accepts
' focus and checks the chosen combo values. It then builds a WHERE clause and a caption text piece
' by piece, fills a DataSet through an OleDbDataAdapter over cmd, gives it to rpt and opens
' frmPrint. The checkbox handlers disable each combo or grid while its "all" option is ticked,
' matching the click handler, which reads them only when "all" is clear.
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Data.SqlClient
Imports System.IO
Imports System.Data.OleDb
Imports System.ComponentModel
Imports System.Globalization


Public Class frmReports

    ''' <summary>
    ''' Every tab, group box, check box, radio button and grid header takes its caption from
    ''' My.Resources, so the form's language follows the loaded resource set; InitializeComponent
    ''' must run first because it creates the controls being relabelled.
    ''' </summary>
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.Text = My.Resources.frmReports_Text
        tabRepCards.Text = My.Resources.tabRepCards
        cbAllCard.Text = My.Resources.AllCardTypes
        cbCardsActiveUsers.Text = My.Resources.ShowActiveUsers
        cbCardsDeletedUsers.Text = My.Resources.ShowDeletedUsers

        tabRepUsers.Text = My.Resources.tabRepUsers
        gbUsers.Text = My.Resources.gbUsers
        cbAllU.Text = My.Resources.cbAllU
        gbReportType.Text = My.Resources.gbReportType
        rbShort.Text = My.Resources.rbShort
        rbDetailed.Text = My.Resources.rbDetailed
        gbDepartment.Text = My.Resources.gbDepartment
        cbAllD.Text = My.Resources.cbAllD
        colDepartment.HeaderText = My.Resources.lblDepartment
        colSelect.HeaderText = My.Resources.colSelect
        cbUsersActiveUsers.Text = My.Resources.ShowActiveUsers
        cbUsersDeletedUsers.Text = My.Resources.ShowDeletedUsers

        tabRepProgramLog.Text = My.Resources.tabRepProgramLog
        gbPeriod.Text = My.Resources.gbPeriod
        lblFrom.Text = My.Resources.lblFrom
        lblTo.Text = My.Resources.lblTo
        gbAction.Text = My.Resources.gbAction
        rbActionAll.Text = My.Resources.rbActionAll
        rbActionCard.Text = My.Resources.rbActionCard
        rbActionLogin.Text = My.Resources.rbActionLogin
        rbActionHardware.Text = My.Resources.rbActionHardware
        gbOperator.Text = My.Resources.gbOperator
        cbAllOpPLog.Text = My.Resources.cbAllOpPLog
        lblName1.Text = My.Resources.lblName1

        tabRepEventLog.Text = My.Resources.tabRepEventLog
        gbPeriodEvent.Text = My.Resources.gbPeriodEvent
        lblFromEvent.Text = My.Resources.lblFromEvent
        lblToEvent.Text = My.Resources.lblToEvent
        gbUserEvent.Text = My.Resources.gbUserEvent
        cbAllEventUser.Text = My.Resources.cbAllEventUser
        cbEventsActiveUsers.Text = My.Resources.ShowActiveUsers
        cbEventsDeletedUsers.Text = My.Resources.ShowDeletedUsers

        gbEventCardType.Text = My.Resources.gbEventCardType
        rbEventAll.Text = My.Resources.rbEventAll
        rbEventUser.Text = My.Resources.rbEventUser
        rbEventMaint.Text = My.Resources.rbEventMaint
        gbEventType.Text = My.Resources.gbEventType
        rbEventTypeAll.Text = My.Resources.rbEventTypeAll
        rbEventTypeSuccess.Text = My.Resources.rbEventTypeSuccess
        rbEventTypeFail.Text = My.Resources.rbEventTypeFail
        gbReadEventsCard.Text = My.Resources.gbReadEventsCard
        btnReadEvents.Text = My.Resources.btnReadEvents
        gbReadEvents.Text = My.Resources.gbReadEvents
        gbReaderEvent.Text = My.Resources.gbReaderEvent
        cbAllEventDoor.Text = My.Resources.cbAllEventDoor

        btnShow.Text = My.Resources.btnShow

        btnExit.Text = My.Resources.btnExit

    End Sub

    ''' <summary>
    ''' Each SELECT is put on the shared cmd before the FillTable call that names its table, so the
    ''' order inside each pair matters; the combo boxes are bound after their tables have been
    ''' filled.
    ''' </summary>
    Private Sub frmPrintOptions_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The read-events group is hidden every time the form loads.
        gbReadEvents.Visible = False

        g_FormSettings(Me)
        cmd.CommandText = "select * from CardType"
        FillTable("CARDTYPE")
        cboCardType.DataSource = tblCardType
        ' The display text comes from the CardType column named by gstrLanguageCol, so names
        ' appear in the current language, while CARDID is the value later placed in the card
        ' filter.
        cboCardType.DisplayMember = gstrLanguageCol
        cboCardType.ValueMember = "CARDID"
        cboCardType.SelectedIndex = 0

        cboOperator.DataSource = tblOperators
        cboOperator.DisplayMember = "NAME"   'used in cpmbo box
        cboOperator.ValueMember = "redbr"
        ' An empty table has no item to select and setting index 0 would throw, so the text is
        ' cleared instead.
        If cboOperator.Items.Count = 0 Then
            cboOperator.Text = Nothing
        Else
            cboOperator.SelectedIndex = 0
        End If

        cmd.CommandText = "select * from departments"
        FillTable("DEPARTMENTS")
        cmd.CommandText = "select * from ProgramLog"
        FillTable("PROGRAMLOG")
        cmd.CommandText = "select * from LOCKS"
        FillTable("LOCKS")
        cboDoorEvent.DataSource = tblLocks
        cboDoorEvent.DisplayMember = "NAME"   'used in cpmbo box
        cboDoorEvent.ValueMember = "LOCKID"
        If cboDoorEvent.Items.Count = 0 Then
            cboDoorEvent.Text = Nothing
        Else
            cboDoorEvent.SelectedIndex = 0
        End If

        cmd.CommandText = "SELECT * FROM USERS"
        FillTable("USERS")
        cboUser.DataSource = tblUsers
        cboUser.DisplayMember = "NAME"   'used in cpmbo box
        cboUser.ValueMember = "REDBR"
        If cboUser.Items.Count = 0 Then
            cboUser.Text = Nothing
        Else
            cboUser.SelectedIndex = 0
        End If

        cboEventUser.DataSource = tblUsers
        cboEventUser.DisplayMember = "NAME"   'used in cpmbo box
        cboEventUser.ValueMember = "REDBR"
        If cboEventUser.Items.Count = 0 Then
            cboEventUser.Text = Nothing
        Else
            cboEventUser.SelectedIndex = 0
        End If

        ' Default window: From moves back one month and To forward one day from the pickers'
        ' starting values. If both start on day 15, From becomes day 15 of the previous month and
        ' To becomes day 16. Moving From earlier cannot trigger the From/To guard below.
        dtpFromLogDate.Value = dtpFromLogDate.Value.AddMonths(-1)
        dtpToLogDate.Value = dtpToLogDate.Value.AddDays(1)

        dtpFromEventDate.Value = dtpFromEventDate.Value.AddMonths(-1)
        dtpToEventDate.Value = dtpToEventDate.Value.AddDays(1)

        'popunjavanje datagrid-a department
        dgvDepartment.Rows.Clear()
        ' Each grid row holds the department RedBr in the first column, then its name, then an
        ' unticked select flag; the first column is hidden once the grid is filled.
        For Each row As DataRow In tblDepartments.Rows
            dgvDepartment.Rows.Add(row("RedBr").ToString, row("Name").ToString, False)
        Next
        'kada popunimo, onda sakrijemo stupac redbr
        dgvDepartment.Columns(0).Visible = False
        ' Ticking All departments raises CheckedChanged if the box was clear, which disables the
        ' grid, so a fresh form reports on every department.
        cbAllD.Checked = True
    End Sub


    ''' <summary>
    ''' The button is disabled for the whole run, and every validation exit turns it back on before
    ''' leaving; otherwise the button would stay unusable after a message box.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShow.Click
        btnShow.Enabled = False
        Dim strFilter As String = ""
        Dim da As New OleDbDataAdapter
        Dim ds As New DataSet
        rpt = New ReportDocument
        ' The qualified name of the language column in CardType, returned as CARDTYPE by the cards
        ' and program-log queries.
        Dim strCardTypeName = "Cardtype." + gstrLanguageCol
        Dim strDateInterval As String = ""
        Dim ttxt As CrystalDecisions.CrystalReports.Engine.TextObject = Nothing

        Dim strMaintainer As String = ""
        ' Focus returns True only when the tab page actually takes input focus, which a hidden tab
        ' page cannot do, so the branch taken follows the tab the user has open; the first tab
        ' that succeeds wins.
        If tabRepCards.Focus Then
            rpt.Load(My.Application.Info.DirectoryPath & "\reports\Cards.rpt")
            ' Each report holds a text object named txtTitle in its second section (index 1); it
            ' receives strMaintainer, the summary of the chosen filters.
            ttxt = rpt.ReportDefinition.Sections(1).ReportObjects("txtTitle")

            ' When a single card type is wanted, an empty box text or a missing selected value
            ' stops the run before any query executes.
            If cbAllCard.Checked = False Then
                If cboCardType.Text = "" Or IsNothing(cboCardType.SelectedValue) Then
                    MsgBox(My.Resources.msgNotValidCardType)
                    btnShow.Enabled = True
                    Exit Sub
                End If
            End If
            If cbAllCard.Checked Then

                strMaintainer = My.Resources.gbCardType & ": " & cbAllCard.Text & vbNewLine
            Else
                ' The card type ID goes through CLng before being joined into the SQL text; a
                ' selected value of 5 gives WHERE CARD.TYPE = 5.
                strFilter = "WHERE CARD.TYPE = " & CLng(cboCardType.SelectedValue) & ""
            End If
            ' Only Active ticked keeps Users.Active = true, only Deleted ticked keeps false, and
            ' both or neither add no clause. The clause starts with WHERE or AND depending on
            ' whether a card-type filter already exists.
            If cbCardsActiveUsers.Checked Then
                If cbCardsDeletedUsers.Checked = False Then
                    If strFilter.Length = 0 Then
                        strFilter = "WHERE Users.Active = true"
                    Else
                        strFilter = strFilter & " AND Users.Active = true"
                    End If
                End If
            Else
                If cbCardsDeletedUsers.Checked Then
                    If strFilter.Length = 0 Then
                        strFilter = "WHERE Users.Active = false"
                    Else
                        strFilter = strFilter & " AND Users.Active = false"
                    End If
                End If
            End If
            ' The left joins keep cards that have no operator, card type or owner; rows are sorted
            ' by issue date.
            cmd.CommandText = "select " + _
                strCardTypeName + " as CARDTYPE,operators.Name as OPERATOR,USERS.NAME as OWNER, card.issuedate as ISSUEDATE,card.validfrom as VALIDFROM, card.validto as VALIDTO,blacklisted,blacklistedUntil, card.cardID from (((card left join operators on card.operator=operators.redbr) left join cardtype on card.type=cardtype.cardid) left join Users on card.[user]=users.redbr) " & strFilter & " order by issuedate asc"
            ttxt.Text = strMaintainer
            da.SelectCommand = cmd
            da.Fill(ds, "Cards")
            rpt.SetDataSource(ds)
        ElseIf tabRepProgramLog.Focus Then
            rpt.Load(My.Application.Info.DirectoryPath & "\reports\ProgramLog.rpt")
            ttxt = rpt.ReportDefinition.Sections(1).ReportObjects("txtTitle")
            If cbAllOpPLog.Checked = False Then
                If cboOperator.Text = "" Or IsNothing(cboOperator.SelectedValue) Then
                    MsgBox(My.Resources.msgNotValidCardType)
                    btnShow.Enabled = True
                    Exit Sub
                End If
            End If
            ' The day comes from the date picker and the hour, minute and second from the separate
            ' time picker; the filter text below keeps only hours and minutes.
            Dim dtpFLD As Date = New DateTime(dtpFromLogDate.Value.Year, dtpFromLogDate.Value.Month, dtpFromLogDate.Value.Day, dtpFromLogTime.Value.Hour, dtpFromLogTime.Value.Minute, dtpFromLogTime.Value.Second)
            Dim dtpTLD As Date = New DateTime(dtpToLogDate.Value.Year, dtpToLogDate.Value.Month, dtpToLogDate.Value.Day, dtpToLogTime.Value.Hour, dtpToLogTime.Value.Minute, dtpToLogTime.Value.Second)
            ' Bounds are written as #M/d/yyyy HH:mm# literals in the invariant culture, so the
            ' month-first order and separators stay fixed in any locale; day 3 of month 2 at
            ' 14:05:30 becomes #2/3/yyyy 14:05#. This clause always opens the WHERE, so every
            ' later piece starts with AND.
            strDateInterval = "WHERE TIME >= #" & dtpFLD.ToString("M/d/yyyy HH:mm", CultureInfo.InvariantCulture) & "# And TIME <= #" & dtpTLD.ToString("M/d/yyyy HH:mm", CultureInfo.InvariantCulture) & "#"

            ' The caption uses the local ToString form of both bounds, not the invariant form used
            ' in the query.
            strMaintainer = strMaintainer & My.Resources.repBetween & " " & dtpFLD.ToString & "   " & dtpTLD.ToString & vbNewLine

            Dim strDescription As String = My.Resources.repAction & ":"


            ' Each action option adds one clause on ACTIONS.ACTION, and All only excludes empty
            ' action names. When no option is checked, no action clause or caption line is added.
            If rbActionCard.Checked Then
                strFilter = strFilter & "AND ACTIONS.ACTION = 'Issuecard'"
                strMaintainer = strMaintainer & strDescription & rbActionCard.Text
            ElseIf rbActionHardware.Checked Then
                strFilter = strFilter & "AND (ACTIONS.ACTION = 'DeleteRoom' OR ACTIONS.ACTION = 'EditRoom')"
                strMaintainer = strMaintainer & strDescription & rbActionHardware.Text
            ElseIf rbActionLogin.Checked Then
                strFilter = strFilter & "AND (ACTIONS.ACTION = 'LogIn' OR ACTIONS.ACTION = 'LogOut')"
                strMaintainer = strMaintainer & strDescription & rbActionLogin.Text
            ElseIf rbActionAll.Checked Then
                strFilter = strFilter & "AND ACTIONS.ACTION <> ''"
                strMaintainer = strMaintainer & strDescription & rbActionAll.Text
            End If

            ' A single operator adds a filter on its converted ID and puts the operator name in
            ' the caption after the same action label text.
            If cbAllOpPLog.Checked = False Then
                strFilter = strFilter & " AND PROGRAMLOG.OPERATOR = " & CLng(cboOperator.SelectedValue)
                strMaintainer = strMaintainer & vbNewLine & strDescription & cboOperator.Text
            End If

            ' strFilter is appended directly after strDateInterval and depends on its leading AND.
            ' The four left joins keep log rows whose action, operator, card type or user has no
            ' match.
            cmd.CommandText = "select TIME,actions.action as [ACTION],operators.NAME as OPERATOR," + _
                strCardTypeName + " as CARDTYPE,USERS.NAME AS [USER] from ((((programlog left join actions on programlog.action=actions.id) left join operators on programlog.operator=operators.redbr) left join cardtype on programlog.cardtype=cardtype.cardid) LEFT JOIN USERS ON USERS.REDBR=PROGRAMLOG.[USER]) " & strDateInterval & strFilter & " order by time asc"
            ttxt.Text = strMaintainer
            da.SelectCommand = cmd
            da.Fill(ds, "ProgramLog")
            rpt.SetDataSource(ds)

        ElseIf tabRepUsers.Focus Then

            ' Collects the RedBr of every ticked department row, each passed through CLng so the
            ' IN list holds plain integers. The list is built even when All departments is ticked,
            ' but it is not used then.
            Dim selectedRedBr As New List(Of String)()
            'ISCITAJ VRIJEDNOSTI ROWA KOJIMA JE SELECTED = TRUE. Dodaj to u novu listu. Odatle vadi u querry. Radi i za sve i za neke.

            For Each oRow As DataGridViewRow In dgvDepartment.Rows
                If CBool(oRow.Cells("colSelect").Value) Then
                    selectedRedBr.Add(CLng(oRow.Cells("colRedBr").Value).ToString)
                End If
            Next

            ' The department clause always creates the WHERE. With All ticked, or no row ticked,
            ' it keeps every department whose RedBr is not 0; ticked rows with RedBr 3 and 7 give
            ' IN (3, 7). Users with no department are dropped, because a NULL RedBr fails either
            ' comparison.
            If cbAllD.Checked Then
                strFilter = " WHERE DEPARTMENTS.REDBR <> 0"
            ElseIf cbAllD.Checked = False And selectedRedBr.Count = 0 Then
                strFilter = " WHERE DEPARTMENTS.REDBR <> 0"
            ElseIf selectedRedBr.Count > 0 Then
                strFilter = " WHERE DEPARTMENTS.REDBR IN (" & Join(selectedRedBr.ToArray(), ", ") & ")"
            End If

            'OVDJE UCITAJ REPORT I POSTAVI GA NA TABREPUSERS
            If rbShort.Checked Then
                ' The report-type option picks the short or the detailed layout; both are filled
                ' by the same query below.
                rpt.Load(My.Application.Info.DirectoryPath & "\Reports\UsersShort.rpt")
            ElseIf rbDetailed.Checked Then
                rpt.Load(My.Application.Info.DirectoryPath & "\Reports\UsersDetailed.rpt")
            End If
            ttxt = rpt.ReportDefinition.Sections(1).ReportObjects("txtTitle")
            If cbAllU.Checked = False Then
                If cboUser.Text = "" Or IsNothing(cboUser.SelectedValue) Then
                    MsgBox(My.Resources.msgUserNotValid)
                    btnShow.Enabled = True
                    Exit Sub
                End If
            End If

            ' A single user narrows the result to that user's RedBr, on top of the department
            ' clause.
            If cbAllU.Checked = False Then strFilter = strFilter & " AND USERS.REDBR = " & CLng(cboUser.SelectedValue)

            ' The same active/deleted rule as on the cards tab, but always with AND, because the
            ' department clause already supplies the WHERE.
            If cbUsersActiveUsers.Checked Then
                If cbUsersDeletedUsers.Checked = False Then
                    strFilter = strFilter & " AND Users.Active = true"
                End If
            Else
                If cbUsersDeletedUsers.Checked Then
                    strFilter = strFilter & " AND Users.Active = false"
                End If
            End If

            'REPORTS U CRYSTALU
            cmd.CommandText = "SELECT USERS.NAME AS NAME, ACCESSLEVELS.NAME AS ACCESSLEVEL, DEPARTMENTS.NAME AS DEPARTMENT, USERS.DETAILS AS DETAILS,USERS.TEL AS TEL,USERS.EMAIL AS EMAIL,USERS.ADDRESS AS ADDRESS, USERS.VALIDFROM AS VALIDFROM, USERS.VALIDTO AS VALIDTO FROM ((USERS LEFT JOIN DEPARTMENTS ON DEPARTMENTS.REDBR=USERS.DEPARTMENT) LEFT JOIN ACCESSLEVELS ON ACCESSLEVELS.REDBR =  USERS.ACCESSLEVEL)" & strFilter
            ' On this tab the title shows only the report type, not the filters.
            If rbShort.Checked Then
                ttxt.Text = rbShort.Text

            Else
                ttxt.Text = rbDetailed.Text
            End If
            da.SelectCommand = cmd
            da.Fill(ds, "Users")
            rpt.SetDataSource(ds)

            '*********** END TAB REP USERS

        ElseIf tabRepEventLog.Focus Then 'Ako je izvjestaj Eventlog
            rpt.Load(My.Application.Info.DirectoryPath & "\reports\EventLog.rpt")
            ttxt = rpt.ReportDefinition.Sections(1).ReportObjects("txtTitle")


            ' Unlike the other tabs, only the selected value is checked here, not the box text.
            If cbAllEventUser.Checked = False Then
                If IsNothing(cboEventUser.SelectedValue) Then
                    MsgBox(My.Resources.msgUserNotValid)
                    btnShow.Enabled = True
                    Exit Sub
                End If

            End If
            If cbAllEventDoor.Checked = False Then
                If IsNothing(cboDoorEvent.SelectedValue) Then
                    MsgBox(My.Resources.msgSelectValidLock)
                    btnShow.Enabled = True
                    Exit Sub
                End If
            End If

            ' A caption line for the user and one for the lock are written in both branches. The
            ' filters start with "and" because the date clause supplies the WHERE.
            If cbAllEventUser.Checked Then
                strMaintainer = strMaintainer & My.Resources.lblUser & ":" & cbAllEventUser.Text & vbNewLine
            Else
                ' An event is tied to a user through the card that produced it, via CARD.[USER].
                strFilter = strFilter & " and CARD.[USER] = " & CLng(cboEventUser.SelectedValue)
                strMaintainer = strMaintainer & My.Resources.lblUser & ":" & cboEventUser.Text & vbNewLine
            End If
            If cbAllEventDoor.Checked Then
                strMaintainer = strMaintainer & My.Resources.gbReaderEvent & ":" & cbAllEventDoor.Text & vbNewLine
            Else
                ' The lock filter matches EVENTLOG.PUBROOMID against the LOCKID value held by
                ' cboDoorEvent.
                strFilter = strFilter & " and EVENTLOG.PUBROOMID = " & CLng(cboDoorEvent.SelectedValue)
                strMaintainer = strMaintainer & My.Resources.gbReaderEvent & ":" & cboDoorEvent.Text & vbNewLine
            End If
            Dim dtpFLE As DateTime = New DateTime(dtpFromEventDate.Value.Year, dtpFromEventDate.Value.Month, dtpFromEventDate.Value.Day, dtpFromEventTime.Value.Hour, dtpFromEventTime.Value.Minute, dtpFromEventTime.Value.Second)
            Dim dtpTLE As DateTime = New DateTime(dtpToEventDate.Value.Year, dtpToEventDate.Value.Month, dtpToEventDate.Value.Day, dtpToEventTime.Value.Hour, dtpToEventTime.Value.Minute, dtpToEventTime.Value.Second)
            ' Uses the same invariant #M/d/yyyy HH:mm# form as the program log, on the DATUM
            ' column.
            strDateInterval = "WHERE DATUM >= #" & dtpFLE.ToString("M/d/yyyy HH:mm", CultureInfo.InvariantCulture) & "# And DATUM <= #" & dtpTLE.ToString("M/d/yyyy HH:mm", CultureInfo.InvariantCulture) & "#"

            strMaintainer = strMaintainer & My.Resources.repBetween & " " & dtpFLE.ToString & "   " & dtpTLE.ToString & vbNewLine
            ' *********ZA TYPE*********
            If rbEventAll.Checked Then
                strMaintainer = strMaintainer & My.Resources.gbCardType & ":" & rbEventAll.Text & vbNewLine
            Else
                ' The card-type options split on EVENTLOG.CARDTYPE: one keeps only type 22, the
                ' other keeps every other type, and All adds no clause.
                If rbEventUser.Checked Then
                    strFilter = strFilter & " and EVENTLOG.CARDTYPE = 22"
                    strMaintainer = strMaintainer & My.Resources.gbCardType & ":" & rbEventUser.Text & vbNewLine
                ElseIf rbEventMaint.Checked Then
                    strFilter = strFilter & " and EVENTLOG.CARDTYPE <> 22"
                    strMaintainer = strMaintainer & My.Resources.gbCardType & ":" & rbEventMaint.Text & vbNewLine
                End If
            End If
            ' *********ZA EVENTS*********
            If rbEventTypeAll.Checked Then
                strMaintainer = strMaintainer & My.Resources.gbEventType & ":" & rbEventTypeAll.Text
            Else
                If rbEventTypeFail.Checked Then
                    ' The fail and success clauses are exact complements over whole-number
                    ' EVENTIDs. Success is any ID below 210, 255, or 238 to 242; fail is every
                    ' other ID above 209. So 240 counts as success and 230 as fail.
                    strFilter = strFilter & " and (EVENTLOG.EVENTID > 209 AND EVENTLOG.EVENTID NOT BETWEEN 238 AND 242 AND EVENTLOG.EVENTID <> 255)"
                    strMaintainer = strMaintainer & My.Resources.gbEventType & ":" & rbEventTypeFail.Text
                Else
                    If rbEventTypeSuccess.Checked Then
                        strFilter = strFilter & " and (EVENTLOG.EVENTID < 210 OR EVENTLOG.EVENTID = 255 OR EVENTLOG.EVENTID BETWEEN 238 AND 242)"
                        strMaintainer = strMaintainer & My.Resources.gbEventType & ":" & rbEventTypeSuccess.Text
                    End If
                End If
            End If
            ' Active/deleted filtering only restricts rows whose CARDTYPE is 22; every other card
            ' type passes regardless of the owner's state, even when no user matches.
            If cbEventsActiveUsers.Checked Then
                If cbEventsDeletedUsers.Checked = False Then
                    strFilter = strFilter & " AND ((Users.Active = true) OR (EventLog.CardType <> 22))"
                End If
            Else
                If cbEventsDeletedUsers.Checked Then
                    strFilter = strFilter & " AND ((Users.Active = false) OR (EventLog.CardType <> 22))"
                End If
            End If
            'CARDTYPE i EVENTID su lokalizirane kolone
            Dim strCardTypeEventLog = "CARDTYPE." + gstrLanguageCol + " AS CARDTYPE"
            ' Card type and event type names come from the column named by gstrLanguageCol and are
            ' aliased CARDTYPE and EVENTID, so the report gets text where the log stores numbers.
            Dim strEventTypeEventLog = "EVENTTYPE." + gstrLanguageCol + " AS EVENTID"
            ' Five left joins keep events with no matching card, lock, user, event type or card
            ' type; rows come out in time order.
            cmd.CommandText = "SELECT USERS.NAME AS OWNER,EVENTLOG.DATUM AS DATUM, " + strCardTypeEventLog + "," + strEventTypeEventLog + ", LOCKS.NAME AS ROOM " + _
                    "FROM (((((EVENTLOG LEFT JOIN CARD ON CARD.CARDID=EVENTLOG.CARDID) LEFT JOIN LOCKS ON LOCKS.LOCKID=EVENTLOG.PUBROOMID) LEFT JOIN USERS ON CARD.[USER]=USERS.REDBR) " + _
                    "LEFT JOIN EVENTTYPE ON EVENTTYPE.EVENTID=EVENTLOG.EVENTID) LEFT JOIN CARDTYPE ON CARDTYPE.CARDID=EVENTLOG.CARDTYPE) " & strDateInterval & strFilter & " ORDER BY DATUM ASC"
            ttxt.Text = strMaintainer
            da.SelectCommand = cmd
            da.Fill(ds, "EventLog")
            rpt.SetDataSource(ds)

        End If

        ' At this point rpt holds the loaded report and its data set from whichever branch ran;
        ' frmPrint is shown after that.
        frmPrint.Show()
        btnShow.Enabled = True

    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Close()

    End Sub

    ''' <summary>
    ''' The combo is disabled while All is ticked, matching the click handler, which reads it only
    ''' when All is clear.
    ''' </summary>
    Private Sub cbAllCard_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbAllCard.CheckedChanged
        If cbAllCard.Checked Then
            cboCardType.Enabled = False
        Else
            cboCardType.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Same pairing for the users tab: cboUser is read only while All users is clear.
    ''' </summary>
    Private Sub cbAllU_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbAllU.CheckedChanged
        If cbAllU.Checked Then
            cboUser.Enabled = False
        Else
            cboUser.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Keeps To at least one day after From: setting From to day 10 while To is day 9 moves To to
    ''' day 11. Setting To here raises dtpToLog_ValueChanged, which then finds From earlier and
    ''' stops.
    ''' </summary>
    Private Sub dtpFromLog_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpFromLogDate.ValueChanged
        'if from date is not before to date, keep 1 day difference
        If dtpFromLogDate.Value >= dtpToLogDate.Value Then
            dtpToLogDate.Value = dtpFromLogDate.Value.AddDays(1)
        End If
    End Sub
    ''' <summary>
    ''' The same guard runs when To changes: if To is moved onto or before From, it is reset to From
    ''' plus one day.
    ''' </summary>
    Private Sub dtpToLog_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpToLogDate.ValueChanged
        'if from date is not before to date, keep 1 day difference
        If dtpFromLogDate.Value >= dtpToLogDate.Value Then
            dtpToLogDate.Value = dtpFromLogDate.Value.AddDays(1)
        End If
    End Sub

    ''' <summary>
    ''' The grid is read only while All is clear, so it is disabled while All is ticked; existing
    ''' row ticks are kept.
    ''' </summary>
    Private Sub cbAllD_CheckedChanged(sender As Object, e As EventArgs) Handles cbAllD.CheckedChanged
        If cbAllD.Checked Then
            dgvDepartment.Enabled = False
        Else
            dgvDepartment.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' A click on any cell of a row flips that row's select flag, not only clicks on the check box
    ''' column; header clicks have RowIndex -1 and are ignored. The test compares text, and the
    ''' False stored at load reads as "False".
    ''' </summary>
    Private Sub dgvDepartment_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvDepartment.CellClick

        If e.RowIndex < 0 OrElse dgvDepartment.CurrentRow Is Nothing Then Exit Sub
        If dgvDepartment.CurrentRow.Cells("colselect").Value.ToString = "False" Then
            dgvDepartment.CurrentRow.Cells("colselect").Value = True
        Else
            dgvDepartment.CurrentRow.Cells("colselect").Value = False
        End If

    End Sub

    ''' <summary>
    ''' The operator text is cleared as well as disabled, so no stale operator name stays visible
    ''' while All operators applies.
    ''' </summary>
    Private Sub cbAllOpPLog_CheckedChanged(sender As Object, e As EventArgs) Handles cbAllOpPLog.CheckedChanged
        If cbAllOpPLog.Checked Then
            cboOperator.Text = ""
            cboOperator.Enabled = False
        Else
            cboOperator.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Opens the Reports.html topic from a help file named with the language setting, falling back
    ''' to PROAen.chm when that file does not exist; any exception is shown in a message box with
    ''' the method name instead of being raised.
    ''' </summary>
    Private Sub btnHelp1_Click(sender As Object, e As EventArgs) Handles btnHelp1.Click
        Try
            Dim HelpFile As String = Application.StartupPath & "\Help\CALRENO" & My.Settings.Language & ".chm"
            If System.IO.File.Exists(HelpFile) Then
                Help.ShowHelp(Me, HelpFile, HelpNavigator.Topic, "Reports.html")
            Else
                Help.ShowHelp(Me, Application.StartupPath & "\Help\PROAen.chm", HelpNavigator.Topic, "Reports.html")
            End If
        Catch ex As Exception
            MsgBox("Error in " & System.Reflection.MethodInfo.GetCurrentMethod.Name & ", Exception:  ," & ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' As with the operator box, the user text is cleared and the box disabled; the click handler
    ''' then adds no user filter.
    ''' </summary>
    Private Sub cbAllEventEmployee_CheckedChanged(sender As Object, e As EventArgs) Handles cbAllEventUser.CheckedChanged
        If cbAllEventUser.Checked Then
            cboEventUser.Text = ""
            cboEventUser.Enabled = False
        Else
            cboEventUser.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Same handling for the lock box: while All locks is ticked, no PUBROOMID filter is added and
    ''' the caption names All.
    ''' </summary>
    Private Sub cbAllEventDoor_CheckedChanged(sender As Object, e As EventArgs) Handles cbAllEventDoor.CheckedChanged
        If cbAllEventDoor.Checked Then
            cboDoorEvent.Text = ""
            cboDoorEvent.Enabled = False
        Else
            cboDoorEvent.Enabled = True
        End If
    End Sub

End Class
