Imports System.Drawing.Printing

''' <summary>
''' Card print form: the user picks a printer, a saved card design and a user, and PrintDocument1
''' renders that user's data through the design into PrintPreviewControl1 or onto the printer.
''' </summary>
Public Class frmCardPrint
    ''' <summary>
    ''' Design loaded by subOpenProject: one row per element, plus a row named 'Design' that holds
    ''' the duplex and orientation flags. It is Nothing until a design loads, and the preview and
    ''' print handlers check for that.
    ''' </summary>
    Dim dtDesign As DataTable
    ''' <summary>
    ''' Effective duplex state after subSetPrinterProperties; it is forced False when the design
    ''' does not ask for duplex or the selected printer cannot do it.
    ''' </summary>
    Dim Duplex As Boolean
    Dim Landscape As Boolean

    ''' <summary>
    ''' Side currently being rendered: 1 is the front and any other value the back. BeginPrint
    ''' resets it and PrintPage advances it after each page.
    ''' </summary>
    Dim PageToPrint As Integer
    ''' <summary>
    ''' 2 for a duplex print (front then back), otherwise 1; it is set only by
    ''' subSetPrinterProperties.
    ''' </summary>
    Dim TotalPages As Integer
    ''' <summary>
    ''' Values of a design row's "Tip" column, which select how PrintPage draws that row.
    ''' </summary>
    Private Enum ControlTypes
        NoControl = 0
        ShapedPanel = 1
        DataLabel = 2
        DateTimeLabel = 3
        DataPictureBox = 4
        TextLabel = 5
        FreePictureBox = 6
    End Enum
    ''' <summary>
    ''' Values of the "DateTimeFormat" column; DateOnly uses the date pattern alone, and the other
    ''' two add HH:mm after or before it.
    ''' </summary>
    Private Enum DateTimeFormats
        DateOnly = 0
        DateAndTime = 1
        TimeAndDate = 2
    End Enum
    ''' <summary>
    ''' Card edge lengths in millimetres; Landscape decides which one becomes the width of the card
    ''' rectangle.
    ''' </summary>
    Const CardLong As Double = 86      'mm       CR80
    Const CardShort As Double = 55.5   'mm

    ''' <summary>
    ''' Every stored Left, Top, Width, Height and FontSize of an element is divided by this value
    ''' before drawing, so a stored 150 is drawn as 100.
    ''' </summary>
    Dim FaktorNaZgolemuvanje As Double = 1.5
    ''' <summary>
    ''' Drawing units per millimetre: 100 units per inch over 25.4 mm, about 3.937, so 86 mm gives
    ''' 338.58, which the Rectangle constructor rounds to 339.
    ''' </summary>
    Dim ScreenX_ppmm As Double = 100 / 25.4
    Dim ScreenY_ppmm As Double = 100 / 25.4
    ''' <summary>
    ''' User row whose data fills the design; it is Nothing when no user matches the selected name,
    ''' and PrintPage then cancels the page.
    ''' </summary>
    Dim rowUserForPrint As DataRow


    Private Sub frmCardPrint_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ' Mono's preview control shows a printing status form at each preview and only hides it; left
        ' open, it keeps the program running after the main window closes.
        For Each frm In Application.OpenForms.Cast(Of Form).Where(Function(x) x.GetType.DeclaringType Is GetType(PrintControllerWithStatusDialog)).ToList
            frm.Dispose()
        Next
        ' The watcher is disposed here so it stops raising file events for the form.
        FileSystemWatcher1.Dispose()
        ' Dispose is queued with BeginInvoke, so it runs on the message loop after the Closing
        ' event has returned rather than inside it.
        BeginInvoke(New MethodInvoker(AddressOf Dispose))
    End Sub

    ''' <summary>
    ''' Load order matters: the tables are filled before the user combo is populated, and the design
    ''' folder is created before the design list is read and before the watcher's Path is set, which
    ''' requires an existing directory.
    ''' </summary>
    Private Sub frmCardPrint_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' The window title reuses the main form's toolbar button text.
        Me.Text = frmMain.tsbCardPrint.Text
        For Each it As ToolStripItem In tsMain.Items
            ' Each tool strip item's text is a resource string looked up by the item's Name.
            it.Text = My.Resources.ResourceManager.GetString(it.Name)
        Next
        ' cmd's command text is set immediately before each FillTable call, which loads that query
        ' into the named table.
        cmd.CommandText = "SELECT * FROM USERS"
        FillTable("USERS")
        cmd.CommandText = "SELECT * FROM DEPARTMENTS"
        FillTable("DEPARTMENTS")

        'Get list of Printers
        For Each Printer As String In PrinterSettings.InstalledPrinters
            tscomboPrinters.Items.Add(Printer)
        Next
        tscomboPrinters.Text = gstrDefaultCardPrinter

        'Create directory for card design files
        If Not System.IO.Directory.Exists(My.Application.Info.DirectoryPath & "\Card designs") Then
            System.IO.Directory.CreateDirectory(My.Application.Info.DirectoryPath & "\Card designs")
        End If

        ' Lists the designs; if exactly one exists it is selected, which raises
        ' tscomboDesign.SelectedIndexChanged and loads it at once.
        subFillDesignList()

        For Each drUser As DataRow In tblUsers.Rows
            tscomboUser.Items.Add(drUser("Name").ToString)
        Next

        FileSystemWatcher1.Path = IO.Path.Combine(My.Application.Info.DirectoryPath, "Card designs")
        ' LastWrite raises Changed when a design file is written; FileName raises Created, Deleted
        ' and Renamed, whose handlers keep the design list in step with the folder.
        FileSystemWatcher1.NotifyFilter = IO.NotifyFilters.LastWrite Or IO.NotifyFilters.FileName

    End Sub

    ''' <summary>
    ''' Switching printers stores the choice as the default and reapplies the design's duplex
    ''' settings, because duplex support is checked against the newly selected printer.
    ''' </summary>
    Private Sub tscomboPrinters_SelectedIndexChanged(sender As Object, e As System.EventArgs) _
        Handles tscomboPrinters.SelectedIndexChanged
        PrintDocument1.PrinterSettings.PrinterName = tscomboPrinters.Text
        gstrDefaultCardPrinter = tscomboPrinters.Text
        subSaveSettings()
        subSetPrinterProperties()
        ' Without a loaded design there is nothing to draw, so the preview is not redrawn.
        If (dtDesign Is Nothing) Then Exit Sub
        PrintPreviewControl1.InvalidatePreview()
    End Sub

    Private Sub tscomboDesign_SelectedIndexChanged(sender As Object, e As System.EventArgs) _
        Handles tscomboDesign.SelectedIndexChanged
        subOpenProject()
    End Sub

    Private Sub tscomboUser_SelectedIndexChanged(sender As Object, e As System.EventArgs) _
        Handles tscomboUser.SelectedIndexChanged
        ' Apostrophes in the name are doubled so the filter literal stays valid; FirstOrDefault
        ' returns Nothing when no row matches.
        rowUserForPrint = tblUsers.Select("Name = '" + tscomboUser.Text.Replace("'", "''") + "'").FirstOrDefault
        If (dtDesign Is Nothing) Then Exit Sub
        PrintPreviewControl1.InvalidatePreview()
    End Sub

    ''' <summary>
    ''' Printing happens only after a Yes answer. With the StandardPrintController, IsPreview is
    ''' False in PrintPage, so the real print takes the point-unit scaling branch. Any print error
    ''' is shown in a message box.
    ''' </summary>
    Private Sub tsbuttonPrint_Click(sender As System.Object, e As System.EventArgs) Handles tsbuttonPrint.Click
        Try
            ' Mono's preview control leaves its preview controller on the document (and puts it back at the next preview).
            If MsgBox("Print?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then PrintDocument1.PrintController = New StandardPrintController : PrintPreviewControl1.Document.Print()
        Catch ex As Exception
            MsgBox("Error in Print " & vbNewLine & ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Only every second Changed notification acts. ChangedToggle starts False, the first event
    ''' sets it True, and the next one clears it and reloads the design if the changed file belongs
    ''' to the selected design.
    ''' </summary>
    Private Sub FileSystemWatcher1_Changed(ByVal sender As Object, ByVal e As System.IO.FileSystemEventArgs) Handles FileSystemWatcher1.Changed
        Try
            If ChangedToggle Then
                ChangedToggle = False
                Debug.Print(Now.TimeOfDay.ToString & " File changed event triggered!")
                If e.Name = tscomboDesign.Text & ".idcard" Then subOpenProject()
            Else
                ChangedToggle = True
            End If
        Catch ex As Exception
            MsgBox("FileChanged error " & vbNewLine & ex.Message)
        End Try
    End Sub
    Private Sub FileSystemWatcher1_Created(ByVal sender As Object, ByVal e As System.IO.FileSystemEventArgs) Handles FileSystemWatcher1.Created
        ' Dropping the last seven characters strips ".idcard" from the file name, leaving the
        ' design name shown in the combo.
        tscomboDesign.Items.Add(Strings.Left(e.Name, e.Name.Length - 7))
    End Sub
    Private Sub FileSystemWatcher1_Deleted(ByVal sender As Object, ByVal e As System.IO.FileSystemEventArgs) Handles FileSystemWatcher1.Deleted
        Try
            ' Any failure here, such as a name shorter than seven characters, is ignored.
            tscomboDesign.Items.Remove(Strings.Left(e.Name, e.Name.Length - 7))
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' The old entry is replaced by the new name; if either step throws, the whole list is rebuilt
    ''' from the folder.
    ''' </summary>
    Private Sub FileSystemWatcher1_Renamed(ByVal sender As Object, ByVal e As System.IO.RenamedEventArgs) Handles FileSystemWatcher1.Renamed
        Try
            tscomboDesign.Items.Remove(Strings.Left(e.OldName, e.OldName.Length - 7))
            tscomboDesign.Items.Add(Strings.Left(e.Name, e.Name.Length - 7))
        Catch ex As Exception
            subFillDesignList()

        End Try
    End Sub


    Private Sub tsbuttonZoomIn_Click(sender As System.Object, e As System.EventArgs) Handles tsbuttonZoomIn.Click
        ' The limit is checked before the step, so the last click can take the zoom past 5 by up
        ' to 0.2.
        If PrintPreviewControl1.Zoom < 5 Then PrintPreviewControl1.Zoom += 0.2
    End Sub

    Private Sub tsbuttonZoomOut_Click(sender As System.Object, e As System.EventArgs) Handles tsbuttonZoomOut.Click
        ' The zoom shrinks by 0.2 while it is above 0.3; starting from 1.0 it goes 0.8, 0.6, 0.4,
        ' 0.2 and then stops.
        If PrintPreviewControl1.Zoom > 0.3 Then PrintPreviewControl1.Zoom -= 0.2
    End Sub


    ''' <summary>
    ''' This runs at the start of every print and every preview render, so each pass begins with the
    ''' front side.
    ''' </summary>
    Private Sub PrintDocument1_BeginPrint(sender As Object, e As System.Drawing.Printing.PrintEventArgs) Handles PrintDocument1.BeginPrint
        PageToPrint = 1
    End Sub

    ''' <summary>
    ''' ARGB values of White and Transparent, compared with the integer BackColor stored in design
    ''' rows to decide whether a background fill is drawn.
    ''' </summary>
    Dim white As Integer = Color.White.ToArgb
    Dim transparent As Integer = Color.Transparent.ToArgb

    ''' <summary>
    ''' Draws one card side per call: the elements of the current side are painted in Zorder order
    ''' onto a card-sized rectangle, then PageToPrint advances and HasMorePages asks for the back
    ''' side when TotalPages is 2.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) _
        Handles PrintDocument1.PrintPage
        Try
            If Not PrintDocument1.PrintController.IsPreview Then
                ' On the printer the page is drawn in points scaled to 1/100 inch, where libgdiplus places and sizes text right.
                e.Graphics.PageUnit = GraphicsUnit.Point
                ' 0.72 point equals 1/100 inch, so one drawing unit matches the preview's units
                ' and the same coordinates serve both paths.
                e.Graphics.ScaleTransform(0.72F, 0.72F)
            End If
            ' With no user selected, nothing is drawn and the pass is cancelled.
            If rowUserForPrint Is Nothing Then
                e.Cancel = True
                Exit Sub
            End If
            Dim strFilter As String
            If PageToPrint = 1 Then
                ' Rows named '*' are excluded on both sides; the FrontSide flag splits the
                ' remaining elements between page 1 and page 2.
                strFilter = "Name <> '*' AND FrontSide = TRUE"
            Else
                strFilter = "Name <> '*' AND FrontSide = FALSE"
            End If
            Dim FrontColor As Color
            Dim rectFront As Rectangle
            ' Landscape gives a 339 x 219 rectangle (86 and 55.5 mm times 3.937, rounded);
            ' portrait swaps the two sides.
            If Landscape Then
                rectFront = New Rectangle(0, 0, CardLong * ScreenX_ppmm, CardShort * ScreenY_ppmm)
            Else
                rectFront = New Rectangle(0, 0, CardShort * ScreenX_ppmm, CardLong * ScreenY_ppmm)
            End If

            ' The highest Zorder is drawn first and the lowest last, so elements with a lower
            ' Zorder end up painted over the others.
            For Each drElement As DataRow In dtDesign.Select(strFilter, "Zorder DESC")
                Select Case CType(drElement("Tip"), ControlTypes)
                    Case ControlTypes.NoControl
                    Case ControlTypes.ShapedPanel
                        Dim BackColor As Integer
                        BackColor = drElement("BackColor")
                        If Not (BackColor = transparent OrElse BackColor = white) Then
                            FrontColor = Color.FromArgb(BackColor)
                            ' A gradient brush whose start and end colours are equal paints a
                            ' solid fill, so its small gradient rectangle has no visible effect.
                            ' The panel fills the whole card, and the fill is skipped when its
                            ' colour is white or transparent.
                            Using gbr As New Drawing2D.LinearGradientBrush(New Rectangle(50, 50, 10, 10), FrontColor, FrontColor, 25.0F)
                                e.Graphics.FillRectangle(gbr, rectFront)
                            End Using
                        End If
                        ' The panel's background image is stretched over the whole card rectangle,
                        ' on top of the fill.
                        If Not drElement("BackgroundImage") Is Nothing AndAlso Not IsDBNull(drElement("BackgroundImage")) Then
                            Using imgBackground As Image = fnImageFromBytes(drElement("BackgroundImage"))
                                e.Graphics.DrawImage(imgBackground, rectFront)
                            End Using
                        End If
                    Case ControlTypes.DataLabel
                        Dim strText As String = ""
                        Dim drUser As DataRow
                        Dim strDataItem As String = drElement("DataItem").ToString
                        ' Name and any Detail* column are read straight from the user row, while
                        ' Department and AccessLevel are resolved to display names. Any other
                        ' DataItem leaves the text empty, and the label is then not drawn.
                        Select Case True
                            Case strDataItem = "Name", strDataItem Like "Detail*"
                                strText = rowUserForPrint(strDataItem).ToString
                            Case strDataItem = "Department"
                                ' A DBNull department gives no lookup and no text; otherwise the
                                ' department row whose Redbr equals the user's Department supplies
                                ' the name.
                                drUser = If(IsDBNull(rowUserForPrint("Department")), Nothing, tblDepartments.Select("Redbr = " & rowUserForPrint("Department").ToString).FirstOrDefault)
                                If Not drUser Is Nothing Then strText = drUser("Name").ToString
                            Case strDataItem = "AccessLevel"
                                ' The two special levels get fixed English text. Any other value
                                ' reloads ACCESSLEVELS from the database each time this label is
                                ' drawn and takes the Name of the row with that REDBR.
                                Select Case CType(rowUserForPrint("AccessLevel"), Integer)
                                    Case LockManager.AccessLevels.Unlimited : strText = "Unlimited"
                                    Case LockManager.AccessLevels.NoAccess : strText = "No access"
                                    Case Else
                                        cmd.CommandText = "select * from accesslevels"
                                        FillTable("ACCESSLEVELS")
                                        drUser = tblAccessLevels.Select("REDBR = " & CStr(CType(rowUserForPrint("AccessLevel"), Integer)) & "").FirstOrDefault
                                        If Not drUser Is Nothing Then strText = drUser("Name").ToString
                                End Select
                        End Select
                        If Not strText = "" Then
                            FrontColor = Color.FromArgb(drElement("FontForeColor"))
                            Dim rectField As Rectangle
                            ' For example, a stored Left 150, Top 60, Width 300 and Height 45
                            ' become 100, 40, 200 and 30 after dividing by 1.5.
                            rectField = New Rectangle(CType(drElement("Left"), Integer) / FaktorNaZgolemuvanje, _
                                 CType(drElement("Top"), Integer) / FaktorNaZgolemuvanje, _
                                 CType(drElement("Width"), Integer) / FaktorNaZgolemuvanje, _
                                 CType(drElement("Height"), Integer) / FaktorNaZgolemuvanje)

                            Dim strFormat As StringFormat = New StringFormat
                            ' Only the horizontal part of TextAlign is used; vertical placement is
                            ' always centred by LineAlignment below, and an unmatched value keeps
                            ' the default Near.
                            Select Case drElement("TextAlign")
                                Case ContentAlignment.TopLeft, ContentAlignment.MiddleLeft, _
                                    ContentAlignment.BottomLeft : strFormat.Alignment = StringAlignment.Near
                                Case ContentAlignment.BottomCenter, ContentAlignment.MiddleCenter, _
                                    ContentAlignment.TopCenter : strFormat.Alignment = StringAlignment.Center
                                Case ContentAlignment.TopRight, ContentAlignment.MiddleRight, _
                                    ContentAlignment.BottomRight : strFormat.Alignment = StringAlignment.Far
                            End Select
                            strFormat.LineAlignment = StringAlignment.Center
                            strFormat.Trimming = StringTrimming.Word
                            Using gbr As New Drawing2D.LinearGradientBrush(New Rectangle(50, 50, 5, 5), FrontColor, FrontColor, 25.0F)
                                ' The font size is scaled, then converted from points to
                                ' hundredths of an inch for GraphicsUnit.World: a stored 12
                                ' becomes 12 / 1.5 = 8 pt, drawn as 8 * 100 / 72, about 11.1
                                ' units.
                                Using fnt As New Font(drElement("FontName").ToString, CType(drElement("FontSize") / FaktorNaZgolemuvanje * 100 / 72, Single), CType(drElement("FontStyle"), FontStyle), GraphicsUnit.World)
                                    e.Graphics.DrawString(strText, fnt, gbr, rectField, strFormat)
                                End Using
                            End Using
                        End If
                    Case ControlTypes.DateTimeLabel
                        Dim strText As String = ""
                        Dim strDateTimeFormat As DateTimeFormats = CType(drElement("DateTimeFormat"), DateTimeFormats)
                        Dim strDateSeparator As String = drElement("DateSeparator").ToString
                        Dim arDateFormatElements() As String
                        ' DateFormat holds three comma-separated parts that are joined with the
                        ' separator, so "dd,MM,yyyy" with "." gives "dd.MM.yyyy". Fewer than three
                        ' parts raise an index error, which the outer Catch reports before
                        ' cancelling the page.
                        arDateFormatElements = Split(drElement("DateFormat").ToString, ",")
                        Dim strDateFormat As String
                        strDateFormat = arDateFormatElements(0) & strDateSeparator & arDateFormatElements(1) & strDateSeparator & arDateFormatElements(2)
                        Select Case strDateTimeFormat
                            ' With the example above, DateAndTime gives "dd.MM.yyyy HH:mm" and
                            ' TimeAndDate gives "HH:mm dd.MM.yyyy".
                            Case DateTimeFormats.DateAndTime : strDateFormat &= " HH:mm"
                            Case DateTimeFormats.TimeAndDate : strDateFormat = "HH:mm " & strDateFormat
                        End Select
                        ' DataItem names the user column that holds the date; its value is
                        ' converted to Date and formatted with the built pattern.
                        strText = Format(CType(rowUserForPrint(drElement("DataItem").ToString), Date), strDateFormat)

                        If Not strText = "" Then
                            FrontColor = Color.FromArgb(drElement("FontForeColor"))
                            Dim rectField As Rectangle
                            rectField = New Rectangle(CType(drElement("Left"), Integer) / FaktorNaZgolemuvanje, _
                                 CType(drElement("Top"), Integer) / FaktorNaZgolemuvanje, _
                                 CType(drElement("Width"), Integer) / FaktorNaZgolemuvanje, _
                                 CType(drElement("Height"), Integer) / FaktorNaZgolemuvanje)

                            Dim strFormat As StringFormat = New StringFormat
                            Select Case drElement("TextAlign")
                                Case ContentAlignment.TopLeft, ContentAlignment.MiddleLeft, _
                                    ContentAlignment.BottomLeft : strFormat.Alignment = StringAlignment.Near
                                Case ContentAlignment.BottomCenter, ContentAlignment.MiddleCenter, _
                                    ContentAlignment.TopCenter : strFormat.Alignment = StringAlignment.Center
                                Case ContentAlignment.TopRight, ContentAlignment.MiddleRight, _
                                    ContentAlignment.BottomRight : strFormat.Alignment = StringAlignment.Far
                            End Select
                            strFormat.LineAlignment = StringAlignment.Center
                            strFormat.Trimming = StringTrimming.Word
                            Using gbr As New Drawing2D.LinearGradientBrush(New Rectangle(50, 50, 5, 5), FrontColor, FrontColor, 25.0F)
                                Using fnt As New Font(drElement("FontName").ToString, CType(drElement("FontSize") / FaktorNaZgolemuvanje * 100 / 72, Single), CType(drElement("FontStyle"), FontStyle), GraphicsUnit.World)
                                    e.Graphics.DrawString(strText, fnt, gbr, rectField, strFormat)
                                End Using
                            End Using
                        End If
                    ' A text label draws its fixed Text whatever user is selected, with the same
                    ' geometry, alignment and font scaling as the data labels.
                    Case ControlTypes.TextLabel
                        FrontColor = Color.FromArgb(drElement("FontForeColor"))
                        Dim rectField As Rectangle
                        rectField = New Rectangle(CType(drElement("Left"), Integer) / FaktorNaZgolemuvanje, _
                             CType(drElement("Top"), Integer) / FaktorNaZgolemuvanje, _
                             CType(drElement("Width"), Integer) / FaktorNaZgolemuvanje, _
                             CType(drElement("Height"), Integer) / FaktorNaZgolemuvanje)

                        Dim strText As String = drElement("Text").ToString
                        Dim strFormat As StringFormat = New StringFormat
                        Select Case drElement("TextAlign")
                            Case ContentAlignment.TopLeft, ContentAlignment.MiddleLeft, _
                                ContentAlignment.BottomLeft : strFormat.Alignment = StringAlignment.Near
                            Case ContentAlignment.BottomCenter, ContentAlignment.MiddleCenter, _
                                ContentAlignment.TopCenter : strFormat.Alignment = StringAlignment.Center
                            Case ContentAlignment.TopRight, ContentAlignment.MiddleRight, _
                                ContentAlignment.BottomRight : strFormat.Alignment = StringAlignment.Far
                        End Select
                        strFormat.LineAlignment = StringAlignment.Center
                        strFormat.Trimming = StringTrimming.Word
                        Using gbr As New Drawing2D.LinearGradientBrush(New Rectangle(50, 50, 5, 5), FrontColor, FrontColor, 25.0F)
                            Using fnt As New Font(drElement("FontName").ToString, CType(drElement("FontSize") / FaktorNaZgolemuvanje * 100 / 72, Single), CType(drElement("FontStyle"), FontStyle), GraphicsUnit.World)
                                e.Graphics.DrawString(strText, fnt, gbr, rectField, strFormat)
                            End Using
                        End Using


                        'DataPictureBox an Image control
                    Case ControlTypes.DataPictureBox
                        'ImageLayout  - align to Rectangle
                        Dim rectField As Rectangle
                        rectField = New Rectangle(CType(drElement("Left"), Integer) / FaktorNaZgolemuvanje, _
                             CType(drElement("Top"), Integer) / FaktorNaZgolemuvanje, _
                             CType(drElement("Width"), Integer) / FaktorNaZgolemuvanje, _
                             CType(drElement("Height"), Integer) / FaktorNaZgolemuvanje)
                        Dim BackColor As Integer
                        BackColor = drElement("BackColor")
                        ' Unlike the card panel, a white background is filled here; only
                        ' Transparent is skipped.
                        If Not BackColor = transparent Then
                            FrontColor = Color.FromArgb(BackColor)
                            Using gbr As New Drawing2D.LinearGradientBrush(New Rectangle(50, 50, 10, 10), FrontColor, FrontColor, 25.0F)
                                e.Graphics.FillRectangle(gbr, rectField)
                            End Using
                        End If
                        If Not rowUserForPrint("Picture") Is Nothing AndAlso Not IsDBNull(rowUserForPrint("Picture")) Then
                            Using imgToPAint As Image = fnImageFromBytes(rowUserForPrint("Picture"))
                                Dim fHeight As Double
                                Dim fWidth As Double
                                ' The user's picture is shrunk by a single ratio for both sides
                                ' and is never enlarged. For example, a 300 x 200 picture in a 100
                                ' x 100 field first scales by height to 150 x 100, then by width
                                ' to 100 x 66.7.
                                If imgToPAint.Height > rectField.Height Then
                                    fHeight = imgToPAint.Height / rectField.Height
                                    fWidth = imgToPAint.Width / fHeight
                                    fHeight = rectField.Height
                                    If (imgToPAint.Width > rectField.Width) Then
                                        fWidth = imgToPAint.Width / rectField.Width
                                        fHeight = imgToPAint.Height / fWidth
                                        fWidth = rectField.Width
                                    End If
                                ElseIf imgToPAint.Width > rectField.Width Then
                                    fWidth = imgToPAint.Width / rectField.Width
                                    fHeight = imgToPAint.Height / fWidth
                                    fWidth = rectField.Width
                                    If (imgToPAint.Height > rectField.Height) Then
                                        fHeight = imgToPAint.Height / rectField.Height
                                        fWidth = imgToPAint.Width / fHeight
                                        fHeight = rectField.Height
                                    End If
                                Else
                                    ' A picture no larger than the field in either direction is
                                    ' drawn at its own pixel size.
                                    fWidth = imgToPAint.Width
                                    fHeight = imgToPAint.Height
                                End If
                                ' The result is centred in the field: a 100 x 66.7 picture in a
                                ' 100 x 100 field at (10, 20) starts at (10, 36.7), which the
                                ' Rectangle constructor rounds to (10, 37).
                                Dim rectOdgovarajaten As Rectangle = New Rectangle(rectField.Left + (rectField.Width - fWidth) / 2, rectField.Top + (rectField.Height - fHeight) / 2, fWidth, fHeight)
                                e.Graphics.DrawImage(imgToPAint, rectOdgovarajaten)
                            End Using
                        End If
                    ' A free picture stretches its stored background image over the whole field,
                    ' after the optional background fill.
                    Case ControlTypes.FreePictureBox
                        Dim rectField As Rectangle
                        rectField = New Rectangle(CType(drElement("Left"), Integer) / FaktorNaZgolemuvanje, _
                             CType(drElement("Top"), Integer) / FaktorNaZgolemuvanje, _
                             CType(drElement("Width"), Integer) / FaktorNaZgolemuvanje, _
                             CType(drElement("Height"), Integer) / FaktorNaZgolemuvanje)
                        Dim BackColor As Integer
                        BackColor = drElement("BackColor")
                        If Not BackColor = transparent Then
                            FrontColor = Color.FromArgb(BackColor)
                            Using gbr As New Drawing2D.LinearGradientBrush(New Rectangle(50, 50, 10, 10), FrontColor, FrontColor, 25.0F)
                                e.Graphics.FillRectangle(gbr, rectField)
                            End Using
                        End If
                        If Not drElement("BackgroundImage") Is Nothing AndAlso Not IsDBNull(drElement("BackgroundImage")) Then
                            Using imgBackground As Image = fnImageFromBytes(drElement("BackgroundImage"))
                                e.Graphics.DrawImage(imgBackground, rectField)
                            End Using
                        End If

                    Case Else

                End Select
            Next
            ' With TotalPages 2, page 1 sets PageToPrint to 2 and asks for one more page; page 2
            ' sets it to 3 and ends the job.
            PageToPrint += 1
            e.HasMorePages = PageToPrint <= TotalPages
            Exit Sub

        Catch ex As Exception
            ' An error in any element stops the whole pass: the message is shown and the page is
            ' cancelled.
            MsgBox("Error in PrintPage." & vbNewLine & ex.Message)
            e.Cancel = True
        End Try

    End Sub
    ''' <summary>
    ''' Flips on each Changed event so that FileSystemWatcher1_Changed acts only on every second
    ''' one.
    ''' </summary>
    Dim ChangedToggle As Boolean

    ''' <summary>
    ''' Rebuilds the design combo from the *.idcard files in the designs folder.
    ''' </summary>
    Public Sub subFillDesignList()
        tscomboDesign.Items.Clear()
        Dim CardDirInfo As System.IO.DirectoryInfo
        Dim File As IO.FileInfo
        'Fill design list
        CardDirInfo = New System.IO.DirectoryInfo(My.Application.Info.DirectoryPath & "\Card designs")
        For Each File In CardDirInfo.GetFiles("*.idcard")
            tscomboDesign.Items.Add(Strings.Left(File.Name, File.Name.Length - 7))
        Next
        ' A design is selected automatically only when there is exactly one; with several, the
        ' user must choose.
        If tscomboDesign.Items.Count = 1 Then tscomboDesign.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Loads the design named in tscomboDesign by deserializing a DataTable from its .idcard file,
    ''' then reapplies the printer settings and redraws the preview.
    ''' </summary>
    Private Sub subOpenProject()
        Try
            ' The field is cleared first, so a failed load leaves no stale design for the preview
            ' and print handlers.
            dtDesign = Nothing
            Using strm As New System.IO.FileStream(My.Application.Info.DirectoryPath & "\Card designs\" & _
                                                   tscomboDesign.Text & ".idcard", _
                                                   System.IO.FileMode.Open, System.IO.FileAccess.Read)
                ' The BinaryFormatter resolves types through DesignBinder. The result is assigned
                ' to the DataTable field, so any other type throws and is caught below.
                Dim binary As New System.Runtime.Serialization.Formatters.Binary.BinaryFormatter With {.Binder = New DesignBinder}
                dtDesign = binary.Deserialize(strm)
                binary = Nothing
            End Using
            subSetPrinterProperties()
            PrintPreviewControl1.InvalidatePreview()
        Catch ex As Exception
            ' With an empty design name a failed load stays silent; other load errors are
            ' reported.
            If tscomboDesign.Text <> "" Then MsgBox("Error in subOpenProject " & vbNewLine & ex.Message)

        End Try

    End Sub
    ''' <summary>
    ''' Applies the loaded design's page settings to PrintDocument1 and sets how many sides
    ''' PrintPage renders.
    ''' </summary>
    Public Sub subSetPrinterProperties()
        Try
            If dtDesign Is Nothing Then Exit Sub
            Dim drDesignInfo As DataRow = dtDesign.Select("Name = 'Design'").FirstOrDefault
            ' Without a 'Design' row, the previous Duplex and Landscape values stay in force.
            If Not drDesignInfo Is Nothing Then
                Duplex = drDesignInfo("Duplex")
                Landscape = drDesignInfo("Lanscape")
            End If
            ' Duplex is read again from the 'Design' row on each call, so a printer that cannot
            ' duplex turns it off only until a duplex-capable printer is chosen. Landscape cards
            ' use Horizontal duplex and portrait cards use Vertical.
            If Duplex Then
                If PrintDocument1.PrinterSettings.CanDuplex Then
                    If Landscape Then
                        PrintDocument1.PrinterSettings.Duplex = Printing.Duplex.Horizontal
                    Else
                        PrintDocument1.PrinterSettings.Duplex = Printing.Duplex.Vertical
                    End If
                Else
                    Duplex = False
                    PrintDocument1.PrinterSettings.Duplex = Printing.Duplex.Simplex
                End If
            Else
                Duplex = False
                PrintDocument1.PrinterSettings.Duplex = Printing.Duplex.Simplex
            End If
            If Duplex Then
                TotalPages = 2
            Else
                TotalPages = 1
            End If
            ' Zero margins and one copy are set, and the card rectangle is drawn from the page
            ' origin.
            PrintDocument1.DefaultPageSettings.Margins = New Margins(0, 0, 0, 0)
            PrintDocument1.PrinterSettings.Copies = 1
            PrintDocument1.DefaultPageSettings.Landscape = Landscape
        Catch ex As Exception
            MsgBox("Error in subSetPrinterProperties " & vbNewLine & ex.Message)
        End Try
    End Sub

End Class
