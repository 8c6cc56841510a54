' Lets the user view and edit a table of holidays, each with an ID, a name, an enabled flag and a
' From/To date pair. On load it copies the Holidays table into the grid. After that, changes reach
' the database in one of two ways. Editing a cell writes that one row at once with an UPDATE.
' Applying a country template or resetting only rebuilds the grid and sets SaveFromTemplate. Save
' & Exit then replaces the whole table with the grid rows. The grid cells are addressed by index 0
' to 4 as ID, name, enabled, From and To throughout.
Imports System.IO
Imports System.Globalization
Imports System.Reflection
Public Class frmHolidays
    Dim strHolidayName As String
    Dim intHoliday As Integer
    ''' <summary>
    ''' True after a template or reset has rebuilt the grid without touching the database; it tells
    ''' Save &amp; Exit to rewrite the whole table instead of just closing.
    ''' </summary>
    Dim SaveFromTemplate As Boolean = False
    Public Sub New()
        InitializeComponent()
        ' Runs after InitializeComponent, so the controls it reaches through the form it is passed
        ' already exist.
        subResourcesInitialization(Me, 0, Me.Name)
    End Sub
    Private Sub frmHolidays_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        g_FormSettings(Me)
        Dim i As Integer
        ' The SELECT is placed in the shared command before FillTable runs; rows are then read
        ' back from tblHolidays.
        cmd.CommandText = "Select * from Holidays order by HolidayID"
        FillTable("HOLIDAYS")
        ' The two calendar columns are appended after the designer's columns; every Rows.Add call
        ' in this form supplies five values, and the rest of the code reads From and To from cells
        ' 3 and 4.
        Dim Col3 As New CalendarColumn
        Dim Col4 As New CalendarColumn
        dgvHolidays.Columns.Add(Col3)
        dgvHolidays.Columns.Add(Col4)
        ' Clearing first keeps rows from stacking up if the grid already holds any before the
        ' copy.
        dgvHolidays.Rows.Clear()
        ' Copies each database row in the fixed order ID, name, enabled, From, To, which the save
        ' and edit code rely on when they index cells.
        For Each row As DataRow In tblHolidays.Rows
            dgvHolidays.Rows.Add(row("HolidayID"), row("HolidayName"), row("Enabled"), row("DateFrom"), row("DateTo"))
        Next
        subTekstVo_dgv()
    End Sub
    Private Sub subTekstVo_dgv()
        ' A failure on any header is skipped and the loop goes on with the next column, so one
        ' missing or bad resource entry does not stop the rest.
        On Error Resume Next
        Dim i As Integer
        For i = 0 To dgvHolidays.Columns.Count - 1
            ' Header text comes from resource keys numbered by column position, e.g. column 3
            ' reads frmHolidays_dgvHolidaysCol3.
            dgvHolidays.Columns(i).HeaderText = My.Resources.ResourceManager.GetString("frmHolidays_dgvHolidaysCol" & i.ToString)
        Next
    End Sub
    Private Sub btnSaveExit_Click(sender As Object, e As EventArgs) Handles btnSaveExit.Click
        ' When the grid was filled only by a template or reset, the table is rebuilt here;
        ' otherwise each edit has already been written by CellEndEdit, so closing is all that is
        ' left.
        If SaveFromTemplate Then
            ' All existing rows are deleted first so the INSERTs below can reuse IDs 1 to 24
            ' without clashing with old rows.
            cmd.CommandText = "DELETE From Holidays"
            ExecuteQuery()
            For Each row As DataGridViewRow In dgvHolidays.Rows
                ' Dates go through their string form and CDate, so the cell may hold either a
                ' DateTime or text that parses as a date.
                Dim dateDateFrom As DateTime = CDate(row.Cells(3).Value.ToString())
                Dim dateDateTo As DateTime = CDate(row.Cells(4).Value.ToString())
                Dim QuotedName As String = QuoteString(row.Cells(1).Value.ToString())
                ' Dates are written as hash-delimited literals in month/day/year order with the
                ' invariant culture, so the SQL does not depend on the user's regional settings.
                ' Boolean.GetHashCode yields 1 for True and 0 for False, which becomes the Enabled
                ' value.
                cmd.CommandText = "INSERT INTO Holidays (HolidayID,HolidayName,DateFrom,DateTo,Enabled) VALUES (" & row.Cells(0).Value.ToString() & "," &
                                    QuotedName & ",#" & dateDateFrom.ToString("M/d/yyyy", CultureInfo.InvariantCulture) & "#,#" & dateDateTo.ToString("M/d/yyyy", CultureInfo.InvariantCulture) & "#," & row.Cells(2).Value.GetHashCode() & ")"
                ExecuteQuery()
            Next
            ' Resetting the flag before closing means a second press would only close.
            SaveFromTemplate = False
            Me.Close()
        Else
            Me.Close()
        End If
    End Sub
    ''' <summary>
    ''' Writes the edited row straight to the database as soon as any cell edit ends, keyed on the
    ''' ID cell.
    ''' </summary>
    Private Sub dgvHolidays_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles dgvHolidays.CellEndEdit
        Try
            ' A row with no name shows a message and nothing is written for it.
            If IsNothing(dgvHolidays.CurrentRow.Cells("colName").Value) Then
                MsgBox(My.Resources.msgHolidayName)
            Else
                Dim dateDateFrom As DateTime = CDate(dgvHolidays.CurrentRow.Cells(3).Value.ToString())
                Dim dateDateTo As DateTime = CDate(dgvHolidays.CurrentRow.Cells(4).Value.ToString())
                Dim QuotedName As String = QuoteString(dgvHolidays.CurrentRow.Cells(1).Value.ToString())
                ' Only month and day are compared, so the year in either date is ignored. Month 3
                ' day 5 gives 305 and month 2 day 28 gives 228. Since 228 < 305, To is pulled back
                ' to equal From, both in the grid and in the UPDATE.
                If (dateDateTo.Month * 100 + dateDateTo.Day) < (dateDateFrom.Month * 100 + dateDateFrom.Day) Then
                    dateDateTo = dateDateFrom
                    dgvHolidays.CurrentRow.Cells(4).Value = dateDateTo
                End If
                ' The name goes through QuoteString so embedded apostrophes do not break the SQL
                ' string literal.
                cmd.CommandText = "UPDATE HOLIDAYS SET HOLIDAYNAME = " & QuotedName & ",ENABLED= " & dgvHolidays.CurrentRow.Cells("colEnabled").Value.GetHashCode()
                cmd.CommandText += ",DATEFROM = #" & dateDateFrom.ToString("M/d/yyyy", CultureInfo.InvariantCulture) & "#,DATETO = #" & dateDateTo.ToString("M/d/yyyy", CultureInfo.InvariantCulture) & "# WHERE HOLIDAYID = " & dgvHolidays.CurrentRow.Cells("colID").Value.ToString()
                ExecuteQuery()
                ' Shows the saved label; Timer1's first tick hides it again.
                Timer1.Start()
                Me.lblSaved.Visible = True
            End If
        Catch ex As Exception
            ' Any failure, such as an empty date cell or a database error, lands here and is shown
            ' with the method name. In that case the saved label is not shown.
            MsgBox("Error in " & MethodInfo.GetCurrentMethod().Name & ", Exception:  ," & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Stopping the timer on its first tick makes the saved notice a one-shot display.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Me.lblSaved.Visible = False
        Me.Timer1.Stop()
    End Sub
    Private Sub picHelp_Click(sender As Object, e As EventArgs) Handles picHelp.Click
        Try
            ' The help file name is built from the language setting: StartupPath\Help\CALRENO plus
            ' My.Settings.Language plus .chm.
            Dim strHelpFileName As String = Application.StartupPath + "\Help\CALRENO" & My.Settings.Language & ".chm"
            ' If no help file exists for the current language, the English PROAen.chm is opened at
            ' the same topic instead.
            If File.Exists(strHelpFileName) Then
                Help.ShowHelp(Me, strHelpFileName, HelpNavigator.Topic, "Holidays0.html")
            Else
                Help.ShowHelp(Me, Application.StartupPath + "\Help\PROAen.chm", HelpNavigator.Topic, "Holidays0.html")
            End If
        Catch ex As Exception
            MsgBox("Error in " & MethodInfo.GetCurrentMethod().Name & ", Exception:  ," & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Highlights the help icon while the mouse is over it; MouseLeave restores the form's default
    ''' colour.
    ''' </summary>
    Private Sub picHelp_MouseMove(sender As Object, e As MouseEventArgs) Handles picHelp.MouseMove
        picHelp.BackColor = Color.Aqua
    End Sub
    Private Sub picHelp_MouseLeave(sender As Object, e As EventArgs) Handles picHelp.MouseLeave
        picHelp.BackColor = DefaultBackColor
    End Sub
    Private Sub dgvHolidays_EditingControlShowing(sender As Object, e As DataGridViewEditingControlShowingEventArgs) _
                Handles dgvHolidays.EditingControlShowing
        ' Removing before adding keeps exactly one KeyPress handler on the editor. This matters
        ' because the grid can hand out the same editing control again for later edits, and each
        ' time this event fires.
        RemoveHandler e.Control.KeyPress, AddressOf cell_KeyPress
        AddHandler e.Control.KeyPress, AddressOf cell_KeyPress
    End Sub
    Private Sub cell_KeyPress(sender As Object, e As KeyPressEventArgs)
        ' Each keystroke typed into any grid editor is passed to AllowAlphaNumeric together with
        ' its event arguments.
        AllowAlphaNumeric(e)

    End Sub

    ''' <summary>
    ''' Replaces the grid with the holiday list of the chosen country template. Nothing is saved
    ''' here; the rows reach the database only through Save &amp; Exit while SaveFromTemplate is
    ''' set.
    ''' </summary>
    Private Sub btnApply_Click(sender As Object, e As EventArgs) Handles btnApply.Click
        Dim QuotedName As String
        Dim defTemplate As String
        Dim dateDateFrom As DateTime
        Dim dateDateTo As DateTime
        defTemplate = cbHolidayTemplate.Text
        Try
            ' An empty template box shows a message and leaves the grid unchanged. Answering No to
            ' the confirmation, whose default button is No, also leaves it unchanged.
            If Not cbHolidayTemplate.Text = "" Then
                If (MessageBox.Show(My.Resources.msgLoadHolTemplate, "Apply template?",
                                    MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2) = DialogResult.Yes) Then

                    ' The grid is cleared and the flag set before the template is chosen, so the
                    ' later Save & Exit rewrites the table from whatever rows follow.
                    dgvHolidays.Rows.Clear()
                    SaveFromTemplate = True
                    ' The combo text must match one of these names exactly. Each listed template
                    ' fills IDs 1 to 24 by padding its real holidays with disabled placeholder
                    ' rows. For example, Deutschland adds 16 named rows plus 8 placeholders.
                    Select Case defTemplate
                        Case "Deutschland"
                            dateDateFrom = #1/1/2017#
                            dateDateTo = #1/1/2017#
                            dgvHolidays.Rows.Add(1, "Neujahrstag", True, dateDateFrom, dateDateTo)
                            dateDateFrom = #1/6/2017#
                            dateDateTo = #1/6/2017#
                            dgvHolidays.Rows.Add(2, "Heilige Drei Könige", True, dateDateFrom, dateDateTo)
                            dateDateFrom = #4/14/2017#
                            dateDateTo = #4/14/2017#
                            dgvHolidays.Rows.Add(3, "Karfreitag", True, dateDateFrom, dateDateTo)
                            dateDateFrom = #4/17/2017#
                            dateDateTo = #4/17/2017#
                            dgvHolidays.Rows.Add(4, "Ostermontag", True, dateDateFrom, dateDateTo)
                            dateDateFrom = #5/1/2017#
                            dateDateTo = #5/1/2017#
                            dgvHolidays.Rows.Add(5, "Tag der Arbeit", True, dateDateFrom, dateDateTo)
                            dateDateFrom = #5/25/2017#
                            dateDateTo = #5/25/2017#
                            dgvHolidays.Rows.Add(6, "Christi Himmelfahrt", True, dateDateFrom, dateDateTo)
                            dateDateFrom = #6/5/2017#
                            dateDateTo = #6/5/2017#
                            dgvHolidays.Rows.Add(7, "Pfingstmontag", True, dateDateFrom, dateDateTo)
                            dateDateFrom = #6/15/2017#
                            dateDateTo = #6/15/2017#
                            dgvHolidays.Rows.Add(8, "Fronleichnam", True, dateDateFrom, dateDateTo)
                            dateDateFrom = #8/8/2017#
                            dateDateTo = #8/8/2017#
                            dgvHolidays.Rows.Add(9, "Augsburger Friedensfest", True, dateDateFrom, dateDateTo)
                            dateDateFrom = #8/15/2017#
                            dateDateTo = #8/15/2017#
                            dgvHolidays.Rows.Add(10, "Mariä Himmelfahrt", True, dateDateFrom, dateDateTo)
                            dateDateFrom = #10/3/2017#
                            dateDateTo = #10/3/2017#
                            dgvHolidays.Rows.Add(11, "Tag der Deutschen Einheit", True, dateDateFrom, dateDateTo)
                            dateDateFrom = #10/31/2017#
                            dateDateTo = #10/31/2017#
                            dgvHolidays.Rows.Add(12, "Reformationstag", True, dateDateFrom, dateDateTo)
                            dateDateFrom = #11/1/2017#
                            dateDateTo = #11/1/2017#
                            dgvHolidays.Rows.Add(13, "Allerheiligen", True, dateDateFrom, dateDateTo)
                            dateDateFrom = #11/22/2017#
                            dateDateTo = #11/22/2017#
                            dgvHolidays.Rows.Add(14, "Buß- und Bettag", True, dateDateFrom, dateDateTo)
                            dateDateFrom = #12/25/2017#
                            dateDateTo = #12/26/2017#
                            dgvHolidays.Rows.Add(15, "Erster Weihnachtsfeiertag", True, dateDateFrom, dateDateTo)
                            dateDateFrom = #12/26/2017#
                            dateDateTo = #12/26/2017#
                            dgvHolidays.Rows.Add(16, "Zweiter Weihnachtsfeiertag", True, dateDateFrom, dateDateTo)
                            dateDateFrom = #1/1/2017#
                            dateDateTo = #1/1/2017#
                            ' The placeholders reuse the same date pair and are disabled, so the
                            ' table always keeps 24 slots.
                            dgvHolidays.Rows.Add(17, "Holiday 17", False, dateDateFrom, dateDateTo)
                            dgvHolidays.Rows.Add(18, "Holiday 18", False, dateDateFrom, dateDateTo)
                            dgvHolidays.Rows.Add(19, "Holiday 19", False, dateDateFrom, dateDateTo)
                            dgvHolidays.Rows.Add(20, "Holiday 20", False, dateDateFrom, dateDateTo)
                            dgvHolidays.Rows.Add(21, "Holiday 21", False, dateDateFrom, dateDateTo)
                            dgvHolidays.Rows.Add(22, "Holiday 22", False, dateDateFrom, dateDateTo)
                            dgvHolidays.Rows.Add(23, "Holiday 23", False, dateDateFrom, dateDateTo)
                            dgvHolidays.Rows.Add(24, "Holiday 24", False, dateDateFrom, dateDateTo)
                        Case "France"
                            dateDateFrom = #1/1/2017#
                            dateDateTo = #1/1/2017#
                            dgvHolidays.Rows.Add(1, "Jour de l'an", True, dateDateFrom, dateDateTo)
                            dateDateFrom = #4/17/2017#
                            dateDateTo = #4/17/2017#
                            dgvHolidays.Rows.Add(2, "Lundi de Pâques", True, dateDateFrom, dateDateTo)
                            dateDateFrom = #5/1/2017#
                            dateDateTo = #5/1/2017#
                            dgvHolidays.Rows.Add(3, "Fête du premier mai", True, dateDateFrom, dateDateTo)
                            dateDateFrom = #5/8/2017#
                            dateDateTo = #5/8/2017#
                            dgvHolidays.Rows.Add(4, "Fête du huitième mai Or Jour de la Victoire 45", True, dateDateFrom, dateDateTo)
                            dateDateFrom = #5/25/2017#
                            dateDateTo = #5/25/2017#
                            dgvHolidays.Rows.Add(5, "Jour de l'Ascension, 40 days after Easter", True, dateDateFrom, dateDateTo)
                            dateDateFrom = #6/5/2017#
                            dateDateTo = #6/5/2017#
                            dgvHolidays.Rows.Add(6, "Lundi de Pentecôte", True, dateDateFrom, dateDateTo)
                            dateDateFrom = #7/14/2017#
                            dateDateTo = #7/14/2017#
                            dgvHolidays.Rows.Add(7, "Fête nationale", True, dateDateFrom, dateDateTo)
                            dateDateFrom = #8/15/2017#
                            dateDateTo = #8/15/2017#
                            dgvHolidays.Rows.Add(8, "Assomption", True, dateDateFrom, dateDateTo)
                            dateDateFrom = #11/1/2017#
                            dateDateTo = #11/1/2017#
                            dgvHolidays.Rows.Add(9, "La Toussaint", True, dateDateFrom, dateDateTo)
                            dateDateFrom = #11/11/2017#
                            dateDateTo = #11/11/2017#
                            dgvHolidays.Rows.Add(10, "Jour d'armistice", True, dateDateFrom, dateDateTo)
                            dateDateFrom = #12/25/2017#
                            dateDateTo = #12/25/2017#
                            dgvHolidays.Rows.Add(11, "Noël", True, dateDateFrom, dateDateTo)
                            dateDateFrom = #12/26/2017#
                            dateDateTo = #12/26/2017#
                            dgvHolidays.Rows.Add(12, "Deuxième jour de Noël", True, dateDateFrom, dateDateTo)
                            dateDateFrom = #1/1/2017#
                            dateDateTo = #1/1/2017#
                            dgvHolidays.Rows.Add(13, "Holiday 13", False, dateDateFrom, dateDateTo)
                            dgvHolidays.Rows.Add(14, "Holiday 14", False, dateDateFrom, dateDateTo)
                            dgvHolidays.Rows.Add(15, "Holiday 15", False, dateDateFrom, dateDateTo)
                            dgvHolidays.Rows.Add(16, "Holiday 16", False, dateDateFrom, dateDateTo)
                            dgvHolidays.Rows.Add(17, "Holiday 17", False, dateDateFrom, dateDateTo)
                            dgvHolidays.Rows.Add(18, "Holiday 18", False, dateDateFrom, dateDateTo)
                            dgvHolidays.Rows.Add(19, "Holiday 19", False, dateDateFrom, dateDateTo)
                            dgvHolidays.Rows.Add(20, "Holiday 20", False, dateDateFrom, dateDateTo)
                            dgvHolidays.Rows.Add(21, "Holiday 21", False, dateDateFrom, dateDateTo)
                            dgvHolidays.Rows.Add(22, "Holiday 22", False, dateDateFrom, dateDateTo)
                            dgvHolidays.Rows.Add(23, "Holiday 23", False, dateDateFrom, dateDateTo)
                            dgvHolidays.Rows.Add(24, "Holiday 24", False, dateDateFrom, dateDateTo)
                        Case "Holland"
                            dateDateFrom = #1/1/2017#
                            dateDateTo = #1/1/2017#
                            dgvHolidays.Rows.Add(1, "Nieuwjaarsdag", True, dateDateFrom, dateDateTo)
                            dateDateFrom = #4/19/2017#
                            dateDateTo = #4/19/2017#
                            dgvHolidays.Rows.Add(2, "Goede vrijdag", True, dateDateFrom, dateDateTo)
                            dateDateFrom = #4/21/2017#
                            dateDateTo = #4/21/2017#
                            dgvHolidays.Rows.Add(3, "1e Paasdag", True, dateDateFrom, dateDateTo)
                            dateDateFrom = #4/22/2017#
                            dateDateTo = #4/22/2017#
                            dgvHolidays.Rows.Add(4, "2e Paasdag", True, dateDateFrom, dateDateTo)
                            dateDateFrom = #4/27/2017#
                            dateDateTo = #4/27/2017#
                            dgvHolidays.Rows.Add(5, "Koningsdag", True, dateDateFrom, dateDateTo)
                            dateDateFrom = #5/5/2017#
                            dateDateTo = #5/5/2017#
                            dgvHolidays.Rows.Add(6, "Bevrijdingsdag", True, dateDateFrom, dateDateTo)
                            dateDateFrom = #5/30/2017#
                            dateDateTo = #5/30/2017#
                            dgvHolidays.Rows.Add(7, "Hemelvaartsdag", True, dateDateFrom, dateDateTo)
                            dateDateFrom = #6/9/2017#
                            dateDateTo = #6/9/2017#
                            dgvHolidays.Rows.Add(8, "1e Pinksterdag", True, dateDateFrom, dateDateTo)
                            dateDateFrom = #6/10/2017#
                            dateDateTo = #6/10/2017#
                            dgvHolidays.Rows.Add(9, "2e Pinksterdag", True, dateDateFrom, dateDateTo)
                            dateDateFrom = #12/25/2017#
                            dateDateTo = #12/25/2017#
                            dgvHolidays.Rows.Add(10, "1e Kerstdag", True, dateDateFrom, dateDateTo)
                            dateDateFrom = #12/26/2017#
                            dateDateTo = #12/26/2017#
                            dgvHolidays.Rows.Add(11, "2e Kerstdag", True, dateDateFrom, dateDateTo)
                            dateDateFrom = #1/1/2017#
                            dateDateTo = #1/1/2017#
                            dgvHolidays.Rows.Add(12, "Feestdagen 12", False, dateDateFrom, dateDateTo)
                            dateDateFrom = #1/1/2017#
                            dateDateTo = #1/1/2017#
                            dgvHolidays.Rows.Add(13, "Feestdagen 13", False, dateDateFrom, dateDateTo)
                            dgvHolidays.Rows.Add(14, "Feestdagen 14", False, dateDateFrom, dateDateTo)
                            dgvHolidays.Rows.Add(15, "Feestdagen 15", False, dateDateFrom, dateDateTo)
                            dgvHolidays.Rows.Add(16, "Feestdagen 16", False, dateDateFrom, dateDateTo)
                            dgvHolidays.Rows.Add(17, "Feestdagen 17", False, dateDateFrom, dateDateTo)
                            dgvHolidays.Rows.Add(18, "Feestdagen 18", False, dateDateFrom, dateDateTo)
                            dgvHolidays.Rows.Add(19, "Feestdagen 19", False, dateDateFrom, dateDateTo)
                            dgvHolidays.Rows.Add(20, "Feestdagen 20", False, dateDateFrom, dateDateTo)
                            dgvHolidays.Rows.Add(21, "Feestdagen 21", False, dateDateFrom, dateDateTo)
                            dgvHolidays.Rows.Add(22, "Feestdagen 22", False, dateDateFrom, dateDateTo)
                            dgvHolidays.Rows.Add(23, "Feestdagen 23", False, dateDateFrom, dateDateTo)
                            dgvHolidays.Rows.Add(24, "Feestdagen 24", False, dateDateFrom, dateDateTo)
                    End Select
                Else
                    Exit Sub
                End If
            Else
                MsgBox("No template selected")
            End If
            Exit Sub
        Catch ex As Exception
            MsgBox("Error in " & MethodInfo.GetCurrentMethod().Name & ", Exception:  ," & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Wraps a value in single quotes and doubles any apostrophe inside it, e.g. it's becomes
    ''' 'it''s', so it can be put into SQL text as a string literal.
    ''' </summary>
    Public Function QuoteString(ByVal Value As String) As String
        Return "'" & Replace(Value, "'", "''") & "'"
    End Function

    ''' <summary>
    ''' After confirmation, replaces the grid with 24 disabled rows named Holiday 1 to Holiday 24.
    ''' Like a template, this reaches the database only when Save &amp; Exit is pressed.
    ''' </summary>
    Private Sub btnResetEng_Click(sender As Object, e As EventArgs) Handles btnReset.Click
        Dim QuotedName As String
        Dim dblHoliday As Integer
        Dim dateDateFrom As DateTime
        Dim dateDateTo As DateTime
        If (MessageBox.Show(My.Resources.msgResetHolidays, "Reset holidays?",
                            MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2) = DialogResult.Yes) Then
            dateDateFrom = #1/1/2017#
            dateDateTo = #1/1/2017#
            dgvHolidays.Rows.Clear()
            ' IDs 1 to 24 match the slot count the templates produce, so a later save inserts the
            ' same set of IDs.
            For i = 1 To 24
                dgvHolidays.Rows.Add(i, "Holiday " & i, False, dateDateFrom, dateDateTo)

            Next
            ' Setting the flag makes Save & Exit delete and re-insert the table instead of just
            ' closing.
            SaveFromTemplate = True
        Else
        End If
    End Sub

    Private Sub dgvHolidays_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) _
        Handles dgvHolidays.CellContentClick
        Dim dateDateFrom As DateTime
        Dim dateDateTo As DateTime
    End Sub
End Class
