Imports System.Data.OleDb
Imports System.Text.RegularExpressions
''' <summary>
''' Form that loads one sheet of an .xlsx workbook, lets the user map its columns to user fields,
''' checks the rows, and then inserts users plus any missing departments and access levels. The
''' Excel button fills dtExcelUsers. The check button maps columns and marks each row with a status.
''' The import button inserts only rows whose status is the will-be-imported text.
''' </summary>
Public Class frmImportUsers
    ''' <summary>
    ''' Holds the sheet rows with every column typed as String, plus a status column at ordinal 0.
    ''' It is replaced, not reused, each time a sheet is loaded.
    ''' </summary>
    Private dtExcelUsers As New DataTable
    ''' <summary>
    ''' Name of the status column added to dtExcelUsers. CheckData and ImportData filter rows on
    ''' this column's text.
    ''' </summary>
    Private ReadOnly ImportColumnName As String = My.Resources.ImportStatus

    ''' <summary>
    ''' Grid column indexes found by findColumnsIndex for each user field. Column 0 of dgvExcel is
    ''' always the status column, so 0 means "field not mapped", and every later use tests for &gt;
    ''' 0.
    ''' </summary>
    Private ExcelGridUserNameColumnIndex As Integer
    Private ExcelGridDepartmentColumnIndex As Integer
    Private ExcelGridDetailsColumnIndex As Integer
    Private ExcelGridAccesslevelColumnIndex As Integer
    Private ExcelGridTelColumnIndex As Integer
    Private ExcelGridEmailColumnIndex As Integer
    Private ExcelGridAddressColumnIndex As Integer
    Private ExcelGridEmployeeIDColumnIndex As Integer
    Private ExcelGridJobTitleColumnIndex As Integer
    Private ExcelGridDetails1ColumnIndex As Integer
    Private ExcelGridDetails2ColumnIndex As Integer
    Private ExcelGridDetails3ColumnIndex As Integer
    ''' <summary>
    ''' Localises the captions and fills dgvColumns with one row per user field, each mapped to
    ''' None. findColumnsIndex later matches grid headers against these same label resources, so the
    ''' labels here and there must stay identical.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        Me.Text = My.Resources.ImportUsers
        Me.btnOpenExcel.Text = My.Resources.btnOpenExcelFile
        Me.lblSheet.Text = My.Resources.Sheet
        Me.btnCheckData.Text = My.Resources.CheckImportdata
        Me.colUserField.HeaderText = My.Resources.UserData
        Me.colExcelCol.HeaderText = My.Resources.ExcelColumn
        ' None must be among the combo items before the rows below use it as their cell value.
        Me.colExcelCol.Items.Add(My.Resources.None)
        Me.btnImport.Text = My.Resources.ImportUsers
        Me.lblDefaultDepartment.Text = My.Resources.DefaultDepartment
        Me.lblDefaultAL.Text = My.Resources.DefaultAccessLevel
        Me.lblFrom.Text = My.Resources.lblValidFrom
        Me.lblTo.Text = My.Resources.lblValidTo
        Me.dgvColumns.Rows.Add({My.Resources.lblUserName, My.Resources.None})
        Me.dgvColumns.Rows.Add({My.Resources.lblDepartment, My.Resources.None})
        Me.dgvColumns.Rows.Add({My.Resources.lblDetails, My.Resources.None})
        Me.dgvColumns.Rows.Add({My.Resources.lblAccessLevel, My.Resources.None})
        Me.dgvColumns.Rows.Add({My.Resources.lblTel, My.Resources.None})
        Me.dgvColumns.Rows.Add({My.Resources.lblEmail, My.Resources.None})
        Me.dgvColumns.Rows.Add({My.Resources.lblAddress, My.Resources.None})
        Me.dgvColumns.Rows.Add({My.Resources.lblEmployeeID, My.Resources.None})
        Me.dgvColumns.Rows.Add({My.Resources.lblJobTitle, My.Resources.None})
        Me.dgvColumns.Rows.Add({My.Resources.lblDetails1, My.Resources.None})
        Me.dgvColumns.Rows.Add({My.Resources.lblDetails2, My.Resources.None})
        Me.dgvColumns.Rows.Add({My.Resources.lblDetails3, My.Resources.None})
    End Sub
    ''' <summary>
    ''' Loads departments and access levels into the two default combos, using RedBr as the value
    ''' and Name as the text.
    ''' </summary>
    Private Sub frmImportUsers_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' FillTable is driven by the command text set just before it, so each CommandText
        ' assignment must precede its FillTable call.
        cmd.CommandText = "SELECT * FROM DEPARTMENTS"
        FillTable("DEPARTMENTS")
        Me.ComboDepartment.DataSource = New BindingSource(tblDepartments, Nothing)
        Me.ComboDepartment.DisplayMember = "Name"
        Me.ComboDepartment.ValueMember = "RedBr"
        ' Selecting index 0 requires that at least one department row was loaded; the same holds
        ' for access levels below.
        Me.ComboDepartment.SelectedIndex = 0
        cmd.CommandText = "SELECT * FROM AccessLevels"
        FillTable("ACCESSLEVELS")
        Me.ComboAL.DataSource = New BindingSource(tblAccessLevels, Nothing)
        Me.ComboAL.DisplayMember = "Name"
        Me.ComboAL.ValueMember = "RedBr"
        Me.ComboAL.SelectedIndex = 0

        Me.dtpFrom.Value = Now.Date
        ' The default validity runs from today to the same day one year later. ImportData writes
        ' both values into every inserted user.
        Me.dtpTo.Value = Now.Date.AddYears(1)
    End Sub
    ''' <summary>
    ''' Opens a workbook through the ACE OLE DB provider, lets the user pick a sheet, and copies it
    ''' into dtExcelUsers as text. It then resets the column mapping and enables the check step.
    ''' </summary>
    Private Sub btnOpenExcel_Click(sender As Object, e As EventArgs) Handles btnOpenExcel.Click
        Dim xlsConnection As OleDbConnection = Nothing
        Try
            Dim openFileExcel As New OpenFileDialog With {
                .Filter = "Excel files|*.xlsx",
                .Multiselect = False,
                .Title = My.Resources.Import
            }
            If openFileExcel.ShowDialog <> DialogResult.OK Then
                Return
            End If

            ' The ACE 12.0 provider with "Excel 12.0" extended properties reads .xlsx files. The
            ' provider must be installed, or Open throws and the Catch disables the grids.
            xlsConnection = New OleDbConnection($"provider=Microsoft.ACE.OLEDB.12.0; Data Source='{openFileExcel.FileName}'; Extended Properties=Excel 12.0;")
            xlsConnection.Open()
            ' The Tables schema lists each sheet name ending in "$". The "$" is trimmed here so
            ' the picker shows plain names, and it is added back in the SELECT below.
            Dim Sheets As DataTable = xlsConnection.GetSchema("Tables")
            For Each row As DataRow In Sheets.Rows
                row("TABLE_NAME") = row("TABLE_NAME").ToString.TrimEnd(New Char() {"$"c})
            Next
            Dim selectSheet As New frmSheetSelect(Sheets)
            ' Cancelling the picker returns early; the Finally block still disposes the open
            ' connection.
            If selectSheet.ShowDialog <> DialogResult.OK Then
                Return
            End If

            Dim dataExcel As New OleDbDataAdapter($"select * from [{selectSheet.ComboSheets.Text}$]", xlsConnection)
            dtExcelUsers.Rows.Clear()
            Dim dtAAE As New DataTable
            dataExcel.Fill(dtAAE)
            ' Clone copies only the schema, so column types can still be changed before any row
            ' exists. ImportRow then converts every cell to String, which the LEN and '' filters
            ' in CheckData depend on. For example, a numeric phone cell 123 becomes the text
            ' "123".
            dtExcelUsers = dtAAE.Clone()
            For Each column As DataColumn In dtExcelUsers.Columns
                column.DataType = GetType(String)
            Next
            For Each row As DataRow In dtAAE.Rows
                dtExcelUsers.ImportRow(row)
            Next

            ' Each sheet column is renamed with an " Excel" suffix. The mapping combo items and
            ' the grid DataPropertyName values therefore carry that suffix; a sheet column "Name"
            ' becomes "Name Excel".
            For Each column As DataColumn In dtExcelUsers.Columns
                column.ColumnName = $"{column.ColumnName} Excel"
            Next
            ' Removes * ( ) ' , [ ] < > ? from every non-null cell. Values later placed inside
            ' quoted Select filters and INSERT text therefore contain no apostrophes or brackets.
            ' For example, O'Brien is stored as OBrien.
            Dim SpecCharPattern As String = "[\*\(\)\'\,\[\]\<\>\?]"
            For Each row As DataRow In dtExcelUsers.Rows
                For i = 0 To dtExcelUsers.Columns.Count - 1
                    If Not IsDBNull(row(i)) Then row(i) = Regex.Replace(row(i).ToString(), SpecCharPattern, String.Empty)
                Next
            Next

            txtExcelFile.Text = openFileExcel.FileName
            txtExcelSeet.Text = selectSheet.ComboSheets.Text

            ' The mapping combo is rebuilt for the new sheet. Every mapping cell is reset to None,
            ' because a value left from an earlier sheet would not be among the new items.
            colExcelCol.Items.Clear()
            colExcelCol.Items.Add(My.Resources.None)
            For Each column As DataColumn In dtExcelUsers.Columns
                colExcelCol.Items.Add(column.ColumnName)
            Next
            For Each row As DataGridViewRow In dgvColumns.Rows
                row.Cells(colExcelCol.Index).Value = My.Resources.None
            Next

            ' New rows get the "not checked" text as their status until CheckData overwrites it.
            Dim ColumnImportStatus As New DataColumn With {
                .ColumnName = ImportColumnName,
                .DataType = GetType(String),
                .DefaultValue = My.Resources.ImportStatusNotChecked
            }

            dtExcelUsers.Columns.Add(ColumnImportStatus)
            ' Moving the status column to ordinal 0 makes it grid column 0. This is what lets
            ' index 0 stand for "unmapped" in findColumnsIndex.
            ColumnImportStatus.SetOrdinal(0)
            dgvExcel.DataSource = dtExcelUsers
            xlsConnection.Close()

            ' All sheet columns start hidden; ShowData reveals the status column and the mapped
            ' columns when the data is checked.
            For Each col As DataGridViewColumn In dgvExcel.Columns
                col.Visible = False
            Next
            dgvColumns.Enabled = True
            dgvExcel.Enabled = True
            btnCheckData.Enabled = True
            ' Only one workbook can be loaded per form instance, since the open button stays
            ' disabled after a successful load.
            btnOpenExcel.Enabled = False
        Catch ex As Exception
            dgvColumns.Enabled = False
            dgvExcel.Enabled = False
            btnCheckData.Enabled = False
            btnImport.Enabled = False
            MsgBox(ex.ToString)
        Finally
            If xlsConnection IsNot Nothing Then xlsConnection.Dispose()
        End Try
    End Sub
    ''' <summary>
    ''' Shows only the status column and the mapped sheet columns. Each mapped column's header is
    ''' renamed to the user-field label it is mapped to, and findColumnsIndex reads these headers
    ''' back.
    ''' </summary>
    Private Sub ShowData()
        ' The list holds the status column name plus the chosen column for each field, including
        ' None entries, which match no grid column.
        Dim AvailableColumns As New List(Of String) From {ImportColumnName}
        For Each row As DataGridViewRow In dgvColumns.Rows
            AvailableColumns.Add(row.Cells(colExcelCol.Index).Value.ToString)
        Next
        For Each col As DataGridViewColumn In dgvExcel.Columns
            If AvailableColumns.Contains(col.DataPropertyName) Then
                col.Visible = True
                ' If one sheet column is mapped to two fields, Exit For keeps only the first
                ' field's label. For example, a column mapped to both Tel and Email gets the Tel
                ' header, so the Email index stays 0.
                For Each row As DataGridViewRow In dgvColumns.Rows
                    If col.DataPropertyName = row.Cells(colExcelCol.Index).Value.ToString Then
                        col.HeaderText = row.Cells(colUserField.Index).Value.ToString
                        Exit For
                    End If
                Next
            Else
                col.Visible = False
                ' An unmapped column gets its suffixed data name back as its header, so it matches
                ' none of the field labels.
                col.HeaderText = col.DataPropertyName
            End If
        Next
        'excel zu user feldern
        btnCheckData.Enabled = True
    End Sub
    ''' <summary>
    ''' Runs CheckData and interprets its result. "OK" and "OKWithErrors" enable import; any other
    ''' string is an error message and leaves import disabled.
    ''' </summary>
    Private Sub btnCheckData_Click(sender As Object, e As EventArgs) Handles btnCheckData.Click
        Cursor = Cursors.WaitCursor
        btnImport.Enabled = False
        Dim status As String = CheckData()
        Select Case status
            Case "OK"
                btnImport.Enabled = True
                MessageBox.Show(My.Resources.DataOKForImport, btnCheckData.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Case "OKWithErrors"
                btnImport.Enabled = True
                MessageBox.Show(My.Resources.DataOKWithErrors, btnCheckData.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Case Else
                MessageBox.Show(status, btnCheckData.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Select
        Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Validates the mapped rows and writes a status into each one, returning "OK", "OKWithErrors"
    ''' or an error text. Every check after the name checks only looks at rows whose status is still
    ''' '', so a row keeps the first problem found and later checks skip it.
    ''' </summary>
    Public Function CheckData() As String
        txtStatus.Text = My.Resources.CheckingStart
        ' DoEvents lets the status text box repaint between the long-running steps.
        Application.DoEvents()
        Dim HasWarning As Boolean = False
        Try
            If Me.ComboDepartment.Text.Length = 0 Then Return My.Resources.MissingDefaultDepartment
            If Me.ComboAL.Text.Length = 0 Then Return My.Resources.MissingAccessLevel

            ' ShowData must run before findColumnsIndex, because the indexes are found from the
            ' headers that ShowData sets.
            ShowData()
            findColumnsIndex()

            ' A user-name column is required. Index 0 is the status column, so 0 here means no
            ' grid column carries the user-name label.
            If ExcelGridUserNameColumnIndex = 0 Then Return My.Resources.MissingUserNameColumn
            For Each row As DataRow In dtExcelUsers.Rows
                ' Clearing every status to '' marks all rows as still eligible for the checks that
                ' follow.
                row(ImportColumnName) = ""
            Next
            ''''check  names
            txtStatus.Text &= vbCrLf & My.Resources.CheckingNames
            Application.DoEvents()
            Dim UserNameCol As String = dgvExcel.Columns(ExcelGridUserNameColumnIndex).DataPropertyName
            '''' do not import rows with UserNameCol is '' or null
            Dim rows() As DataRow = dtExcelUsers.Select($"[{UserNameCol}] = '' OR [{UserNameCol}] is null")
            For Each row As DataRow In rows
                row(ImportColumnName) = My.Resources.Ignored
            Next
            '''' for names not null nor ''
            Dim GroupOfRowsWithSameNames = From row In dtExcelUsers.Select($"[{UserNameCol}] <> '' AND [{UserNameCol}] is not null").AsEnumerable()
                                           Group By
                               UserNameX = row.Field(Of String)(UserNameCol).ToUpper()
                               Into DupNames = Group
                                           Where DupNames.Count > 1
                                           Select DupNames
            For Each grp In GroupOfRowsWithSameNames
                For Each row As DataRow In grp
                    row(ImportColumnName) = My.Resources.DuplicateName
                Next
            Next
            ' Count runs the grouping query a second time; the result matches the loop above
            ' because only the status column changed in between.
            HasWarning = GroupOfRowsWithSameNames.Count > 0

            ''' check if name length > 50
            rows = dtExcelUsers.Select($"[{ImportColumnName}] = '' AND LEN([{UserNameCol}]) > 50")
            For Each row As DataRow In rows
                row(ImportColumnName) = My.Resources.ImportNameTooLong
            Next
            If rows.Count > 0 Then HasWarning = True

            ''' check if name exists already
            cmd.CommandText = "SELECT [Name] FROM [USERS] WHERE [Active]"
            FillTable("USERS")
            tblUsers.PrimaryKey = {tblUsers.Columns("Name")}
            tblUsers.CaseSensitive = False
            rows = dtExcelUsers.Select($"[{ImportColumnName}] = ''")
            For Each row As DataRow In rows
                If tblUsers.Rows.Find(row(UserNameCol).ToString) IsNot Nothing Then
                    row(ImportColumnName) = My.Resources.msgUserExists
                    HasWarning = True
                End If
            Next

            '''''''''''check Departments
            txtStatus.Text &= vbCrLf & My.Resources.CheckingDepartments
            Application.DoEvents()
            ' Department checks run only when a department column is mapped.
            If ExcelGridDepartmentColumnIndex > 0 Then
                Dim DepartmentsCol As String = dgvExcel.Columns(ExcelGridDepartmentColumnIndex).DataPropertyName
                rows = dtExcelUsers.Select($"[{ImportColumnName}] = '' AND LEN([{DepartmentsCol}]) > 255")
                For Each row As DataRow In rows
                    row(ImportColumnName) = My.Resources.ImportDepartmentNameTooLong
                Next
                If rows.Count > 0 Then HasWarning = True

                ' Eligible rows with an empty department take the default department's name.
                ' ImportData can then resolve every row's department by name.
                rows = dtExcelUsers.Select($"([{ImportColumnName}] = '') AND (LEN([{DepartmentsCol}]) = 0 OR [{DepartmentsCol}] is null)")
                For Each row As DataRow In rows
                    row(DepartmentsCol) = ComboDepartment.Text
                Next
            End If
            ''''''check Details
            txtStatus.Text &= vbCrLf & My.Resources.CheckingDetails
            Application.DoEvents()
            ' The remaining field checks follow one pattern: when the field is mapped,
            ' still-eligible rows over the field's length limit get a field-specific status and
            ' set HasWarning. The limits are 255 for details, 30 for phone, e-mail, employee ID
            ' and job title, and 50 for address.
            If ExcelGridDetailsColumnIndex > 0 Then ''''''''''''''''check Details
                Dim DetailsCol As String = dgvExcel.Columns(ExcelGridDetailsColumnIndex).DataPropertyName
                rows = dtExcelUsers.Select($"[{ImportColumnName}] = '' AND LEN([{DetailsCol}]) > 255")
                For Each row As DataRow In rows
                    row(ImportColumnName) = My.Resources.ImportDetailTooLong
                Next
                If rows.Count > 0 Then HasWarning = True
            End If
            ''''''''''''''''check Access levels
            txtStatus.Text &= vbCrLf & My.Resources.CheckingAL
            Application.DoEvents()
            If ExcelGridAccesslevelColumnIndex > 0 Then
                Dim ALCol As String = dgvExcel.Columns(ExcelGridAccesslevelColumnIndex).DataPropertyName
                rows = dtExcelUsers.Select($"[{ImportColumnName}] = '' AND LEN([{ALCol}]) > 255")
                For Each row As DataRow In rows
                    row(ImportColumnName) = My.Resources.ImportAccessLevelNameTooLong
                Next
                If rows.Count > 0 Then HasWarning = True

                ' Like departments, eligible rows with an empty access level are filled with the
                ' default access level's name.
                rows = dtExcelUsers.Select($"([{ImportColumnName}] = '') AND (LEN([{ALCol}]) = 0 OR [{ALCol}] is null)")
                For Each row As DataRow In rows
                    row(ALCol) = ComboAL.Text
                Next
            End If
            ''''''''check tel
            txtStatus.Text &= vbCrLf & My.Resources.CheckingPhone
            Application.DoEvents()
            If ExcelGridTelColumnIndex > 0 Then
                Dim TelCol As String = dgvExcel.Columns(ExcelGridTelColumnIndex).DataPropertyName
                rows = dtExcelUsers.Select($"[{ImportColumnName}] = '' AND LEN([{TelCol}]) > 30")
                For Each row As DataRow In rows
                    row(ImportColumnName) = My.Resources.ImportPhoneTooLong
                Next
                If rows.Count > 0 Then HasWarning = True
            End If
            ''''''''''check email
            txtStatus.Text &= vbCrLf & My.Resources.CheckingEmail
            Application.DoEvents()
            If ExcelGridEmailColumnIndex > 0 Then
                Dim EmailCol As String = dgvExcel.Columns(ExcelGridEmailColumnIndex).DataPropertyName
                rows = dtExcelUsers.Select($"[{ImportColumnName}] = '' AND LEN([{EmailCol}]) > 30")
                For Each row As DataRow In rows
                    row(ImportColumnName) = My.Resources.ImportEmailTooLong
                Next
                If rows.Count > 0 Then HasWarning = True
            End If
            ''''''''''check Address
            txtStatus.Text &= vbCrLf & My.Resources.CheckingAddress
            Application.DoEvents()
            If ExcelGridAddressColumnIndex > 0 Then
                Dim AddressCol As String = dgvExcel.Columns(ExcelGridAddressColumnIndex).DataPropertyName
                rows = dtExcelUsers.Select($"[{ImportColumnName}] = '' AND LEN([{AddressCol}]) > 50")
                For Each row As DataRow In rows
                    row(ImportColumnName) = My.Resources.ImportAddressTooLong
                Next
                If rows.Count > 0 Then HasWarning = True
            End If
            '' EmployeeID
            txtStatus.Text &= vbCrLf & My.Resources.CheckingEmployeeID
            Application.DoEvents()
            If ExcelGridEmployeeIDColumnIndex > 0 Then
                Dim EmployeeIDCol As String = dgvExcel.Columns(ExcelGridEmployeeIDColumnIndex).DataPropertyName
                rows = dtExcelUsers.Select($"[{ImportColumnName}] = '' AND LEN([{EmployeeIDCol}]) > 30")
                For Each row As DataRow In rows
                    row(ImportColumnName) = My.Resources.ImportEmployeeIDTooLong
                Next
                If rows.Count > 0 Then HasWarning = True
            End If
            '' JobTitle
            txtStatus.Text &= vbCrLf & My.Resources.CheckingJobTitle
            Application.DoEvents()
            If ExcelGridJobTitleColumnIndex > 0 Then
                Dim JobTitleCol As String = dgvExcel.Columns(ExcelGridJobTitleColumnIndex).DataPropertyName
                rows = dtExcelUsers.Select($"[{ImportColumnName}] = '' AND LEN([{JobTitleCol}]) > 30")
                For Each row As DataRow In rows
                    row(ImportColumnName) = My.Resources.ImportJobTitleTooLong
                Next
                If rows.Count > 0 Then HasWarning = True
            End If

            '' Details1
            txtStatus.Text &= vbCrLf & My.Resources.CheckingDetails1
            Application.DoEvents()
            If ExcelGridDetails1ColumnIndex > 0 Then
                Dim Details1Col As String = dgvExcel.Columns(ExcelGridDetails1ColumnIndex).DataPropertyName
                rows = dtExcelUsers.Select($"[{ImportColumnName}] = '' AND LEN([{Details1Col}]) > 255")
                For Each row As DataRow In rows
                    row(ImportColumnName) = My.Resources.ImportDetail1TitleTooLong
                Next
                If rows.Count > 0 Then HasWarning = True
            End If
            '' Details2
            txtStatus.Text &= vbCrLf & Replace(My.Resources.CheckingDetails1, "1", "2")
            Application.DoEvents()
            If ExcelGridDetails2ColumnIndex > 0 Then
                Dim Details2Col As String = dgvExcel.Columns(ExcelGridDetails2ColumnIndex).DataPropertyName
                Dim msg As String = Replace(My.Resources.ImportDetail1TitleTooLong, "1", "2")
                rows = dtExcelUsers.Select($"[{ImportColumnName}] = '' AND LEN([{Details2Col}]) > 255")
                For Each row As DataRow In rows
                    row(ImportColumnName) = msg
                Next
                If rows.Count > 0 Then HasWarning = True
            End If

            '' Details3
            txtStatus.Text &= vbCrLf & Replace(My.Resources.CheckingDetails1, "1", "3")
            Application.DoEvents()
            If ExcelGridDetails3ColumnIndex > 0 Then
                Dim Details3Col As String = dgvExcel.Columns(ExcelGridDetails3ColumnIndex).DataPropertyName
                Dim msg As String = Replace(My.Resources.ImportDetail1TitleTooLong, "1", "3")
                rows = dtExcelUsers.Select($"[{ImportColumnName}] = '' AND LEN([{Details3Col}]) > 255")
                For Each row As DataRow In rows
                    row(ImportColumnName) = msg
                Next
                If rows.Count > 0 Then HasWarning = True
            End If
            ''mark rows that will be Imported
            For Each row As DataRow In dtExcelUsers.Select($"[{ImportColumnName}] = ''")
                row(ImportColumnName) = My.Resources.WillBeImported
            Next
            ' HasWarning is set only by duplicate, too-long or already-existing names and by
            ' over-long field values.
            Return If(HasWarning, "OKWithErrors", "OK")
        Catch ex As Exception
            Return ex.ToString
        End Try
    End Function
    ''' <summary>
    ''' Runs ImportData. Any result other than "OK" is shown as an error after the
    ''' import-finished-with-error text.
    ''' </summary>
    Private Sub btnImport_Click(sender As Object, e As EventArgs) Handles btnImport.Click
        Cursor = Cursors.WaitCursor
        ' The import button stays disabled afterward, so a second import needs another successful
        ' check.
        btnImport.Enabled = False
        Dim status As String = ImportData()
        If status <> "OK" Then
            MessageBox.Show($"{My.Resources.ImportFinishedWithError}{vbCrLf}{vbCrLf}{status}", btnImport.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
        Else
            MessageBox.Show(My.Resources.ImportFinishedOK, btnCheckData.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Adds missing departments and access levels, then inserts one user per row marked for import.
    ''' It returns "OK" or the exception message. It relies on the headers set by the last CheckData
    ''' run, because findColumnsIndex reads them again here.
    ''' </summary>
    Public Function ImportData() As String
        Try
            txtStatus.Text = My.Resources.ImportStarted
            Application.DoEvents()
            findColumnsIndex()
            ' For an unmapped field the index is 0, giving the status column's name. Each of these
            ' names is used only behind a test that the index is > 0.
            Dim UserNameCol As String = dgvExcel.Columns(ExcelGridUserNameColumnIndex).DataPropertyName
            Dim DepartmentsCol As String = dgvExcel.Columns(ExcelGridDepartmentColumnIndex).DataPropertyName
            Dim ALCol As String = dgvExcel.Columns(ExcelGridAccesslevelColumnIndex).DataPropertyName
            Dim DetailsCol As String = dgvExcel.Columns(ExcelGridDetailsColumnIndex).DataPropertyName
            Dim TelCol As String = dgvExcel.Columns(ExcelGridTelColumnIndex).DataPropertyName
            Dim EmailCol As String = dgvExcel.Columns(ExcelGridEmailColumnIndex).DataPropertyName
            Dim AddressCol As String = dgvExcel.Columns(ExcelGridAddressColumnIndex).DataPropertyName
            Dim EmployeeIDCol As String = dgvExcel.Columns(ExcelGridEmployeeIDColumnIndex).DataPropertyName
            Dim JobTitleCol As String = dgvExcel.Columns(ExcelGridJobTitleColumnIndex).DataPropertyName

            Dim Details1Col As String = dgvExcel.Columns(ExcelGridDetails1ColumnIndex).DataPropertyName
            Dim Details2Col As String = dgvExcel.Columns(ExcelGridDetails2ColumnIndex).DataPropertyName
            Dim Details3Col As String = dgvExcel.Columns(ExcelGridDetails3ColumnIndex).DataPropertyName
            ''''''''''''''''''check ''' update Departments
            txtStatus.Text = $"{txtStatus.Text}{vbCrLf}{My.Resources.UpdatingDepartments}"
            Application.DoEvents()
            tblDepartments.PrimaryKey = {tblDepartments.Columns("RedBr")}
            tblDepartments.CaseSensitive = False
            Dim rowCount As Integer
            ' New department keys continue from the highest RedBr already loaded. For example,
            ' with a maximum of 7, a new default department gets 8 and the first sheet department
            ' gets 9. RedBr advances after every insert.
            Dim RedBr As Integer = CInt(tblDepartments.Compute("MAX(RedBr)", "")) + 1
            ' The default department is inserted first if its text matches no loaded name.
            Dim department = tblDepartments.Select($"[Name] = '{Me.ComboDepartment.Text.Replace("'", "''")}'").FirstOrDefault
            If department Is Nothing Then
                cmd.CommandText = $"INSERT INTO DEPARTMENTS (REDBR, NAME) VALUES ({RedBr},'{ComboDepartment.Text.Replace("'", "''")}')"
                ExecuteQuery() : RedBr += 1
            End If

            If ExcelGridDepartmentColumnIndex > 0 Then
                Dim DepartmentsToAdd As New List(Of String)
                ' The candidates are all rows with a non-empty department, not only the rows
                ' marked for import.
                Dim rows As DataRow() = dtExcelUsers.Select($"LEN([{DepartmentsCol}]) > 0")
                For Each row As DataRow In rows
                    Dim DepartmentNAme As String = row(DepartmentsCol).ToString.ToUpper
                    ' Departments are collected once per case-insensitive name, skipping the
                    ' default and any already loaded. For example, "Sales", "SALES" and "sales"
                    ' insert one row named "Sales", in the casing of the first occurrence.
                    If DepartmentsToAdd.FindIndex(Function(a) a.ToUpper = DepartmentNAme) >= 0 Then Continue For
                    If DepartmentNAme = Me.ComboDepartment.Text.ToUpper Then Continue For
                    If tblDepartments.Select($"Name = '{DepartmentNAme.Replace("'", "''")}'").FirstOrDefault IsNot Nothing Then Continue For
                    DepartmentsToAdd.Add(row(DepartmentsCol).ToString)
                Next
                For Each Act As String In DepartmentsToAdd
                    cmd.CommandText = $"INSERT INTO DEPARTMENTS (REDBR, NAME) VALUES ({RedBr},'{Act.Replace("'", "''")}')"
                    ExecuteQuery() : RedBr += 1
                Next
            End If
            ' Counted before reloading, so the difference after FillTable is the number of
            ' departments just inserted.
            rowCount = tblDepartments.Rows.Count
            cmd.CommandText = "SELECT * FROM DEPARTMENTS"
            FillTable("DEPARTMENTS")
            ' Rebinding the default combo shows the reloaded department list.
            Me.ComboDepartment.DataSource = New BindingSource(tblDepartments, Nothing)
            txtStatus.Text = $"{txtStatus.Text}, {My.Resources.Added}: {tblDepartments.Rows.Count - rowCount}"
            ''''''''''''''''''''''''''''''''''check Access Levels'''''''''''''''''''''''''''''''
            txtStatus.Text = $"{txtStatus.Text}{vbCrLf}{My.Resources.UpdatingAccessLevels}"
            Application.DoEvents()
            ' The access-level count is taken before any insert; the difference after reloading
            ' gives the number added.
            rowCount = tblAccessLevels.Rows.Count
            tblAccessLevels.PrimaryKey = {tblAccessLevels.Columns("RedBr")}
            tblAccessLevels.CaseSensitive = False
            RedBr = CInt(tblAccessLevels.Compute("MAX(RedBr)", "")) + 1
            Dim accessLevel = tblAccessLevels.Select($"[Name] = '{Me.ComboAL.Text.Replace("'", "''")}'").FirstOrDefault
            ' A missing default access level is inserted with the same fixed LOCKS, HOURS, DAYS
            ' and HOLIDAYS values used for new sheet access levels below.
            If accessLevel Is Nothing Then
                cmd.CommandText = $"INSERT INTO AccessLevels (REDBR,NAME,LOCKS,HOURS,DAYS,HOLIDAYS) VALUES ({RedBr},'{ComboAL.Text.Replace("'", "''")}','0',16777215,127,1)"
                ExecuteQuery() : RedBr += 1
            End If

            If ExcelGridAccesslevelColumnIndex > 0 Then
                Dim AccessLevelsToadd As New List(Of String)
                Dim rows As DataRow() = dtExcelUsers.Select($"LEN([{ALCol}]) > 0")
                For Each row As DataRow In rows
                    Dim AccessLevelName As String = row(ALCol).ToString.ToUpper
                    ' Uses the same de-duplication rules as departments: case-insensitive,
                    ' skipping the default and existing names, keeping the first casing seen.
                    If AccessLevelsToadd.FindIndex(Function(a) a.ToUpper = AccessLevelName) >= 0 Then Continue For
                    If AccessLevelName = Me.ComboAL.Text.ToUpper Then Continue For
                    If tblAccessLevels.Select($"Name = '{AccessLevelName.Replace("'", "''")}'").FirstOrDefault IsNot Nothing Then Continue For
                    AccessLevelsToadd.Add(row(ALCol).ToString)
                Next
                For Each Act As String In AccessLevelsToadd
                    cmd.CommandText = $"INSERT INTO AccessLevels (REDBR,NAME,LOCKS,HOURS,DAYS,HOLIDAYS) VALUES ({RedBr},'{Act.Replace("'", "''")}','0',16777215,127,1)"
                    ExecuteQuery() : RedBr += 1
                Next
            End If
            cmd.CommandText = "SELECT * FROM AccessLevels"
            FillTable("ACCESSLEVELS")
            Me.ComboAL.DataSource = New BindingSource(tblAccessLevels, Nothing)
            txtStatus.Text = $"{txtStatus.Text}, {My.Resources.Added}: {tblAccessLevels.Rows.Count - rowCount}"

            Application.DoEvents()


            ''''''''''''''''''''''''''''''''Import Names '''''''''''''''''''''''''''''
            txtStatus.Text = $"{txtStatus.Text}{vbCrLf}{My.Resources.AddingUsers}"
            Application.DoEvents()
            cmd.CommandText = "SELECT [RedBr] FROM [USERS]"
            FillTable("USERS")
            ' User keys start at 1 for an empty USERS table, otherwise at the highest RedBr plus
            ' one.
            RedBr = If(tblUsers.Rows.Count = 0, 1, CInt(tblUsers.Compute("MAX(RedBr)", "")) + 1)

            ' Only rows that CheckData marked for import are inserted; the progress bar counts
            ' exactly these.
            Dim ImportRows As DataRow() = dtExcelUsers.Select($"[{ImportColumnName}] = '{My.Resources.WillBeImported}'")
            pbProgress.Maximum = ImportRows.Count : pbProgress.Value = 0
            Application.DoEvents()
            Dim DepartmentsCode As Integer
            Dim ALCode As Integer
            For Each row In ImportRows
                If ExcelGridDepartmentColumnIndex > 0 Then
                    ' Looks up the RedBr of the row's department by name in the reloaded table.
                    ' First throws if no department has that name, which ends the loop and returns
                    ' the exception message.
                    DepartmentsCode = CInt(tblDepartments.Select($"[Name] = '{row(DepartmentsCol).ToString.Replace("'", "''")}'").First()("RedBr"))
                Else
                    DepartmentsCode = CInt(tblDepartments.Select($"[Name] = '{Me.ComboDepartment.Text.Replace("'", "''")}'").First()("RedBr"))
                End If
                If ExcelGridAccesslevelColumnIndex > 0 Then
                    ALCode = CInt(tblAccessLevels.Select($"[Name] = '{row(ALCol).ToString.Replace("'", "''")}'").First()("RedBr"))
                Else
                    ALCode = CInt(tblAccessLevels.Select($"[Name] = '{Me.ComboAL.Text.Replace("'", "''")}'").First()("RedBr"))
                End If
                ' Unmapped optional fields are written as empty strings.
                Dim Details As String = If(ExcelGridDetailsColumnIndex > 0, row(DetailsCol).ToString, "")
                Dim Tel As String = If(ExcelGridTelColumnIndex > 0, row(TelCol).ToString, "")
                Dim Email As String = If(ExcelGridEmailColumnIndex > 0, row(EmailCol).ToString, "")
                Dim Address As String = If(ExcelGridAddressColumnIndex > 0, row(AddressCol).ToString, "")
                Dim EmployeeID As String = If(ExcelGridEmployeeIDColumnIndex > 0, row(EmployeeIDCol).ToString, "")
                Dim JobTitle As String = If(ExcelGridJobTitleColumnIndex > 0, row(JobTitleCol).ToString, "")
                Dim Details1 As String = If(ExcelGridDetails1ColumnIndex > 0, row(Details1Col).ToString, "")
                Dim Details2 As String = If(ExcelGridDetails2ColumnIndex > 0, row(Details2Col).ToString, "")
                Dim Details3 As String = If(ExcelGridDetails3ColumnIndex > 0, row(Details3Col).ToString, "")

                ' Builds one INSERT per user. The validity dates are written as invariant M/d/yyyy
                ' HH:mm inside # delimiters, the date-literal form used by Access SQL. The
                ' remaining columns get fixed values.
                cmd.CommandText = "INSERT INTO USERS (REDBR,NAME,DEPARTMENT,DETAILS, ACCESSLEVEL,TEL,EMAIL,ADDRESS,employeeID,JOBTITLE," &
                    "VALIDFROM,VALIDTO,CARDID,TOGGLE,DND,CREDITAMOUNT,CREDITENABLED,TOKEN,COLOR,ACTIVE,DETAILS1,DETAILS2,DETAILS3)" &
                    $" VALUES ({RedBr}, '{row(UserNameCol)}', {DepartmentsCode}, '{Details}', " &
                    $"{ALCode}, '{Tel}', '{Email}', '{Address}', '{EmployeeID}', '{JobTitle}', " &
                    $"#{dtpFrom.Value.ToString("M/d/yyyy HH:mm", System.Globalization.CultureInfo.InvariantCulture)}#, " &
                    $"#{dtpTo.Value.ToString("M/d/yyyy HH:mm", System.Globalization.CultureInfo.InvariantCulture)}#, " &
                    $"0, 0, 0, 0, 0, 1, -1, 1 ,'{Details1}', '{Details2}', '{Details3}')"
                ExecuteQuery() : RedBr += 1
                ' Progress is updated after each insert, so on failure the bar shows how many
                ' users were inserted.
                pbProgress.Value += 1 : lblProgress.Text = $"{pbProgress.Value} / {pbProgress.Maximum}" : Application.DoEvents()
            Next
            txtStatus.Text = $"{txtStatus.Text}, {My.Resources.Added}: {pbProgress.Value}"
        Catch ex As Exception
            Return ex.Message
        End Try
        Return "OK"
    End Function
    ''' <summary>
    ''' Resets every field index to 0, then sets each index from the grid column whose header equals
    ''' that field's label. A field with no such column stays at 0, the unmapped value.
    ''' </summary>
    Public Sub findColumnsIndex()
        ExcelGridUserNameColumnIndex = 0
        ExcelGridDepartmentColumnIndex = 0
        ExcelGridDetailsColumnIndex = 0
        ExcelGridAccesslevelColumnIndex = 0
        ExcelGridTelColumnIndex = 0
        ExcelGridEmailColumnIndex = 0
        ExcelGridAddressColumnIndex = 0
        ExcelGridEmployeeIDColumnIndex = 0
        ExcelGridJobTitleColumnIndex = 0
        ExcelGridDetails1ColumnIndex = 0
        ExcelGridDetails2ColumnIndex = 0
        ExcelGridDetails3ColumnIndex = 0
        For Each Column As DataGridViewColumn In dgvExcel.Columns
            Select Case Column.HeaderText
                Case My.Resources.lblUserName : ExcelGridUserNameColumnIndex = Column.Index
                Case My.Resources.lblDepartment : ExcelGridDepartmentColumnIndex = Column.Index
                Case My.Resources.lblDetails : ExcelGridDetailsColumnIndex = Column.Index
                Case My.Resources.lblAccessLevel : ExcelGridAccesslevelColumnIndex = Column.Index
                Case My.Resources.lblTel : ExcelGridTelColumnIndex = Column.Index
                Case My.Resources.lblEmail : ExcelGridEmailColumnIndex = Column.Index
                Case My.Resources.lblAddress : ExcelGridAddressColumnIndex = Column.Index
                Case My.Resources.lblEmployeeID : ExcelGridEmployeeIDColumnIndex = Column.Index
                Case My.Resources.lblJobTitle : ExcelGridJobTitleColumnIndex = Column.Index
                Case My.Resources.lblDetails1 : ExcelGridDetails1ColumnIndex = Column.Index
                Case My.Resources.lblDetails2 : ExcelGridDetails2ColumnIndex = Column.Index
                Case My.Resources.lblDetails3 : ExcelGridDetails3ColumnIndex = Column.Index
            End Select
        Next
    End Sub

End Class
