' Opens a site's .accdb database through one shared OleDbConnection and OleDbCommand, brings its
' schema up to the current version, and holds the session's global state. ConnectionStringAccess
' must run first: it sets the connection string, loads the SISTEM and OPTIONS tables, and builds
' the adapters that save them. CheckDBVersion, the lookups and the log writers then set
' cmd.CommandText and call FillTable or ExecuteQuery, so callers must not interleave uses of cmd.
' The rest are small helpers for key filtering, form settings and clearing text boxes.
Imports System.Data.OleDb
Imports System.Globalization
Imports CrystalDecisions.CrystalReports.Engine

Module modDB

    ''' <summary>
    ''' Built by subSetdaSistem; it can only save rows that were changed in place, because it has an
    ''' UpdateCommand and no insert or delete command.
    ''' </summary>
    Friend gaccdaSistem As OleDbDataAdapter
    Friend reader As OleDbDataReader
    ''' <summary>
    ''' One connection shared by every method here; CheckIfTableExist opens and closes it, so it
    ''' must be closed when that method is entered.
    ''' </summary>
    Friend con As New OleDbConnection
    ''' <summary>
    ''' Shared command; each query overwrites CommandText, and parameters left in its collection
    ''' would carry over into the next query.
    ''' </summary>
    Friend cmd As New OleDbCommand
    Friend daOptions As New OleDbDataAdapter
    Friend byteLockID As Byte
    Friend intLock As Integer
    Friend strSitePass As String
    Friend strUsersFilter As String
    Friend strOperator As String
    Friend strPassword As String
    Friend intOperator As Integer
    Friend intUser As Integer
    Friend strGuest As String
    Friend intUserID As Integer
    Friend g_SiteName As String
    Friend Edit As Boolean
    Friend AddNew As Boolean
    Friend FirstStart As Boolean
    Friend findRow() As DataRow
    Friend gstrDatabasePath As String = My.Application.Info.DirectoryPath & "\Database\"
    Friend gstrBlankDatabasePath As String = My.Application.Info.DirectoryPath & "\Blank Database\"
    ''' <summary>
    ''' ConnectionStringAccess builds the file path from this folder, not from gstrDatabasePath,
    ''' although both hold the same value.
    ''' </summary>
    Friend DBPath As String = My.Application.Info.DirectoryPath & "\Database\"
    Friend rpt As ReportDocument

    ''' <summary>
    ''' Needs tblSistem loaded and gaccdaSistem built, which ConnectionStringAccess does.
    ''' </summary>
    Friend Sub CheckDBVersion()
        Dim DB_V_Current As Integer = 5
        ' The stored version is read once and then moved up one step per loop pass.
        Dim DB_V_Read As Integer = CInt(tblSistem.Select("Parameter = 'Version'").First.Item("Value1").ToString)
        Try
            ' Runs each migration from the stored version up to 5 in turn; for example, a stored 3
            ' runs Case 3, saves 4, runs Case 4, saves 5 and stops.
            Do While DB_V_Read < DB_V_Current
                Select Case DB_V_Read
                    Case 1
                        ' Creates the Lift table only when no table of that name is found.
                        If CheckIfTableExist("LIFT") = False Then
                            cmd.CommandText = "CREATE TABLE Lift (LiftID AUTOINCREMENT PRIMARY KEY,LiftName text(255),
                                             Locks text(255),Backlight bit,LockRelay int)"
                            ExecuteQuery()
                        Else

                        End If
                    Case 2
                        cmd.CommandText = "SELECT * FROM LOCKS"
                        ' Reloads LOCKS before the column check, which looks at tblLocks rather
                        ' than asking the database.
                        FillTable("LOCKS")
                        If CheckIfFieldExist(tblLocks, "TimeAlarm") = False Then
                            cmd.CommandText = "ALTER TABLE LOCKS ADD COLUMN TimeAlarm YESNO"
                            ExecuteQuery()
                        End If

                    Case 3
                        If CheckIfTableExist("TOKENS") = False Then
                            cmd.CommandText = "CREATE TABLE Tokens (ID AUTOINCREMENT PRIMARY KEY,TokenName text(255),
                                             Color text(255))"
                            ExecuteQuery()
                        End If

                        cmd.CommandText = "SELECT * FROM USERS"
                        FillTable("USERS")

                        If CheckIfFieldExist(tblUsers, "Token") = False Then
                            cmd.CommandText = "ALTER TABLE USERS ADD COLUMN Token int,Color text(255)"
                            ExecuteQuery()
                        End If

                        ' Gives every user token 1 and color '-1', since the command has no WHERE
                        ' clause.
                        cmd.CommandText = "UPDATE USERS SET TOKEN = " & 1 & ", COLOR = '" & -1 & "'"
                        ExecuteQuery()

                        ' The array has four slots, but the loop writes only the three names, as
                        ' TOKENS rows 1 to 3 with color '-1'.
                        Dim Tokens(3) As String
                        Tokens(0) = "Card"
                        Tokens(1) = "Keyfob"
                        Tokens(2) = "Wristband"
                        For i = 0 To 2
                            cmd.CommandText = "INSERT INTO TOKENS (TOKENNAME, COLOR) VALUES ('" & Tokens(i) & "', '" & -1 & "')"
                            ExecuteQuery()
                        Next

                    Case 4
                        For task = 1 To 4
                            ' Each TASKnACTION column for n = 1 to 4 is first set to 8 for every
                            ' lock, then retyped to INT.
                            cmd.CommandText = "UPDATE LOCKS SET TASK" & task & "ACTION = 8"
                            ExecuteQuery()
                            cmd.CommandText = "ALTER TABLE LOCKS ALTER COLUMN TASK" & task & "ACTION INT"
                            ExecuteQuery()
                        Next

                        Dim Actions = {"AutoOpenNothing", "AutoOpenOpen", "AutoOpenClose"}
                        For action = 8 To 10
                            ' Action IDs 8, 9 and 10 take the names at array index action - 8, so
                            ' 9 maps to "AutoOpenOpen".
                            cmd.CommandText = "INSERT INTO [ACTIONS] ([ID], [ACTION]) VALUES (" & action & ", '" & Actions(action - 8) & "')"
                            ExecuteQuery()
                        Next

                        ' Fills the six language columns L1 to L6 for the three new actions.
                        cmd.CommandText = "UPDATE ACTIONS SET L1 = 'nothing',L2 ='niente',L3='nada',L4='niets',L5='rien',L6='keine Auswahl' WHERE ID = 8"
                        ExecuteQuery()
                        cmd.CommandText = "UPDATE ACTIONS SET L1 = 'open',L2='aprire',L3='abrir',L4='openen',L5='ouvrir',L6='offnen' WHERE ID = 9"
                        ExecuteQuery()
                        cmd.CommandText = "UPDATE ACTIONS SET L1 = 'close',L2='chiudi',L3='cerrar',L4='sluiten',L5='fermer',L6='Beenden' WHERE ID = 10"
                        ExecuteQuery()

                        cmd.CommandText = "SELECT * FROM ACCESSLEVELS"
                        FillTable("ACCESSLEVELS")
                        If CheckIfFieldExist(tblAccessLevels, "Holidays") = False Then
                            cmd.CommandText = "ALTER TABLE ACCESSLEVELS ADD Holidays BYTE"
                            ExecuteQuery()
                            cmd.CommandText = "UPDATE ACCESSLEVELS SET HOLIDAYS = 0"
                            ExecuteQuery()
                            ' Existing access levels start with Holidays = 0, except the row whose
                            ' REDBR is 1, which gets 1.
                            cmd.CommandText = "UPDATE ACCESSLEVELS SET HOLIDAYS = 1 WHERE REDBR =1"
                            ExecuteQuery()
                        End If

                        cmd.CommandText = "SELECT * FROM LOCKS"
                        FillTable("LOCKS")
                        If CheckIfFieldExist(tblLocks, "Holidays") = False Then
                            cmd.CommandText = "ALTER TABLE LOCKS ADD Holidays BYTE"
                            ExecuteQuery()
                            cmd.CommandText = "UPDATE LOCKS SET HOLIDAYS = 0"
                            ExecuteQuery()
                        End If

                    Case 5
                        Beep()
                    Case 6
                        Beep()

                End Select
                ' The new version is written and saved after every step, so if a later step
                ' throws, the next start resumes from the first step that did not finish.
                DB_V_Read += 1
                tblSistem.Select("Parameter = 'Version'").First.Item("Value1") = DB_V_Read

                gaccdaSistem.Update(tblSistem)
            Loop
            ' Ensures LOCKS has a Holidays column whatever the stored version was; any error here
            ' is ignored.
            Try

                cmd.CommandText = "SELECT * FROM LOCKS"
                FillTable("LOCKS")
                If CheckIfFieldExist(tblLocks, "Holidays") = False Then
                    cmd.CommandText = "ALTER TABLE LOCKS ADD Holidays BYTE"
                    ExecuteQuery()
                    cmd.CommandText = "UPDATE LOCKS SET HOLIDAYS = 0"
                    ExecuteQuery()
                End If
            Catch : End Try
        Catch ex As Exception
            ' Shows an error from any step; the version keeps the last value saved.
            MsgBox(ex.Message & ".Database update failed")
        End Try
    End Sub


    Friend Function CheckIfTableExist(ByVal strTable As String) As Boolean
        ' The OLE DB Tables schema takes restrictions in the order catalog, schema, table, type,
        ' so only slot 2 filters, by table name.
        Dim restrict(3) As String
        restrict(2) = strTable
        con.Open()
        Dim dt As DataTable
        dt = con.GetSchema("Tables", restrict)
        con.Close()
        ' Any schema row for the name means the table exists.
        If dt.Rows.Count = 0 Then
            Return False
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' The answer comes only from the columns of the DataTable passed in, so that table must be
    ''' loaded from the current schema first; the connection open and close do not change the
    ''' result.
    ''' </summary>
    Friend Function CheckIfFieldExist(ByVal strTable As DataTable, ByVal strField As String) As Boolean
        con.Open()
        Dim index As Integer = strTable.Columns.IndexOf(strField)
        con.Close()
        If index = -1 Then
            Return False
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' Walks the control tree depth first and empties every TextBox at any nesting level, including
    ''' those inside panels and group boxes.
    ''' </summary>
    Friend Sub ClearTextBox(ByVal root As Control)
        For Each c As Control In root.Controls
            ClearTextBox(c)
            If TypeOf (c) Is TextBox Then
                DirectCast(c, TextBox).Text = String.Empty
            End If
        Next
    End Sub

    ''' <summary>
    ''' Sets the first 16 elements of kluc to zero; if kluc holds fewer, the index error is caught
    ''' and shown in a message box.
    ''' </summary>
    Friend Sub ReadDBType()
        Try
            kluc(0) = 0
            kluc(1) = 0
            kluc(2) = 0
            kluc(3) = 0
            kluc(4) = 0
            kluc(5) = 0
            kluc(6) = 0
            kluc(7) = 0
            kluc(8) = 0
            kluc(9) = 0
            kluc(10) = 0
            kluc(11) = 0
            kluc(12) = 0
            kluc(13) = 0
            kluc(14) = 0
            kluc(15) = 0
        Catch ex As Exception
            MsgBox("Error in " & System.Reflection.MethodInfo.GetCurrentMethod.Name & ", Exception:  ," & ex.Message)
        End Try
    End Sub

    Friend Sub ConnectionStringAccess(Site As String)

        ' For a String, VB's = Nothing is also true for "", so an empty site name returns before
        ' anything is changed.
        If Site = Nothing Then
            Exit Sub
        End If

        ' With Site "Main", the data source becomes the application folder's Database\Main.accdb.
        con.ConnectionString = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source= " & DBPath & Site & ".accdb" &
                                ";Jet OLEDB:Database Password=YOUR_DATABASE_PASSWORD;"

        cmd.Connection = con

        ' SISTEM and OPTIONS are loaded before their adapters are built, and each is read right
        ' away below.
        cmd.CommandText = "SELECT * FROM SISTEM"
        FillTable("SISTEM")
        subSetdaSistem()

        cmd.CommandText = "SELECT * FROM OPTIONS"
        FillTable("OPTIONS")
        subSetdaOptions()

        ' CByte throws if the stored CardSector is missing or not a number from 0 to 255.
        g_byteCardSector = CByte(tblOptions.Select("Parameter = 'CardSector'").First.Item("Value1"))

        FirstStart = CBool(tblSistem.Select("Parameter = 'FirstStartup'").First.Item("Value1"))
        If FirstStart = True Then
            ' GenerateHEP is called only when both HEPass and AccessPass are empty (DBNull) on a
            ' first start.
            If IsDBNull(tblSistem.Select("Parameter = 'HEPass'").First.Item("Value1")) And
               IsDBNull(tblSistem.Select("Parameter = 'AccessPass'").First.Item("Value1")) Then

                GenerateHEP()
            End If

            ' On a first start, the current strSitePass is written into SitePass and saved at
            ' once.
            tblSistem.Select("Parameter = 'SitePass'").First.Item("Value1") = strSitePass
            gaccdaSistem.Update(tblSistem)
        Else
            ' On later starts, the stored HEPass text is turned into an array and passed through
            ' fnDecrypt with kluc, so kluc must hold its key values before this runs.
            Dim strTemper As String = tblSistem.Select("Parameter = 'HEPass'").First.Item("Value1").ToString
            HEP = fnStringToArray(strTemper)
            HEP = fnDecrypt(HEP, kluc)
        End If
    End Sub

    Friend Sub subSetdaSistem()

        gaccdaSistem = New OleDbDataAdapter("SELECT * FROM Sistem", con)
        ' OLE DB binds ? markers by position, so the parameters must be added in the order Value1,
        ' then RedBr.
        gaccdaSistem.UpdateCommand = New OleDbCommand("UPDATE Sistem SET Value1 = ? WHERE RedBr = ?", con)

        gaccdaSistem.UpdateCommand.Parameters.Add("@Value1", OleDbType.VarWChar, 255, "Value1")
        Dim param As OleDbParameter
        param = gaccdaSistem.UpdateCommand.Parameters.Add("@RedBr", OleDbType.Integer)
        param.SourceColumn = "RedBr"
        ' Matches on the RedBr value as it was loaded, so the WHERE clause still finds the row if
        ' RedBr was edited in memory.
        param.SourceVersion = DataRowVersion.Original
    End Sub

    Friend Sub subSetdaOptions()

        ' Same pattern as subSetdaSistem: only Value1 of rows already in OPTIONS can be saved,
        ' matched on their original RedBr.
        daOptions = New OleDbDataAdapter("SELECT * FROM Options", con)
        daOptions.UpdateCommand = New OleDbCommand("UPDATE Options SET Value1 = ? WHERE RedBr = ?", con)

        daOptions.UpdateCommand.Parameters.Add("@Value1", OleDbType.VarWChar, 255, "Value1")
        Dim param As OleDbParameter
        param = daOptions.UpdateCommand.Parameters.Add("@RedBr", OleDbType.Integer)
        param.SourceColumn = "RedBr"
        param.SourceVersion = DataRowVersion.Original
    End Sub

    Friend Sub ResetCard(cardID As UInteger)
        ' Clears the card's operator, user and lock list, then unlinks any user holding that card
        ' by setting their CARDID to 0.
        cmd.CommandText = "update card set operator=0,[user]=0,locks='' where cardID=" & cardID
        ExecuteQuery()
        cmd.CommandText = "update USERS set CARDID=0 where cardID=" & cardID
        ExecuteQuery()
    End Sub

    ''' <summary>
    ''' Records one ProgramLOG row stamped with the current time and the global intOperator; the
    ''' columns written depend on the action name.
    ''' </summary>
    Friend Sub WriteProgramLOG(action As String, cardID As UInteger, cardType As Byte)
        Dim intOperator1 As Integer
        ' Parameters are cleared before and after the lookup so the shared cmd does not carry the
        ' @action value into later queries.
        cmd.Parameters.Clear()
        cmd.CommandText = "select ID from actions where action = ?"
        cmd.Parameters.AddWithValue("@action", action)
        FillTable("ACTIONS")
        cmd.Parameters.Clear()
        ' intOperator1 holds the action's ID, not an operator; an action name with no row in
        ' ACTIONS throws here.
        intOperator1 = tblActions.Rows(0).Item("ID")

        Select Case action
            Case "LOGIN", "LOGOUT"
                ' The invariant M/d/yyyy HH:mm:ss format wrapped in # gives a date literal that
                ' does not depend on the PC's regional settings.
                cmd.CommandText = "insert into ProgramLOG ([time],[action],operator) values (#" & Date.Now.ToString("M/d/yyyy HH:mm:ss", CultureInfo.InvariantCulture) & "#, " & intOperator1 & ", " & intOperator & ")"
                ExecuteQuery()
            Case "ISSUECARD"
                cmd.CommandText = "insert into ProgramLOG ([time],[action],operator,[user],cardID,cardtype) values (#" & Date.Now.ToString("M/d/yyyy HH:mm:ss", CultureInfo.InvariantCulture) & "#," & intOperator1 & "," & intOperator & "," & intUser & "," & cardID & "," & cardType & ")"
                ExecuteQuery()
            Case "EDITLOCK", "USBINIT", "USBCHANGEPASS", "USBCLEAR", "USBCONFIGCHANGED"
                cmd.CommandText = "insert into ProgramLOG ([time],[action],operator,Lock) values (#" & Date.Now.ToString("M/d/yyyy HH:mm:ss", CultureInfo.InvariantCulture) & "#, " & intOperator1 & ", " & intOperator & "," & intLock & ")"
                ExecuteQuery()

        End Select
        ' strGuest and intUser are reset after every call, even for an action name that matches no
        ' case and writes no row.
        strGuest = ""
        intUser = 0
    End Sub

    Friend Sub WriteCardHistory()

    End Sub

    ''' <summary>
    ''' A card counts as blacklisted only when it is flagged and has a blacklistedUntil date of
    ''' today or later; a flagged card with no date, or a date before today, returns False.
    ''' </summary>
    Friend Function CheckIfBlacklisted(cardID As UInteger) As Boolean
        cmd.CommandText = "select * from card where (blacklisted = true) AND (cardid = " & cardID.ToString & ")"
        FillTable("CARD")
        If tblCard.Rows.Count = 0 Then
            Return False
        Else
            With tblCard.Rows(0)
                If IsDBNull(.Item("blacklistedUntil")) Then
                    Return False
                ElseIf CDate(.Item("blacklistedUntil")) < Date.Today Then
                    Return False
                Else
                    Return True
                End If
            End With
        End If
    End Function

    Friend Sub AllowOnlyNumeric(e As Windows.Forms.KeyPressEventArgs)
        ' Lets through only the digits 0 to 9 (codes 48 to 57) and Backspace (8); every other key
        ' press is marked handled and dropped.
        If (e.KeyChar >= Chr(48) And e.KeyChar <= Chr(57)) Or e.KeyChar = Chr(8) Then
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub
    Friend Sub AllowOnlyChars(e As Windows.Forms.KeyPressEventArgs)
        ' Lets through A to Z (65 to 90), a to z (97 to 122), Backspace and Ctrl+A (code 1).
        If (e.KeyChar > Chr(64) And e.KeyChar < Chr(91)) Or (e.KeyChar > Chr(96) And e.KeyChar < Chr(123)) Or e.KeyChar = Chr(8) Or e.KeyChar = Chr(1) Then
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub
    Friend Sub AllowAlphaNumeric(e As Windows.Forms.KeyPressEventArgs)
        ' Same as AllowOnlyChars, plus the digits 0 to 9 and the space character (32).
        If (e.KeyChar > Chr(64) And e.KeyChar < Chr(91)) Or (e.KeyChar > Chr(96) And e.KeyChar < Chr(123)) Or e.KeyChar = Chr(8) Or e.KeyChar = Chr(1) Or (e.KeyChar >= Chr(48) And e.KeyChar <= Chr(57)) Or e.KeyChar = Chr(32) Then
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub

    Friend Sub g_FormSettings(FormName As Form)
        ' StartPosition only takes effect if it is set before the form is first shown.
        FormName.StartPosition = FormStartPosition.CenterScreen
        FormName.MinimizeBox = True
        FormName.MaximizeBox = True
        FormName.ControlBox = True
    End Sub

End Module
