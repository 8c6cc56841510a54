Imports System.Globalization

''' <summary>
''' DataGridView columns edited with a date/time picker: TimeColumn holds "HH:mm" texts (read back
''' with TimeSpan.ParseExact "c"), CalendarColumn holds dates.
''' </summary>
Module modControls

    ''' <summary>
    ''' The column's cell template is a TimeCell; the grid copies the template for each row's cell,
    ''' so every cell in the column edits with the time picker.
    ''' </summary>
    Public Class TimeColumn
        Inherits DataGridViewColumn
        Public Sub New()
            MyBase.New(New TimeCell())
        End Sub
    End Class

    Public Class TimeCell
        Inherits DataGridViewTextBoxCell

        ''' <summary>
        ''' Runs each time a cell enters edit mode, after the grid has made or reused an editing
        ''' control of the EditType type, and fills that control from the cell's stored text.
        ''' </summary>
        Public Overrides Sub InitializeEditingControl(ByVal rowIndex As Integer, ByVal initialFormattedValue As Object, ByVal dataGridViewCellStyle As DataGridViewCellStyle)
            ' Mono's text box cell would put its own TextBox in the picker's place.
            If Type.GetType("Mono.Runtime") Is Nothing Then MyBase.InitializeEditingControl(rowIndex, initialFormattedValue, dataGridViewCellStyle)
            ' The cast holds because EditType names TimeEditingControl, so the grid's editing
            ' control is of that type here.
            Dim ctl As TimeEditingControl = CType(DataGridView.EditingControl, TimeEditingControl)
            ' The grid is handed over before the value is set, so that the picker can report its
            ' value changes to the grid (see OnValueChanged).
            ctl.EditingControlDataGridView = DataGridView
            ctl.ApplyCellStyleToEditingControl(dataGridViewCellStyle)
            Dim ts As TimeSpan
            ' Spaces are stripped before an invariant parse, so "08: 30" reads as 8 h 30 min;
            ' Nothing, or text that does not parse, opens the picker at 00:00.
            If Me.Value Is Nothing OrElse Not TimeSpan.TryParse(Me.Value.ToString.Replace(" ", ""), CultureInfo.InvariantCulture, ts) Then ts = TimeSpan.Zero
            ' The picker holds a DateTime, so the time is carried on today's date; only its hours
            ' and minutes are shown and read back.
            ctl.Value = Date.Today.Add(ts)
        End Sub

        Public Overrides ReadOnly Property EditType() As Type
            Get
                Return GetType(TimeEditingControl)
            End Get
        End Property

        ''' <summary>
        ''' The cell keeps the picker's "HH:mm" text as it is, so its value is a String and not a
        ''' TimeSpan.
        ''' </summary>
        Public Overrides ReadOnly Property ValueType() As Type
            Get
                Return GetType(String)
            End Get
        End Property

        Public Overrides ReadOnly Property DefaultNewRowValue() As Object
            Get
                ' The new row shows this text, and it parses to TimeSpan.Zero when editing starts.
                Return "00:00"
            End Get
        End Property
    End Class

    Public Class TimeEditingControl
        Inherits PickerEditingControl
        Public Sub New()
            ' The custom "HH:mm" format shows a 24-hour time with no date, and the up/down buttons
            ' stand in for the calendar drop-down.
            Format = DateTimePickerFormat.Custom
            CustomFormat = "HH:mm"
            ShowUpDown = True
        End Sub

        Public Overrides Function GetEditingControlFormattedValue(ByVal context As DataGridViewDataErrorContexts) As Object
            ' Invariant culture keeps ":" as the separator in any user culture, so 14:05 is stored
            ' as "14:05", the form InitializeEditingControl parses back.
            Return Value.ToString("HH:mm", CultureInfo.InvariantCulture)
        End Function
    End Class

    Public Class CalendarColumn
        Inherits DataGridViewColumn
        Public Sub New()
            MyBase.New(New CalendarCell())
        End Sub
    End Class

    Public Class CalendarCell
        Inherits DataGridViewTextBoxCell

        Public Sub New()
            ' "d" shows the stored DateTime as a short date of the current culture, with no time.
            Style.Format = "d"
        End Sub

        Public Overrides Sub InitializeEditingControl(ByVal rowIndex As Integer, ByVal initialFormattedValue As Object, ByVal dataGridViewCellStyle As DataGridViewCellStyle)
            ' Mono's text box cell would put its own TextBox in the picker's place.
            If Type.GetType("Mono.Runtime") Is Nothing Then MyBase.InitializeEditingControl(rowIndex, initialFormattedValue, dataGridViewCellStyle)
            Dim ctl As CalendarEditingControl = CType(DataGridView.EditingControl, CalendarEditingControl)
            ctl.EditingControlDataGridView = DataGridView
            ctl.ApplyCellStyleToEditingControl(dataGridViewCellStyle)
            ' A DBNull (an empty database field) or a missing value opens the picker on today's
            ' date.
            If Me.Value Is Nothing OrElse IsDBNull(Me.Value) Then
                ctl.Value = Date.Today
            Else
                ctl.Value = CType(Me.Value, DateTime)
            End If
        End Sub

        Public Overrides ReadOnly Property EditType() As Type
            Get
                Return GetType(CalendarEditingControl)
            End Get
        End Property

        Public Overrides ReadOnly Property ValueType() As Type
            Get
                ' The grid turns the picker's short-date text back into a DateTime before it
                ' stores it in the cell.
                Return GetType(DateTime)
            End Get
        End Property

        Public Overrides ReadOnly Property DefaultNewRowValue() As Object
            Get
                Return Date.Today
            End Get
        End Property
    End Class

    Public Class CalendarEditingControl
        Inherits PickerEditingControl
        Public Sub New()
            Format = DateTimePickerFormat.Short
            ' Up/down arrows: Mono's drop-down calendar draws no days.
            ShowUpDown = True
        End Sub

        Public Overrides Function GetEditingControlFormattedValue(ByVal context As DataGridViewDataErrorContexts) As Object
            ' Current-culture short date, the same text the cell shows through its "d" format.
            Return Value.ToShortDateString()
        End Function
    End Class

    ''' <summary>
    ''' A DateTimePicker hosted in a grid cell; it tells the grid when its value changes.
    ''' </summary>
    Public MustInherit Class PickerEditingControl
        Inherits DateTimePicker
        Implements IDataGridViewEditingControl

        ''' <summary>
        ''' The hosting grid; it is set by the cell's InitializeEditingControl and is Nothing until
        ''' then.
        ''' </summary>
        Private dgv As DataGridView
        ''' <summary>
        ''' Set by every value change; the grid reads and clears it through
        ''' EditingControlValueChanged.
        ''' </summary>
        Private changed As Boolean
        Private intRow As Integer

        Public Property EditingControlFormattedValue() As Object Implements IDataGridViewEditingControl.EditingControlFormattedValue
            Get
                ' The text comes from the subclass: "HH:mm" for a time, a short date for a
                ' calendar cell.
                Return GetEditingControlFormattedValue(DataGridViewDataErrorContexts.Formatting)
            End Get
            Set(ByVal value As Object)
                ' Only a String is taken; any other value leaves the picker unchanged.
                If TypeOf value Is String Then
                    Try
                        ' DateTime.Parse reads the text in the current culture; text it cannot
                        ' read puts the picker at the current date and time.
                        Me.Value = DateTime.Parse(CStr(value))
                    Catch ex As FormatException
                        Me.Value = DateTime.Now
                    End Try
                End If
            End Set
        End Property

        Public MustOverride Function GetEditingControlFormattedValue(ByVal context As DataGridViewDataErrorContexts) As Object Implements IDataGridViewEditingControl.GetEditingControlFormattedValue

        ''' <summary>
        ''' Only the font and the drop-down calendar's colours follow the cell style; the picker's
        ''' text box keeps its own colours.
        ''' </summary>
        Public Sub ApplyCellStyleToEditingControl(ByVal dataGridViewCellStyle As DataGridViewCellStyle) Implements IDataGridViewEditingControl.ApplyCellStyleToEditingControl
            Font = dataGridViewCellStyle.Font
            CalendarForeColor = dataGridViewCellStyle.ForeColor
            CalendarMonthBackground = dataGridViewCellStyle.BackColor
        End Sub

        Public Property EditingControlRowIndex() As Integer Implements IDataGridViewEditingControl.EditingControlRowIndex
            Get
                Return intRow
            End Get
            Set(ByVal value As Integer)
                intRow = value
            End Set
        End Property

        Public Function EditingControlWantsInputKey(ByVal key As Keys, ByVal dataGridViewWantsInputKey As Boolean) As Boolean Implements IDataGridViewEditingControl.EditingControlWantsInputKey
            ' Masking with KeyCode drops Shift, Ctrl and Alt, so Shift+Up matches Up as well.
            Select Case key And Keys.KeyCode
                ' These keys stay in the picker, to move between its fields and step a value,
                ' instead of moving the grid's current cell.
                Case Keys.Left, Keys.Up, Keys.Down, Keys.Right, Keys.Home, Keys.End, Keys.PageDown, Keys.PageUp
                    Return True
                Case Else
                    ' Any other key goes to the grid when the grid wants it (Tab or Enter to leave
                    ' the cell), otherwise to the picker.
                    Return Not dataGridViewWantsInputKey
            End Select
        End Function

        ''' <summary>
        ''' Empty: nothing is selected or reset when editing starts.
        ''' </summary>
        Public Sub PrepareEditingControlForEdit(ByVal selectAll As Boolean) Implements IDataGridViewEditingControl.PrepareEditingControlForEdit
        End Sub

        Public ReadOnly Property RepositionEditingControlOnValueChange() As Boolean Implements IDataGridViewEditingControl.RepositionEditingControlOnValueChange
            Get
                ' The picker's size does not depend on its value, so the grid need not move or
                ' resize it after a change.
                Return False
            End Get
        End Property

        Public Property EditingControlDataGridView() As DataGridView Implements IDataGridViewEditingControl.EditingControlDataGridView
            Get
                Return dgv
            End Get
            Set(ByVal value As DataGridView)
                dgv = value
            End Set
        End Property

        Public Property EditingControlValueChanged() As Boolean Implements IDataGridViewEditingControl.EditingControlValueChanged
            Get
                Return changed
            End Get
            Set(ByVal value As Boolean)
                changed = value
            End Set
        End Property

        Public ReadOnly Property EditingPanelCursor() As Cursor Implements IDataGridViewEditingControl.EditingPanelCursor
            Get
                Return MyBase.Cursor
            End Get
        End Property

        ''' <summary>
        ''' Each change, whether typed, stepped or set from code, marks the edit as changed and the
        ''' current cell as dirty, so the grid reads the picker's formatted value when the edit is
        ''' committed.
        ''' </summary>
        Protected Overrides Sub OnValueChanged(ByVal eventargs As EventArgs)
            changed = True
            ' dgv is Nothing until a cell hands the grid over, so a change before that only sets
            ' the flag.
            If dgv IsNot Nothing Then dgv.NotifyCurrentCellDirty(True)
            MyBase.OnValueChanged(eventargs)
        End Sub
    End Class

End Module
