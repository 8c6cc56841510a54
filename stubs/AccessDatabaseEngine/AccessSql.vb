' Stands in for the Access database engine's SQL dialect (ACE OLE DB 12.0): turns the Access SQL the
' Lock manager sends into SQLite's, keeps Yes/No values as Access stores them (-1 and 0), and reads
' an Excel workbook's sheets for the Excel 12.0 provider.
Imports System.Globalization
Imports System.IO
Imports System.Text
Imports System.Text.RegularExpressions
Imports ExcelDataReader
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Friend Module AccessSql

        Private ReadOnly DateFormats As String() = {"M/d/yyyy H:mm:ss", "M/d/yyyy H:mm", "M/d/yyyy", "yyyy-MM-dd HH:mm:ss", "yyyy-MM-dd"}

        ''' <summary>A Windows path from the program (backslashes, any letter case) as a path of this machine.</summary>
        Friend Function LocalPath(path As String) As String
            path = path.Replace("\"c, IO.Path.DirectorySeparatorChar)
            If File.Exists(path) OrElse IO.Path.DirectorySeparatorChar = "\"c Then Return path
            Dim dir As String = IO.Path.GetDirectoryName(path)
            If dir Is Nothing OrElse dir = path Then Return path
            dir = LocalPath(dir)
            If Not Directory.Exists(dir) Then Return path
            Dim name = IO.Path.GetFileName(path)
            For Each e In Directory.GetFileSystemEntries(dir)
                If String.Equals(IO.Path.GetFileName(e), name, StringComparison.OrdinalIgnoreCase) Then Return e
            Next
            Return IO.Path.Combine(dir, name)
        End Function

        ''' <summary>
        ''' Access SQL to SQLite: #M/d/yyyy HH:mm:ss# dates, ? parameters (bound as @p1, @p2 …),
        ''' "text" strings, True/False as -1/0, a joined SELECT *'s clashing columns named TABLE.COLUMN,
        ''' and the Access DDL types.
        ''' </summary>
        Friend Function ToSqlite(sql As String, con As SqliteConnection) As String
            Dim sb As New StringBuilder
            Dim n As Integer = 0
            Dim i As Integer = 0
            While i < sql.Length
                Dim ch = sql(i)
                If ch = "'"c Then
                    Dim j = i + 1
                    While j < sql.Length
                        If sql(j) = "'"c Then
                            If j + 1 < sql.Length AndAlso sql(j + 1) = "'"c Then j += 1 Else Exit While
                        End If
                        j += 1
                    End While
                    sb.Append(sql, i, Math.Min(j, sql.Length - 1) - i + 1)
                    i = j + 1
                ElseIf ch = """"c Then
                    ' Access reads a doubled "" inside a double-quoted string as one quote; here
                    ' the string ends at the next ", and only single quotes inside it are doubled
                    ' for SQLite.
                    Dim j = sql.IndexOf(""""c, i + 1)
                    If j < 0 Then j = sql.Length
                    sb.Append("'"c).Append(sql.Substring(i + 1, j - i - 1).Replace("'", "''")).Append("'"c)
                    i = j + 1
                ElseIf ch = "["c Then
                    Dim j = sql.IndexOf("]"c, i)
                    If j < 0 Then j = sql.Length - 1
                    sb.Append(sql, i, j - i + 1)
                    i = j + 1
                ElseIf ch = "#"c Then
                    Dim j = sql.IndexOf("#"c, i + 1)
                    ' Only these five patterns parse here, and any other text between # marks
                    ' throws a FormatException; Access also reads other date forms there, such as
                    ' one with a month name.
                    Dim d = Date.ParseExact(sql.Substring(i + 1, j - i - 1).Trim, DateFormats, CultureInfo.InvariantCulture, DateTimeStyles.AllowWhiteSpaces)
                    sb.Append("'"c).Append(d.ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture)).Append("'"c)
                    i = j + 1
                ElseIf ch = "?"c Then
                    n += 1
                    sb.Append("@p").Append(n)
                    i += 1
                ElseIf Char.IsLetter(ch) OrElse ch = "_"c Then
                    Dim j = i
                    While j < sql.Length AndAlso (Char.IsLetterOrDigit(sql(j)) OrElse sql(j) = "_"c)
                        j += 1
                    End While
                    Dim word = sql.Substring(i, j - i)
                    If word.Equals("true", StringComparison.OrdinalIgnoreCase) Then
                        sb.Append("-1")
                    ElseIf word.Equals("false", StringComparison.OrdinalIgnoreCase) Then
                        sb.Append("0")
                    Else
                        sb.Append(word)
                    End If
                    i = j
                Else
                    sb.Append(ch)
                    i += 1
                End If
            End While
            Dim s = sb.ToString
            If Regex.IsMatch(s, "^\s*(CREATE|ALTER)\s+TABLE\b", RegexOptions.IgnoreCase) Then Return Ddl(s, con)
            If Regex.IsMatch(s, "^\s*SELECT\s+\*\s+FROM\b", RegexOptions.IgnoreCase) AndAlso Regex.IsMatch(s, "\bJOIN\b", RegexOptions.IgnoreCase) Then Return ExpandStar(s, con)
            Return s
        End Function

        ''' <summary>SELECT * over joined tables lists each column once; a name two tables share comes back as TABLE.COLUMN, as Access names it.</summary>
        Private Function ExpandStar(sql As String, con As SqliteConnection) As String
            Dim tables As New List(Of String)
            For Each m As Match In Regex.Matches(sql, "\b(?:FROM|JOIN)[\s(]+\[?(\w+)\]?", RegexOptions.IgnoreCase)
                tables.Add(m.Groups(1).Value)
            Next
            Dim tableColumns = tables.Select(Function(t) Columns(con, t)).ToList
            Dim counts = tableColumns.SelectMany(Function(c) c.Keys).GroupBy(Function(c) c, StringComparer.OrdinalIgnoreCase).ToDictionary(Function(g) g.Key, Function(g) g.Count, StringComparer.OrdinalIgnoreCase)
            Dim list As New List(Of String)
            For t = 0 To tables.Count - 1
                For Each c In tableColumns(t).Keys
                    Dim name = If(counts(c) > 1, tables(t) & "." & c, c)
                    list.Add("[" & tables(t) & "].[" & c & "] AS [" & name & "]")
                Next
            Next
            Return Regex.Replace(sql, "^\s*SELECT\s+\*", "SELECT " & String.Join(", ", list), RegexOptions.IgnoreCase)
        End Function

        ''' <summary>The table's columns and declared types, in order.</summary>
        Private Function Columns(con As SqliteConnection, table As String) As Dictionary(Of String, String)
            Dim d As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
            Using c As New SqliteCommand("PRAGMA table_info([" & table & "])", con)
                Using r = c.ExecuteReader()
                    While r.Read()
                        d(r("name").ToString) = r("type").ToString
                    End While
                End Using
            End Using
            Return d
        End Function

        ''' <summary>Access DDL: AUTOINCREMENT, YESNO, BYTE, text(n), ADD of several columns, ALTER COLUMN.</summary>
        Private Function Ddl(sql As String, con As SqliteConnection) As String
            sql = Regex.Replace(sql, "(\w+)\s+AUTOINCREMENT\s+PRIMARY\s+KEY", "$1 INTEGER PRIMARY KEY AUTOINCREMENT", RegexOptions.IgnoreCase)
            sql = Regex.Replace(sql, "\bYESNO\b", "BIT DEFAULT 0", RegexOptions.IgnoreCase)
            sql = Regex.Replace(sql, "\bBYTE\b", "TINYINT", RegexOptions.IgnoreCase)
            sql = Regex.Replace(sql, "\btext\b(\s*\(\d+\))?", "TEXT$1 COLLATE NOCASE", RegexOptions.IgnoreCase)
            Dim alter = Regex.Match(sql, "^\s*ALTER\s+TABLE\s+\[?(\w+)\]?\s+(ADD|ALTER)\s+(?:COLUMN\s+)?(.*)$", RegexOptions.IgnoreCase Or RegexOptions.Singleline)
            If Not alter.Success Then Return sql
            Dim table = alter.Groups(1).Value
            If alter.Groups(2).Value.Equals("ADD", StringComparison.OrdinalIgnoreCase) Then
                Return String.Join("; ", alter.Groups(3).Value.Split(","c).Select(Function(c) "ALTER TABLE [" & table & "] ADD COLUMN " & c.Trim))
            End If
            ' ALTER COLUMN: the table is made again with the column's new type and its rows copied over.
            Dim def = alter.Groups(3).Value.Trim.Split({" "c}, 2)
            Dim create As String
            Using c As New SqliteCommand("SELECT sql FROM sqlite_master WHERE type = 'table' AND name = @t COLLATE NOCASE", con)
                c.Parameters.Add(New SqliteParameter("@t", table))
                create = c.ExecuteScalar().ToString
            End Using
            create = Regex.Replace(create, "^CREATE\s+TABLE\s+\S+", "CREATE TABLE [" & table & "_new]", RegexOptions.IgnoreCase)
            create = Regex.Replace(create, "([(,]\s*\[?" & Regex.Escape(def(0)) & "\]?\s+)[^,)]+", "${1}" & def(1), RegexOptions.IgnoreCase)
            Return create & "; INSERT INTO [" & table & "_new] SELECT * FROM [" & table & "]; DROP TABLE [" & table & "]; ALTER TABLE [" & table & "_new] RENAME TO [" & table & "]"
        End Function

        ''' <summary>Access keeps a Yes/No value as -1 or 0: after a write to a table, any other non-zero value there becomes -1.</summary>
        Friend Sub AfterWrite(con As SqliteConnection, sql As String)
            Dim m = Regex.Match(sql, "^\s*(?:INSERT\s+INTO|UPDATE)\s+\[?(\w+)\]?", RegexOptions.IgnoreCase)
            If Not m.Success Then Return
            Dim table = m.Groups(1).Value
            For Each c In Columns(con, table)
                If Regex.IsMatch(c.Value, "^(BIT|BOOL|BOOLEAN|YESNO|LOGICAL)\b", RegexOptions.IgnoreCase) Then
                    Using u As New SqliteCommand("UPDATE [" & table & "] SET [" & c.Key & "] = -1 WHERE [" & c.Key & "] NOT IN (0, -1)", con)
                        u.ExecuteNonQuery()
                    End Using
                End If
            Next
        End Sub

        ''' <summary>Each sheet of the workbook as a table named after it, its first row giving the column names.</summary>
        Friend Function ReadWorkbook(file As String) As DataSet
            Dim ds As New DataSet
            Using stream = IO.File.Open(file, FileMode.Open, FileAccess.Read, FileShare.ReadWrite)
                Using r = ExcelReaderFactory.CreateReader(stream)
                    Do
                        Dim rows As New List(Of Object())
                        While r.Read()
                            Dim values(r.FieldCount - 1) As Object
                            For c = 0 To r.FieldCount - 1
                                values(c) = r.GetValue(c)
                            Next
                            If values.Any(Function(v) v IsNot Nothing) Then rows.Add(values)
                        End While
                        Dim t = ds.Tables.Add(r.Name)
                        Dim width = If(rows.Count = 0, 0, rows.Max(Function(v) v.Length))
                        For c = 0 To width - 1
                            Dim header = If(c < rows(0).Length AndAlso rows(0)(c) IsNot Nothing, rows(0)(c).ToString, "F" & (c + 1))
                            ' A column gets a type only when every non-empty value below the
                            ' header has that one type, else String; the Excel provider instead
                            ' guesses the type from a sample of the first rows.
                            Dim types = rows.Skip(1).Where(Function(v) c < v.Length AndAlso v(c) IsNot Nothing).Select(Function(v) v(c).GetType).Distinct.ToList
                            t.Columns.Add(header, If(types.Count = 1, types(0), GetType(String)))
                        Next
                        For Each v In rows.Skip(1)
                            Dim row = t.NewRow
                            For c = 0 To v.Length - 1
                                row(c) = If(v(c) Is Nothing, DBNull.Value, If(t.Columns(c).DataType Is GetType(String), v(c).ToString, v(c)))
                            Next
                            t.Rows.Add(row)
                        Next
                    Loop While r.NextResult()
                End Using
            End Using
            Return ds
        End Function

        ''' <summary>"select * from [Sheet1$]": the rows of that sheet.</summary>
        Friend Function SheetReader(sheets As DataSet, sql As String) As DataTableReader
            ' Only a query ending in FROM [Sheet$] is read, and its column list is ignored, so all
            ' of the sheet's columns come back; the Excel provider also runs WHERE, ORDER BY and a
            ' chosen column list.
            Dim m = Regex.Match(sql, "\bFROM\s+\[?([^\]]+?)\$\]?\s*$", RegexOptions.IgnoreCase)
            If Not m.Success OrElse Not sheets.Tables.Contains(m.Groups(1).Value) Then Throw New OleDbException("The Microsoft Access database engine could not find the object '" & If(m.Success, m.Groups(1).Value, sql) & "$'.")
            Return sheets.Tables(m.Groups(1).Value).CreateDataReader()
        End Function

    End Module

End Namespace
