' Loads query results into the module-level DataTables, runs statements that return no rows, and
' computes the next free ID, all through the shared connection con and command cmd. Callers
' prepare cmd's SQL first and then call FillTable with a table key, ExecuteQuery or GetMaxID. Each
' of these opens con, runs cmd once for its result and closes con again. The DataTable fields are
' in-memory copies that the rest of the program reads, and FillTable swaps one out for a new table
' on each call. Errors are shown in a message box and not rethrown, so the caller carries on.
Option Strict Off
Option Explicit On

Imports System.Data.SqlClient
Module modDataTables

    'blackbox tabele
    Friend intMaxID As Integer
    ''' <summary>
    ''' Each table starts empty, so code that reads one before FillTable has run sees no rows
    ''' instead of Nothing.
    ''' </summary>
    Friend tblProgramLog As DataTable = New DataTable()
    Friend tblUsers As DataTable = New DataTable()
    Friend tblOperators As DataTable = New DataTable()
    Friend tblCardType As DataTable = New DataTable()
    Friend tblCard As DataTable = New DataTable()
    Friend tblSistem As DataTable = New DataTable()
    Friend tblLocks As DataTable = New DataTable()
    Friend tblOptions As DataTable = New DataTable()
    Friend tblActions As DataTable = New DataTable()
    Friend tblAccessLevels As DataTable = New DataTable()
    Friend tblDepartments As DataTable = New DataTable()
    Friend tblTEMP As DataTable = New DataTable()
    Friend tblEventLog As DataTable = New DataTable()
    Friend tblGuestroom As DataTable = New DataTable()
    Friend tblPublicRoom As DataTable = New DataTable()
    Friend tblShift As DataTable = New DataTable()
    Friend tblCredit As DataTable = New DataTable()
    Friend tblHolidays As DataTable = New DataTable()
    Friend tblLift As DataTable = New DataTable()
    Friend tblEventType As DataTable = New DataTable()
    Friend tblTokens As DataTable = New DataTable()

    ''' <summary>
    ''' Table must match one of the upper-case keys below exactly. With any other key, no case runs,
    ''' no query executes and no table changes. cmd must already hold the SELECT whose result
    ''' belongs in the chosen table.
    ''' </summary>
    Friend Sub FillTable(ByVal Table As String)
        Try
            con.Open()
            Select Case Table
                Case "PROGRAMLOG"
                    ' The reader is opened before the old table is dropped, so a failing query
                    ' leaves the previous table in place.
                    reader = cmd.ExecuteReader
                    tblProgramLog = Nothing
                    ' A new table is used instead of clearing the old one, so Load takes its
                    ' columns from the reader. Any reference still held to the old table keeps the
                    ' old rows.
                    tblProgramLog = New DataTable
                    tblProgramLog.Load(reader)
                Case "ACCESSLEVELS"
                    reader = cmd.ExecuteReader
                    tblAccessLevels = Nothing
                    tblAccessLevels = New DataTable
                    tblAccessLevels.Load(reader)
                Case "USERS"
                    reader = cmd.ExecuteReader
                    tblUsers = Nothing
                    tblUsers = New DataTable
                    tblUsers.Load(reader)
                Case "CARDTYPE"
                    reader = cmd.ExecuteReader
                    tblCardType = Nothing
                    tblCardType = New DataTable
                    tblCardType.Load(reader)
                Case "OPERATORS"
                    reader = cmd.ExecuteReader
                    tblOperators = Nothing
                    tblOperators = New DataTable
                    tblOperators.Load(reader)
                Case "CARD"
                    reader = cmd.ExecuteReader
                    tblCard = Nothing
                    tblCard = New DataTable
                    tblCard.Load(reader)
                Case "SISTEM"
                    reader = cmd.ExecuteReader
                    tblSistem = Nothing
                    tblSistem = New DataTable
                    tblSistem.Load(reader)
                Case "LOCKS"
                    reader = cmd.ExecuteReader
                    tblLocks = Nothing
                    tblLocks = New DataTable
                    tblLocks.Load(reader)
                Case "OPTIONS"
                    reader = cmd.ExecuteReader
                    tblOptions = Nothing
                    tblOptions = New DataTable
                    tblOptions.Load(reader)
                Case "ACTIONS"
                    reader = cmd.ExecuteReader
                    tblActions = Nothing
                    tblActions = New DataTable
                    tblActions.Load(reader)
                Case "DEPARTMENTS"
                    reader = cmd.ExecuteReader
                    tblDepartments = Nothing
                    tblDepartments = New DataTable
                    tblDepartments.Load(reader)
                Case "EVENTLOG"
                    reader = cmd.ExecuteReader
                    tblEventLog = Nothing
                    tblEventLog = New DataTable
                    tblEventLog.Load(reader)
                Case "TEMP"
                    reader = cmd.ExecuteReader
                    tblTEMP = Nothing
                    tblTEMP = New DataTable
                    tblTEMP.Load(reader)
                Case "SHIFT"
                    reader = cmd.ExecuteReader
                    tblShift = Nothing
                    tblShift = New DataTable
                    tblShift.Load(reader)
                Case "CREDIT"
                    reader = cmd.ExecuteReader
                    tblCredit = Nothing
                    tblCredit = New DataTable
                    tblCredit.Load(reader)
                Case "HOLIDAYS"
                    reader = cmd.ExecuteReader
                    tblHolidays = Nothing
                    tblHolidays = New DataTable
                    tblHolidays.Load(reader)
                Case "LIFT"
                    reader = cmd.ExecuteReader
                    tblLift = Nothing
                    tblLift = New DataTable
                    tblLift.Load(reader)
                Case "EVENTTYPE"
                    reader = cmd.ExecuteReader
                    tblEventType = Nothing
                    tblEventType = New DataTable
                    tblEventType.Load(reader)
                Case "TOKENS"
                    reader = cmd.ExecuteReader
                    tblTokens = Nothing
                    tblTokens = New DataTable
                    tblTokens.Load(reader)
            End Select
            con.Close()
            reader.Close()
        Catch ex As Exception
            ' The message names this method through reflection and adds the exception text.
            MsgBox("Error in " & System.Reflection.MethodBase.GetCurrentMethod().Name & ", Exception:  ," & ex.Message)
            ' Closing here keeps the shared connection from staying open, which would make the
            ' next con.Open throw. Closing an already closed SqlConnection does nothing.
            con.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Runs whatever statement cmd holds without reading rows. The affected-row count that
    ''' ExecuteNonQuery returns is discarded.
    ''' </summary>
    Friend Sub ExecuteQuery()
        Try
            con.Open()
            cmd.ExecuteNonQuery()
            con.Close()
        Catch ex As Exception
            MsgBox("Error in " & System.Reflection.MethodBase.GetCurrentMethod().Name & ", Exception:  ," & ex.Message)
            con.Close()
        End Try
    End Sub

    ''' <summary>
    ''' cmd is expected to return a single value, such as a maximum ID. For example, a result of 41
    ''' gives intMaxID 42, and a DBNull result, such as a maximum over no rows, gives 1.
    ''' </summary>
    Friend Sub GetMaxID()
        Try
            con.Open()
            cmd.ExecuteScalar()
            ' The DBNull test has to come first, because CInt on DBNull throws.
            If IsDBNull(cmd.ExecuteScalar) Then
                intMaxID = 1
            Else : intMaxID = CInt(cmd.ExecuteScalar()) + 1
            End If
            con.Close()
        Catch ex As Exception
            MsgBox("Error in " & System.Reflection.MethodBase.GetCurrentMethod().Name & ", Exception:  ," & ex.Message)
            ' As in the other methods, closing in the Catch block leaves con ready for the next
            ' caller's Open.
            con.Close()
        End Try
    End Sub
End Module
