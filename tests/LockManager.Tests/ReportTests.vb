''' <summary>
''' Each report of frmReports: the data it hands to the report holds the rows its filter selects.
''' </summary>
Public Class ReportTests
    Implements IDisposable

    ''' <summary>
    ''' The form under test is built once per test, after the inserts, so its lists and combo boxes
    ''' load the seeded users and card types.
    ''' </summary>
    Private ReadOnly reports As frmReports

    Public Sub New()
        Dim folder = AppDomain.CurrentDomain.BaseDirectory
        ' xUnit builds a new instance for each test, so every test starts from a fresh copy of the
        ' blank database; the last argument lets the copy overwrite the previous test's file.
        File.Copy(Path.Combine(folder, "Blank Database", "AccessLock.accdb"), Path.Combine(folder, "Database", "ReportTests.accdb"), True)
        g_SiteName = "ReportTests"
        ' Points the program's shared connection at the copied site file, which Exec and FillTable
        ' then use.
        ConnectionStringAccess(g_SiteName)
        cmd.CommandText = "SELECT * FROM OPERATORS"
        ' FillTable runs whatever query is in cmd.CommandText, so the text is set before each
        ' call; the cards test reads tblCardType afterwards and needs at least two rows there.
        FillTable("OPERATORS")
        cmd.CommandText = "SELECT * FROM CARDTYPE"
        FillTable("CARDTYPE")
        Exec("UPDATE DEPARTMENTS SET NAME = ? WHERE REDBR = ?", "Sales", 1)
        ' Both users belong to department 1. Anna is active and Boris is not, which the
        ' user-report tests depend on.
        Exec("INSERT INTO USERS (REDBR, NAME, DEPARTMENT, ACTIVE) VALUES (?, ?, ?, ?)", 1, "Anna", 1, True)
        Exec("INSERT INTO USERS (REDBR, NAME, DEPARTMENT, ACTIVE) VALUES (?, ?, ?, ?)", 2, "Boris", 1, False)
        reports = New frmReports
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' ToList takes a snapshot, because closing a form removes it from OpenForms while the loop
        ' runs.
        For Each f In Application.OpenForms.Cast(Of Form).ToList
            f.Close()
        Next
    End Sub

    ''' <summary>Runs the SQL on the program's own command, its values as parameters; a SELECT gives its first value.</summary>
    Private Shared Function Exec(ByVal sql As String, ByVal ParamArray values() As Object) As Object
        ' Exec shares the program's global cmd and con, so the parameters are cleared before and
        ' after; leftovers would otherwise be sent with the form's next query.
        cmd.CommandText = sql
        cmd.Parameters.Clear()
        For Each v In values
            ' The placeholders are positional, so values bind to the question marks in the order
            ' they are given.
            cmd.Parameters.AddWithValue("?", v)
        Next
        con.Open()
        Try
            ' Only SQL beginning with an uppercase SELECT returns a value, the first column of the
            ' first row, such as an ACTIONS ID; any other statement returns the affected row
            ' count.
            If sql.StartsWith("SELECT") Then Return cmd.ExecuteScalar
            Return cmd.ExecuteNonQuery
        Finally
            cmd.Parameters.Clear()
            con.Close()
        End Try
    End Function

    ''' <summary>Shows the form on the tab, lets the test set its filters, and returns the report's rows.</summary>
    Private Function Show(ByVal tab As TabPage, ByVal setFilters As Action) As DataTable
        ' The form is shown before the tab is chosen so the tab's controls exist; DoEvents lets
        ' the tab-change handling run before the filters are set.
        reports.Show()
        reports.tabPrint.SelectedTab = tab
        Application.DoEvents()
        setFilters()
        reports.btnShow.PerformClick()
        Application.DoEvents()
        ' rpt is the global report that btnShow fills; the first table of its data source is the
        ' rows it prints.
        Return rpt.DataSource.Tables(0)
    End Function

    <Fact>
    Public Sub CardsReportHoldsTheCardsOfTheChosenType()
        Dim typeA = tblCardType.Rows(0), typeB = tblCardType.Rows(1)
        Exec("INSERT INTO CARD (CARDID, TYPE, [USER], ISSUEDATE) VALUES (?, ?, ?, ?)", 11, typeA("CARDID"), 1, Now)
        Exec("INSERT INTO CARD (CARDID, TYPE, [USER], ISSUEDATE) VALUES (?, ?, ?, ?)", 12, typeB("CARDID"), 1, Now)
        Dim rows = Show(reports.tabRepCards, Sub()
                                              reports.cbAllCard.Checked = False
                                              ' The combo lists card types by the column named in
                                              ' gstrLanguageCol, so typeA's name is looked up in
                                              ' that column.
                                              reports.cboCardType.SelectedIndex = reports.cboCardType.FindStringExact(typeA(gstrLanguageCol).ToString)
                                          End Sub)
        ' Only card 11 must come back; card 12, of the other type, shows the filter excludes it.
        Assert.Equal({11L}, rows.AsEnumerable.Select(Function(r) CLng(r("cardID"))).ToArray)
    End Sub

    <Fact>
    Public Sub ProgramLogReportHoldsTheLoginRows()
        ' The action IDs are read from the database, so the log rows use whatever IDs the blank
        ' file gives those actions.
        Dim logIn = Exec("SELECT ID FROM ACTIONS WHERE ACTION = ?", "LogIn")
        Dim issue = Exec("SELECT ID FROM ACTIONS WHERE ACTION = ?", "Issuecard")
        Exec("INSERT INTO PROGRAMLOG ([TIME], [ACTION], OPERATOR) VALUES (?, ?, ?)", Now.AddHours(-1), logIn, 1)
        Exec("INSERT INTO PROGRAMLOG ([TIME], [ACTION], OPERATOR) VALUES (?, ?, ?)", Now.AddHours(-1), issue, 1)
        Dim rows = Show(reports.tabRepProgramLog, Sub() reports.rbActionLogin.Checked = True)
        ' UCase keeps the check independent of how the ACTION text is cased.
        Assert.Equal({"LOGIN"}, rows.AsEnumerable.Select(Function(r) UCase(r("ACTION").ToString)).ToArray)
    End Sub

    <Fact>
    Public Sub UsersShortReportHoldsTheChosenUser()
        Dim rows = Show(reports.tabRepUsers, Sub()
                                              reports.cbAllU.Checked = False
                                              ' Boris was inserted inactive, so the deleted-users
                                              ' box is ticked before he is picked.
                                              reports.cbUsersDeletedUsers.Checked = True
                                              reports.cboUser.SelectedIndex = reports.cboUser.FindStringExact("Boris")
                                          End Sub)
        Assert.Equal("UsersShort", rpt.Name)
        Assert.Equal({"Boris"}, rows.AsEnumerable.Select(Function(r) r("NAME").ToString).ToArray)
    End Sub

    <Fact>
    Public Sub UsersDetailedReportHoldsTheActiveUsers()
        Dim rows = Show(reports.tabRepUsers, Sub() reports.rbDetailed.Checked = True)
        Assert.Equal("UsersDetailed", rpt.Name)
        ' Anna, who is active, is listed and Boris, who is inactive, is not.
        Assert.Equal({"Anna"}, rows.AsEnumerable.Select(Function(r) r("NAME").ToString).ToArray)
    End Sub

    <Fact>
    Public Sub EventLogReportHoldsTheUserCardEvents()
        ' Card 11, type 22, belongs to user 1 (Anna). The first event is on that card, while the
        ' second carries card 0 and type 5 and must be left out by the user filter.
        Exec("INSERT INTO CARD (CARDID, TYPE, [USER], ISSUEDATE) VALUES (?, ?, ?, ?)", 11, 22, 1, Now)
        Exec("INSERT INTO EVENTLOG (EVENTID, CARDID, DATUM, CARDTYPE, PUBROOMID) VALUES (?, ?, ?, ?, ?)", 1, 11, Now.AddHours(-1), 22, 1)
        Exec("INSERT INTO EVENTLOG (EVENTID, CARDID, DATUM, CARDTYPE, PUBROOMID) VALUES (?, ?, ?, ?, ?)", 1, 0, Now.AddHours(-1), 5, 1)
        Dim rows = Show(reports.tabRepEventLog, Sub() reports.rbEventUser.Checked = True)
        Assert.Equal({"Anna"}, rows.AsEnumerable.Select(Function(r) r("OWNER").ToString).ToArray)
    End Sub

End Class
