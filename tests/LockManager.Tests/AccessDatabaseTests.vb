Imports System.Globalization
Imports System.IO.Compression
Imports LockManager

''' <summary>
''' modDB and modDataTables as the program calls them, on a copy of the blank site database, through
''' the Access database engine's stand-in; and an .xlsx sheet read as frmImportUsers reads it.
''' </summary>
Public Class AccessDatabaseTests

    Private ReadOnly folder As String = AppDomain.CurrentDomain.BaseDirectory

    Public Sub New()
        ' xUnit builds a new instance of the class for each test, so this constructor runs before
        ' every test. Overwriting the copy with the blank site database means each test starts
        ' from the same blank site, whatever an earlier test inserted or updated.
        ' ConnectionStringAccess takes the file's base name, which matches the copied
        ' AccessDatabaseTests.accdb.
        File.Copy(Path.Combine(folder, "Blank Database", "AccessLock.accdb"), Path.Combine(folder, "Database", "AccessDatabaseTests.accdb"), True)
        ConnectionStringAccess("AccessDatabaseTests")
    End Sub

    ''' <summary>
    ''' Runs a query through the shared cmd and FillTable, then returns whichever module-level table
    ''' that table name fills. Any name other than CARD or OPERATORS returns tblProgramLog, so a
    ''' caller passing another table name gets tblProgramLog back.
    ''' </summary>
    Private Shared Function Fill(ByVal sql As String, ByVal table As String) As DataTable
        cmd.CommandText = sql
        FillTable(table)
        Select Case table
            Case "CARD" : Return tblCard
            Case "OPERATORS" : Return tblOperators
            Case Else : Return tblProgramLog
        End Select
    End Function

    <Fact>
    Public Sub LoginQueriesAnswerOnANewSite()
        ' First start: the site's keys were made and saved through the Sistem adapter.
        ConnectionStringAccess("AccessDatabaseTests")
        ' Connecting to the fresh copy counts as the first start: afterwards FirstStart is False
        ' and the AccessPass row of tblSistem holds a value.
        Assert.False(FirstStart)
        Assert.False(IsDBNull(tblSistem.Select("Parameter = 'AccessPass'").First.Item("Value1")))

        ' Single throws unless the blank site holds exactly one operator named admin, so a second
        ' admin row fails the test here.
        Dim op = Fill("SELECT * FROM OPERATORS", "OPERATORS").Select("NAME = 'admin'").Single
        Assert.Equal("admin", op("PASSWORD").ToString)
        ' Every permission column of admin must read True; the column name is passed as the
        ' message, so a failure says which permission is off.
        For Each p In {"PLocks", "PAL", "PUsers", "POperators", "PSystem", "PReports", "PCards", "PSites"}
            Assert.True(CBool(op(p).ToString), p)
        Next
        ' Keeps admin's REDBR in intOperator for the calls below.
        intOperator = CInt(op("REDBR"))

        ' On the blank site CheckDBVersion raises the version to 5 and adds the Holidays column
        ' that tblLocks then shows.
        CheckDBVersion()
        Assert.Equal("5", tblSistem.Select("Parameter = 'Version'").First.Item("Value1").ToString)
        Assert.True(CheckIfFieldExist(tblLocks, "Holidays"))
        ' A site of a newer version is left as it is.
        tblSistem.Select("Parameter = 'Version'").First.Item("Value1") = "6"
        ' With Version set to 6 in tblSistem, CheckDBVersion leaves it at 6: a site at a higher
        ' version is not lowered.
        CheckDBVersion()
        Assert.Equal("6", tblSistem.Select("Parameter = 'Version'").First.Item("Value1").ToString)

        WriteProgramLOG("LOGIN", 0UI, 0)
        Dim log = Fill("select * from ProgramLog", "PROGRAMLOG")
        Assert.Equal(1, log.Rows.Count)
        ' The logged ACTION is the ID in the first row of tblActions, and its TIME must fall
        ' within one minute either side of now.
        Assert.Equal(CInt(tblActions.Rows(0)("ID")), CInt(log.Rows(0)("ACTION")))
        Assert.InRange(CDate(log.Rows(0)("TIME")), Date.Now.AddMinutes(-1), Date.Now.AddMinutes(1))
    End Sub

    <Fact>
    Public Sub MaxIdTablesAndFieldsAndTheOptionsAdapter()
        ' An empty table gives 1; the blank site holds department 1, Default.
        cmd.CommandText = "select max(REDBR) from USERS"
        ' GetMaxID sets intMaxID to the query's maximum plus one, and to 1 when the table is
        ' empty. USERS is empty, so 1; DEPARTMENTS holds REDBR 1, so 2; after row 2 is inserted,
        ' 3.
        GetMaxID()
        Assert.Equal(1, intMaxID)
        cmd.CommandText = "select max(REDBR) from DEPARTMENTS"
        GetMaxID()
        Assert.Equal(2, intMaxID)
        ' The doubled apostrophe puts a single quote inside the SQL string literal, so the name is
        ' stored as O'Neil.
        cmd.CommandText = "INSERT INTO DEPARTMENTS (REDBR,NAME) VALUES (" & intMaxID & ",'O''Neil')"
        ExecuteQuery()
        cmd.CommandText = "select max(REDBR) from DEPARTMENTS"
        GetMaxID()
        Assert.Equal(3, intMaxID)

        Assert.True(CheckIfTableExist("TOKENS"))
        Assert.False(CheckIfTableExist("SHIFTS"))
        ' The LOCKS query fills tblLocks so CheckIfFieldExist can look at its columns; the check
        ' works on the filled table and not on the database.
        cmd.CommandText = "SELECT * FROM LOCKS ORDER BY LOCKID ASC"
        FillTable("LOCKS")
        Assert.True(CheckIfFieldExist(tblLocks, "TimeAlarm"))
        Assert.False(CheckIfFieldExist(tblLocks, "Lift"))

        ' frmOptions: the row is changed in memory and saved through daOptions.
        tblOptions.Select("Parameter = 'CardSector'").First()("Value1") = 7
        ' daOptions.Update writes the changed row back to the database. Reconnecting reloads the
        ' options, and g_byteCardSector then shows the saved 7.
        daOptions.Update(tblOptions)
        ConnectionStringAccess("AccessDatabaseTests")
        Assert.Equal(7, g_byteCardSector)
    End Sub

    <Fact>
    Public Sub BlacklistedCardsAndTheJoinedCardList()
        ' The issue date goes into a # literal as M/d/yyyy HH:mm with the invariant culture, so
        ' the test machine's regional settings cannot reorder day and month. Operator is given
        ' here as the text '1' and in the next insert as the number 1.
        cmd.CommandText = "insert into CARD (cardID,type,[USER],issuedate,Operator,validfrom,validto) values (3000000001,22,0,#" & Date.Now.ToString("M/d/yyyy HH:mm", CultureInfo.InvariantCulture) & "#,'1',#1/1/2026 00:00#,#12/31/2030 23:59#)"
        ExecuteQuery()
        cmd.CommandText = "insert into CARD (cardID,type,[USER],issuedate,Operator) values (3000000002,22,0,#1/2/2026 10:00#,1)"
        ExecuteQuery()
        ' A freshly inserted card, with no blacklist fields set, is not blacklisted.
        Assert.False(CheckIfBlacklisted(3000000001UI))

        ' As frmUsers and frmBlacklistCard write it: until tomorrow is blacklisted, until yesterday not.
        cmd.CommandText = "update card set blacklisted = 1,blacklisteduntil=#" & Date.Today.AddDays(1).ToString("M/d/yyyy", CultureInfo.InvariantCulture) & "#where cardID = 3000000001"
        ExecuteQuery()
        cmd.CommandText = "update card set blacklisted = 1,blacklisteduntil=#" & Date.Today.AddDays(-1).ToString("M/d/yyyy", CultureInfo.InvariantCulture) & "#where cardID = 3000000002"
        ExecuteQuery()
        ' A blacklisteduntil of tomorrow counts as blacklisted; yesterday's date does not.
        Assert.True(CheckIfBlacklisted(3000000001UI))
        Assert.False(CheckIfBlacklisted(3000000002UI))

        ' frmBlacklistCard's list: the columns both tables hold come back as TABLE.COLUMN.
        Dim cards = Fill("SELECT * FROM ((CARD LEFT JOIN OPERATORS ON OPERATORS.REDBR=CARD.OPERATOR) LEFT JOIN USERS ON USERS.REDBR=CARD.[USER]) WHERE CARD.CARDID <> 0 ", "CARD")
        Dim row = cards.Select("card.cardID = 3000000001").Single
        Assert.Equal(#1/1/2026#, row("CARD.validfrom"))
        ' The fresh site has no users, so the join finds no USERS row for USER 0 and its NAME is
        ' DBNull. OPERATOR 1 joins to admin.
        Assert.True(IsDBNull(row("USERS.NAME")))
        Assert.Equal(True, row("Blacklisted"))
        Assert.Equal("admin", row("OPERATORS.NAME"))
    End Sub

    <Fact>
    Public Sub EventsAdapterFillsByDateAndInsertsNewRows()
        Dim dt As New DataTable
        Dim sql = "SELECT * FROM EventLog WHERE (PubRoomID = 3) AND Datum BETWEEN #12/4/2026# AND #12/7/2026#"
        ' fnSet_DA_Events fills dt with the query and returns True. It also prepares
        ' gACC_DA_Events, whose Update then inserts the row added below.
        Assert.True(fnSet_DA_Events(dt, sql))
        Dim row = dt.NewRow
        row("EventID") = 12 : row("CardID") = 3000000001UI : row("Datum") = #12/5/2026 14:30:00# : row("CardType") = 22 : row("PubRoomID") = 3
        dt.Rows.Add(row)
        gACC_DA_Events.Update(dt)

        ' A new DataTable for each fill keeps rows from the previous fill from mixing with the new
        ' result.
        dt = New DataTable
        Assert.True(fnSet_DA_Events(dt, sql))
        Assert.Equal(#12/5/2026 14:30:00#, dt.Rows.Cast(Of DataRow).Single()("Datum"))
        dt = New DataTable
        ' BETWEEN includes both ends. Ending the range at 12/5/2026 14:00 leaves out the 14:30
        ' event, so no rows come back.
        Assert.True(fnSet_DA_Events(dt, sql.Replace("#12/7/2026#", "#12/5/2026 14:00#")))
        Assert.Equal(0, dt.Rows.Count)
    End Sub

    <Fact>
    Public Sub ExcelSheetIsReadAsFrmImportUsersReadsIt()
        Dim xlsx = Path.Combine(folder, "AccessDatabaseTests.xlsx")
        WriteXlsx(xlsx, "Staff", {({"Name", "Department"}), ({"Anna", "Sales"}), ({"Boris", "Stock"})})

        ' The program's own OleDb classes (its System.Data.OleDb names clash here with the framework's).
        Dim xlsConnection As Object = Activator.CreateInstance(con.GetType, $"provider=Microsoft.ACE.OLEDB.12.0; Data Source='{xlsx}'; Extended Properties=Excel 12.0;")
        xlsConnection.Open()
        Dim sheets As DataTable = xlsConnection.GetSchema("Tables")
        ' GetSchema lists each sheet as a table whose name ends in $, so the one sheet Staff shows
        ' up as Staff$.
        Assert.Equal("Staff$", sheets.Rows.Cast(Of DataRow).Single()("TABLE_NAME"))
        Dim dtAAE As New DataTable
        Dim dataExcel As Object = Activator.CreateInstance(daOptions.GetType, "select * from [Staff$]", xlsConnection)
        ' The sheet's first row supplies the column names, Name and Department, and is not
        ' returned as data, leaving two rows.
        dataExcel.Fill(dtAAE)
        xlsConnection.Close()

        Assert.Equal({"Name", "Department"}, dtAAE.Columns.Cast(Of DataColumn).Select(Function(c) c.ColumnName).ToArray)
        Assert.Equal({"Anna", "Boris"}, dtAAE.Rows.Cast(Of DataRow).Select(Function(r) r("Name").ToString).ToArray)
        Assert.Equal("Stock", dtAAE.Rows(1)("Department"))
    End Sub

    ''' <summary>The smallest .xlsx: one sheet of inline strings.</summary>
    Friend Shared Sub WriteXlsx(ByVal file As String, ByVal sheet As String, ByVal rows()() As String)
        Dim ns = "http://schemas.openxmlformats.org/"
        ' Each cell's reference is a letter from ChrW(65 + j) plus the 1-based row number, so the
        ' first cell of row 1 is A1. A single letter only covers columns A to Z.
        Dim data = String.Concat(rows.Select(Function(r, i) $"<row r=""{i + 1}"">" &
            String.Concat(r.Select(Function(v, j) $"<c r=""{ChrW(65 + j)}{i + 1}"" t=""inlineStr""><is><t>{v}</t></is></c>")) & "</row>"))
        ' These five parts make up the package: content types, the root relationship to the
        ' workbook, the workbook with its one sheet, the workbook's relationship to sheet1.xml,
        ' and the sheet data. The rId1 identifiers tie each relationship to its target.
        Dim parts As New Dictionary(Of String, String) From {
            {"[Content_Types].xml", $"<Types xmlns=""{ns}package/2006/content-types""><Default Extension=""rels"" ContentType=""application/vnd.openxmlformats-package.relationships+xml""/><Default Extension=""xml"" ContentType=""application/xml""/><Override PartName=""/xl/workbook.xml"" ContentType=""application/vnd.openxmlformats-officedocument.spreadsheetml.sheet.main+xml""/><Override PartName=""/xl/worksheets/sheet1.xml"" ContentType=""application/vnd.openxmlformats-officedocument.spreadsheetml.worksheet+xml""/></Types>"},
            {"_rels/.rels", $"<Relationships xmlns=""{ns}package/2006/relationships""><Relationship Id=""rId1"" Type=""{ns}officeDocument/2006/relationships/officeDocument"" Target=""xl/workbook.xml""/></Relationships>"},
            {"xl/workbook.xml", $"<workbook xmlns=""{ns}spreadsheetml/2006/main"" xmlns:r=""{ns}officeDocument/2006/relationships""><sheets><sheet name=""{sheet}"" sheetId=""1"" r:id=""rId1""/></sheets></workbook>"},
            {"xl/_rels/workbook.xml.rels", $"<Relationships xmlns=""{ns}package/2006/relationships""><Relationship Id=""rId1"" Type=""{ns}officeDocument/2006/relationships/worksheet"" Target=""worksheets/sheet1.xml""/></Relationships>"},
            {"xl/worksheets/sheet1.xml", $"<worksheet xmlns=""{ns}spreadsheetml/2006/main""><sheetData>{data}</sheetData></worksheet>"}}
        ' File.Create overwrites an earlier file of the same name. Disposing the archive at the
        ' end of the Using block writes the zip's central directory; without that the file cannot
        ' be opened.
        Using zip As New ZipArchive(IO.File.Create(file), ZipArchiveMode.Create)
            For Each p In parts
                Using w As New StreamWriter(zip.CreateEntry(p.Key).Open())
                    w.Write(p.Value)
                End Using
            Next
        End Using
    End Sub

End Class
