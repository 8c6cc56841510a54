Imports System.IO
Imports System.Runtime.Serialization.Formatters.Binary

Partial Public Class frmMainID
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Private Function fnOpenProject(ByVal strFullPathFileName As String) As Boolean
        ' Every step of the load runs inside this Try, so any failure returns False with no
        ' message. Because subClearDesign runs before the controls are rebuilt, a failure partway
        ' through leaves the design cleared or only partly rebuilt.
        Try
            'Citanje
            Dim dtD As DataTable = Nothing

            ' The file is opened read-only, and the Using closes it as soon as the table is
            ' deserialized, before any controls are built.
            Using vFs As New FileStream(strFullPathFileName, FileMode.Open, FileAccess.Read)
                ' The formatter resolves the stored types through DesignBinder. The cast on the
                ' next line then requires the stored root object to be a DataTable.
                Dim objBinaryFormatter As New BinaryFormatter With {.Binder = New DesignBinder}
                dtD = DirectCast(objBinaryFormatter.Deserialize(vFs), DataTable)
                objBinaryFormatter = Nothing
            End Using


            'CLEAR
            subClearDesign()


            ' Select returns an array of rows. FirstOrDefault turns "no row named Design" into
            ' Nothing rather than an exception.
            Dim drDesign As DataRow = dtD.Select("Name = 'Design'").FirstOrDefault

            If Not IsNothing(drDesign) Then
                If CBool(drDesign("Lanscape")) Then
                    ' The landscape button handler is called only when the front panel's shape
                    ' disagrees with the saved flag. For example, a saved landscape design opened
                    ' while the panel is 300 wide and 500 high triggers one call; a panel that
                    ' already matches is left alone.
                    If spanelFront.Width < spanelFront.Height Then
                        tsbuttonLandscape_Click(Nothing, Nothing)
                    End If
                Else
                    If spanelFront.Width > spanelFront.Height Then
                        tsbuttonLandscape_Click(Nothing, Nothing)
                    End If
                End If
            End If

            If CBool(drDesign("Duplex")) Then
                ' A duplex design selects the first entry of the sides combo; a single-sided
                ' design selects the second.
                tscomboSides.SelectedIndex = 0
            Else
                tscomboSides.SelectedIndex = 1
            End If


            ' Rows are taken in ascending Zorder, where 0 is the topmost item when saved.
            ' Controls.Add appends each control at the back of the stacking order, so adding
            ' top-first rebuilds the saved stacking. The side's own row has the largest Zorder, so
            ' it comes last and only restyles the panel.
            For Each dR As DataRow In dtD.Select("Name <> '*'", "Zorder ASC")
                Select Case CInt(dR("Tip"))
                    Case ControlTypes.DataLabel
                        ' Position and size are copied from the row as stored, with no scaling.
                        ' AutoSize is off so the stored Width and Height are kept exactly.
                        Dim DataLabel1 As New DataLabel With {.Name = dR("Name").ToString, .AutoSize = False, .BorderStyle = BorderStyle.None, .Left = CInt(dR("Left")), .Top = CInt(dR("Top")), .Width = CInt(dR("Width")), .Height = CInt(dR("Height"))}
                        DataLabel1.DisplayText = dR("DisplayText").ToString
                        DataLabel1.DataItem = dR("DataItem").ToString
                        DataLabel1.Text = dR("Text").ToString
                        ' The font is built from name, size and style in the row. An unknown font
                        ' name is left to the Font constructor's own handling.
                        Using vFont As New Font(dR("FontName").ToString, CSng(dR("FontSize")), CType(dR("FontStyle"), FontStyle))
                            ' A clone is assigned because the Using disposes vFont at End Using.
                            ' The label must keep a font of its own that stays alive.
                            DataLabel1.Font = vFont.Clone
                        End Using
                        DataLabel1.TextAlign = CType(dR("TextAlign"), ContentAlignment)
                        DataLabel1.ForeColor = Color.FromArgb(CInt(dR("FontForeColor")))
                        ' Labels always load with a transparent background, whatever BackColor was
                        ' saved for them, so the panel shows through.
                        DataLabel1.BackColor = Color.Transparent
                        DataLabel1.Expand = CBool(dR("Expand"))
                        DataLabel1.FrontSide = CBool(dR("FrontSide"))

                        ' FrontSide decides which card side receives the control. The same rule is
                        ' repeated for every item type below.
                        If DataLabel1.FrontSide Then
                            spanelFront.Controls.Add(DataLabel1)
                        Else
                            spanelBack.Controls.Add(DataLabel1)
                        End If

                        'Events
                        Dim cmr As New ControlMoveRersize(DataLabel1)
                        ' The same three mouse handlers are attached to every loaded data label.
                        ' Items restored from a file therefore behave like items created in the
                        ' designer.
                        AddHandler DataLabel1.MouseDown, AddressOf DataLabel_MouseDown
                        AddHandler DataLabel1.MouseEnter, AddressOf DataLabel_MouseEnter
                        AddHandler DataLabel1.MouseLeave, AddressOf DataLabel_MouseLeave


                    Case ControlTypes.DateTimeLabel
                        Dim DateTimeLabel1 As New DateTimeLabel With {.Name = dR("Name").ToString, .AutoSize = False, .BorderStyle = BorderStyle.None, .Left = CInt(dR("Left")), .Top = CInt(dR("Top")), .Width = CInt(dR("Width")), .Height = CInt(dR("Height"))}
                        DateTimeLabel1.DisplayText = dR("DisplayText").ToString
                        DateTimeLabel1.DataItem = dR("DataItem").ToString
                        DateTimeLabel1.DateTimeFormat = CInt(dR("DateTimeFormat"))
                        DateTimeLabel1.DateSeparator = dR("DateSeparator").ToString

                        ' DateFormat is stored as three comma-separated parts, for example
                        ' "dd,MM,yyyy". Fewer than three parts makes the index below throw, and
                        ' the whole open then returns False.
                        Dim DateFormat As String() = Split(dR("DateFormat").ToString, ",")
                        DateTimeLabel1.DateFormat1 = DateFormat(0)
                        DateTimeLabel1.DateFormat2 = DateFormat(1)
                        DateTimeLabel1.DateFormat3 = DateFormat(2)

                        ' The three parts are joined with the separator, so "dd,MM,yyyy" with "."
                        ' gives "dd.MM.yyyy". DateTimeFormat 1 appends " HH:mm", 2 puts "HH:mm "
                        ' in front, and any other value leaves the date only.
                        Dim strShort As String = DateFormat(0) & DateTimeLabel1.DateSeparator & DateFormat(1) & DateTimeLabel1.DateSeparator & DateFormat(2)
                        Select Case DateTimeLabel1.DateTimeFormat
                            Case 1
                                strShort &= " HH:mm"
                            Case 2
                                strShort = "HH:mm " & strShort
                        End Select

                        ' The label's text is the current date and time in the built format, so
                        ' the designer shows a live sample rather than stored text.
                        DateTimeLabel1.Text = Format(Now, strShort)

                        Using vFont As New Font(dR("FontName").ToString, CSng(dR("FontSize")), CType(dR("FontStyle"), FontStyle))
                            DateTimeLabel1.Font = vFont.Clone
                        End Using
                        DateTimeLabel1.TextAlign = CType(dR("TextAlign"), ContentAlignment)
                        DateTimeLabel1.ForeColor = Color.FromArgb(CInt(dR("FontForeColor")))
                        DateTimeLabel1.BackColor = Color.Transparent
                        DateTimeLabel1.Expand = CBool(dR("Expand"))
                        DateTimeLabel1.FrontSide = CBool(dR("FrontSide"))

                        If DateTimeLabel1.FrontSide Then
                            spanelFront.Controls.Add(DateTimeLabel1)
                        Else
                            spanelBack.Controls.Add(DateTimeLabel1)
                        End If

                        'Events
                        Dim cmr As New ControlMoveRersize(DateTimeLabel1)
                        AddHandler DateTimeLabel1.MouseDown, AddressOf DateTimeLabel_MouseDown
                        AddHandler DateTimeLabel1.MouseEnter, AddressOf DateTimeLabel_MouseEnter
                        AddHandler DateTimeLabel1.MouseLeave, AddressOf DateTimeLabel_MouseLeave

                    Case ControlTypes.TextLabel
                        Dim TextLabel1 As New TextLabel With {.Name = dR("Name").ToString, .AutoSize = False, .BorderStyle = BorderStyle.None, .Left = CInt(dR("Left")), .Top = CInt(dR("Top")), .Width = CInt(dR("Width")), .Height = CInt(dR("Height"))}
                        TextLabel1.DisplayText = dR("DisplayText").ToString
                        TextLabel1.Text = dR("Text").ToString
                        Using vFont As New Font(dR("FontName").ToString, CSng(dR("FontSize")), CType(dR("FontStyle"), FontStyle))
                            TextLabel1.Font = vFont.Clone
                        End Using
                        TextLabel1.TextAlign = CType(dR("TextAlign"), ContentAlignment)
                        TextLabel1.ForeColor = Color.FromArgb(CInt(dR("FontForeColor")))
                        TextLabel1.BackColor = Color.Transparent
                        TextLabel1.FrontSide = CBool(dR("FrontSide"))

                        If TextLabel1.FrontSide Then
                            spanelFront.Controls.Add(TextLabel1)
                        Else
                            spanelBack.Controls.Add(TextLabel1)
                        End If

                        'Events
                        Dim cmr As New ControlMoveRersize(TextLabel1)
                        AddHandler TextLabel1.MouseDown, AddressOf TextLabel_MouseDown
                        AddHandler TextLabel1.MouseEnter, AddressOf TextLabel_MouseEnter
                        AddHandler TextLabel1.MouseLeave, AddressOf TextLabel_MouseLeave

                    Case ControlTypes.DataPictureBox
                        ' Picture boxes keep a Fixed3D border. subClearSelectedItemBorder restores
                        ' this same style when such a box is deselected.
                        Dim DataPictureBox1 As New DataPictureBox With {.Name = dR("Name").ToString, .BorderStyle = BorderStyle.Fixed3D, .Left = CInt(dR("Left")), .Top = CInt(dR("Top")), .Width = CInt(dR("Width")), .Height = CInt(dR("Height"))}
                        DataPictureBox1.DisplayText = dR("DisplayText").ToString
                        DataPictureBox1.BackgroundImageLayout = ImageLayout.Stretch
                        DataPictureBox1.BackColor = Color.FromArgb(CInt(dR("BackColor")))
                        ' Data picture boxes always show the UserPic resource. No image is read
                        ' from the row for them, matching the save side, which writes images only
                        ' for free picture boxes and card sides.
                        DataPictureBox1.BackgroundImage = My.Resources.UserPic
                        DataPictureBox1.FrontSide = CBool(dR("FrontSide"))

                        If DataPictureBox1.FrontSide Then
                            spanelFront.Controls.Add(DataPictureBox1)
                        Else
                            spanelBack.Controls.Add(DataPictureBox1)
                        End If

                        Dim dpmr As New DataPictureMoveResize(DataPictureBox1)
                        AddHandler DataPictureBox1.MouseDown, AddressOf DataPictureBox_MouseDown
                        AddHandler DataPictureBox1.MouseEnter, AddressOf DataPictureBox_MouseEnter
                        AddHandler DataPictureBox1.MouseLeave, AddressOf DataPictureBox_MouseLeave


                    Case ControlTypes.FreePictureBox
                        Dim FreePictureBox1 As New FreePictureBox
                        FreePictureBox1.Name = dR("Name").ToString
                        FreePictureBox1.BorderStyle = BorderStyle.Fixed3D
                        FreePictureBox1.Left = CInt(dR("Left"))
                        FreePictureBox1.Top = CInt(dR("Top"))
                        FreePictureBox1.Width = CInt(dR("Width"))
                        FreePictureBox1.Height = CInt(dR("Height"))
                        FreePictureBox1.BackgroundImageLayout = ImageLayout.Stretch
                        FreePictureBox1.DisplayText = dR("DisplayText").ToString
                        FreePictureBox1.FrontSide = CBool(dR("FrontSide"))
                        FreePictureBox1.BackColor = Color.FromArgb(CInt(dR("BackColor")))
                        ' A missing image arrives as DBNull in the DataRow, so both checks are
                        ' needed before the cast to Byte().
                        If Not IsNothing(dR("BackgroundImage")) AndAlso Not IsDBNull(dR("BackgroundImage")) Then
                            ' fnImageFromBytes returns Nothing for empty or undecodable data. Such
                            ' a box then simply has no background image.
                            FreePictureBox1.BackgroundImage = fnImageFromBytes(CType(dR("BackgroundImage"), Byte()))
                        End If

                        If FreePictureBox1.FrontSide Then
                            spanelFront.Controls.Add(FreePictureBox1)
                        Else
                            spanelBack.Controls.Add(FreePictureBox1)
                        End If

                        ' Free picture boxes use ControlMoveRersize, while data picture boxes use
                        ' DataPictureMoveResize.
                        Dim fpmr As New ControlMoveRersize(FreePictureBox1)
                        AddHandler FreePictureBox1.MouseDown, AddressOf FreePictureBox_MouseDown
                        AddHandler FreePictureBox1.MouseEnter, AddressOf FreePictureBox_MouseEnter
                        AddHandler FreePictureBox1.MouseLeave, AddressOf FreePictureBox_MouseLeave

                    ' The side's own row creates no control. It only sets the background colour
                    ' and image of the front or back panel chosen by FrontSide.
                    Case ControlTypes.ShapedPanel
                        If CBool(dR("FrontSide")) Then
                            spanelFront.BackColor = System.Drawing.Color.FromArgb(CInt(dR("BackColor")))
                        Else
                            spanelBack.BackColor = System.Drawing.Color.FromArgb(CInt(dR("BackColor")))
                        End If
                        If Not IsNothing(dR("BackgroundImage")) AndAlso Not IsDBNull(dR("BackgroundImage")) Then
                            If CBool(dR("FrontSide")) Then
                                spanelFront.BackgroundImage = fnImageFromBytes(CType(dR("BackgroundImage"), Byte()))
                            Else
                                spanelBack.BackgroundImage = fnImageFromBytes(CType(dR("BackgroundImage"), Byte()))
                            End If
                        End If

                End Select
            Next

            ' The opened path is remembered as the project name and shown after strTitle in the
            ' window caption.
            strProjectName = strFullPathFileName
            Me.Text = strTitle & strProjectName

            ' The property display is cleared after loading, so no earlier selection's values
            ' remain shown.
            subClearItemPropertiesDisplay()
        Catch ex As Exception
            Return False
        End Try

        ' True is reached only when every row was processed without an exception.
        Return True

    End Function
    Private Sub subChangeFont()
        Try
            ' When blnUpdateFont is False the toolbar font settings are ignored and the selected
            ' item is left unchanged.
            If blnUpdateFont Then


                ' The style starts as Regular, and each checked toolbar button ORs in its flag.
                ' Bold plus Italic gives Bold Or Italic.
                Dim newFontStyle As FontStyle = FontStyle.Regular
                If tsButtonBold.Checked Then newFontStyle = newFontStyle Or FontStyle.Bold
                If tsbuttonItalic.Checked Then newFontStyle = newFontStyle Or FontStyle.Italic
                If tsButtonUnderline.Checked Then newFontStyle = newFontStyle Or FontStyle.Underline

                Dim Wi As Integer
                Dim Hi As Integer

                Select Case SelectedControlType
                    Case ControlTypes.DataLabel
                        ' The width is kept, and AutoSize is switched on briefly so the label
                        ' measures the height the new font needs. AutoSize is then turned off
                        ' again and the old width with the new height is applied. For example, a
                        ' 150-wide label that grows to 28 high ends as 150 by 28.
                        Wi = SelectedDataLabel.Width
                        SelectedDataLabel.AutoSize = True
                        ' CSng throws on a size text that is not a number. The empty Catch then
                        ' swallows it, and the label keeps its old font.
                        SelectedDataLabel.Font = New System.Drawing.Font(tscomboboxFontName.Text, CSng(tscomboboxFontSize.Text), newFontStyle)
                        Hi = SelectedDataLabel.Height
                        SelectedDataLabel.AutoSize = False
                        SelectedDataLabel.Width = Wi
                        SelectedDataLabel.Height = Hi
                    Case ControlTypes.DateTimeLabel
                        Wi = SelectedDateTimeLabel.Width
                        SelectedDateTimeLabel.AutoSize = True
                        SelectedDateTimeLabel.Font = New System.Drawing.Font(tscomboboxFontName.Text, CSng(tscomboboxFontSize.Text), newFontStyle)
                        Hi = SelectedDateTimeLabel.Height
                        SelectedDateTimeLabel.AutoSize = False
                        SelectedDateTimeLabel.Width = Wi
                        SelectedDateTimeLabel.Height = Hi
                    Case ControlTypes.TextLabel
                        Wi = SelectedTextLabel.Width
                        SelectedTextLabel.AutoSize = True
                        SelectedTextLabel.Font = New System.Drawing.Font(tscomboboxFontName.Text, CSng(tscomboboxFontSize.Text), newFontStyle)
                        Hi = SelectedTextLabel.Height
                        SelectedTextLabel.AutoSize = False
                        SelectedTextLabel.Width = Wi
                        SelectedTextLabel.Height = Hi
                End Select
            End If
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Each branch puts back the unselected look for the current selection type. Labels get no
    ''' border, picture boxes get the Fixed3D border they load with, and a card side gets a white
    ''' border colour.
    ''' </summary>
    Private Sub subClearSelectedItemBorder()
        Select Case SelectedControlType
            Case ControlTypes.DataLabel
                SelectedDataLabel.BorderStyle = BorderStyle.None
            Case ControlTypes.DateTimeLabel
                SelectedDateTimeLabel.BorderStyle = BorderStyle.None
            Case ControlTypes.TextLabel
                SelectedTextLabel.BorderStyle = BorderStyle.None
            Case ControlTypes.DataPictureBox
                SelectedDataPictureBox.BorderStyle = BorderStyle.Fixed3D
            Case ControlTypes.FreePictureBox
                SelectedFreePictureBox.BorderStyle = BorderStyle.Fixed3D
            Case ControlTypes.ShapedPanel
                SelectedsPanel.BorderColor = Color.White
        End Select
    End Sub

    ''' <summary>
    ''' Images are always encoded as JPEG, so any transparency is lost and each save re-compresses
    ''' the picture. Nothing is returned if encoding fails.
    ''' </summary>
    Friend Function fnImageToBytes(ByVal img As System.Drawing.Image) As Byte()
        Try
            Using ms As New IO.MemoryStream
                ' The image is written to an in-memory stream, and ToArray copies out the encoded
                ' bytes before the stream is disposed.
                img.Save(ms, Drawing.Imaging.ImageFormat.Jpeg)
                Return ms.ToArray()
            End Using
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    Private Sub PrintPreviewToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles PrintPreviewToolStripMenuItem.Click
        ' The menu entry reuses the toolbar preview handler, so both paths show the same preview.
        tsbuttonPrintPreview_Click(Nothing, Nothing)
    End Sub
    Friend Function fnImageFromBytes(ByVal imgData As Byte()) As Image
        Try
            ' Nothing and a zero-length array both yield Nothing, so callers only need to test the
            ' result.
            If IsNothing(imgData) OrElse imgData.Length = 0 Then
                Return Nothing
            Else
                ' The MemoryStream is deliberately left open. An Image made by Image.FromStream
                ' needs its stream to stay readable for as long as the image is used.
                Dim ms As New MemoryStream(imgData)
                Dim img As System.Drawing.Image = Image.FromStream(ms)
                Return img
            End If
        Catch ex As Exception
            Return Nothing
        End Try

    End Function

    Private Sub spanelFront_Paint(sender As System.Object, e As System.Windows.Forms.PaintEventArgs) Handles spanelFront.Paint

    End Sub

    Private Sub PrintDocument1_PrintPage(sender As System.Object, e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        Try
            ' Only a real printer gets the point-based page unit and scaling. The preview
            ' controller keeps its default units.
            If Not PrintDocument1.PrintController.IsPreview Then
                ' On the printer the page is drawn in points scaled to 1/100 inch, where libgdiplus places and sizes text right.
                e.Graphics.PageUnit = GraphicsUnit.Point
                ' With PageUnit set to points, scaling by 0.72 makes one drawing unit equal 0.72
                ' point. So 100 units equal 72 points, which is one inch.
                e.Graphics.ScaleTransform(0.72F, 0.72F)
            End If
            Dim filter As String

            ' PageToPrint 1 prints the front side's rows, and any later page prints the back
            ' side's rows. The '*' name filter is applied as in fnOpenProject.
            If PageToPrint = 1 Then
                filter = "Name <> '*' AND FrontSide = TRUE"
            Else
                filter = "Name <> '*' AND FrontSide = FALSE"
            End If

            Dim BrushColor As Color
            Dim FontForeColor As Color
            Dim CardRect As Rectangle
            ' The card rectangle uses CardLong as its width in landscape and CardShort in
            ' portrait. Each edge is multiplied by its scale field and rounded to an integer.
            If Landscape Then
                CardRect = New Rectangle(0, 0, CInt(CardLong * ScreenX_ppmm), CInt(CardShort * ScreenY_ppmm))
            Else
                CardRect = New Rectangle(0, 0, CInt(CardShort * ScreenX_ppmm), CInt(CardLong * ScreenY_ppmm))
            End If

            Dim RectAngle As Rectangle
            Dim strText As String

            ' Rows are drawn in descending Zorder. The side's own row (largest Zorder) paints the
            ' card background first, and each item is drawn over the ones below it, ending with
            ' the topmost.
            For Each dR As DataRow In dtDesign.Select(filter, "Zorder DESC")
                Select Case CInt(dR("Tip"))
                    Case ControlTypes.ShapedPanel
                        Dim BackColor As Integer = CInt(dR("BackColor"))
                        ' Transparent and white backgrounds are not filled, so such a side prints
                        ' only its image and items.
                        If BackColor <> transparent AndAlso BackColor <> white Then
                            BrushColor = Color.FromArgb(CInt(dR("BackColor")))
                            ' Both gradient colours are the same, so the brush fills with one
                            ' solid colour. The small brush rectangle therefore has no visible
                            ' effect.
                            Using brush As Brush = New Drawing2D.LinearGradientBrush(New Rectangle(50, 50, 10, 10), BrushColor, BrushColor, 25)
                                e.Graphics.FillRectangle(brush, CardRect)
                            End Using
                        End If

                        If Not IsNothing(dR("BackgroundImage")) AndAlso Not IsDBNull(dR("BackgroundImage")) Then
                            ' The side's background image is stretched over the whole card
                            ' rectangle.
                            e.Graphics.DrawImage(fnImageFromBytes(CType(dR("BackgroundImage"), Byte())), CardRect)
                        End If
                    Case ControlTypes.DataLabel, ControlTypes.TextLabel
                        FontForeColor = Color.FromArgb(CInt(dR("FontForeColor")))
                        ' Stored designer coordinates are divided by FaktorNaZgolemuvanje before
                        ' drawing. With a factor of 2, Left 200 and Width 120 print at 100 and 60.
                        ' CInt rounds each result.
                        RectAngle = New Rectangle(CInt(CInt(dR("Left")) / FaktorNaZgolemuvanje), CInt(CInt(dR("Top")) / FaktorNaZgolemuvanje), CInt(CInt(dR("Width")) / FaktorNaZgolemuvanje), CInt(CInt(dR("Height")) / FaktorNaZgolemuvanje))
                        strText = dR("Text").ToString
                        Dim vFormat As StringFormat = New StringFormat
                        ' Only the horizontal part of the label's alignment is carried over. Top,
                        ' middle and bottom variants all map the same way, and vertical placement
                        ' is always centred by the next setting.
                        Select Case CType(dR("TextAlign"), ContentAlignment)
                            Case ContentAlignment.BottomLeft, ContentAlignment.MiddleLeft, ContentAlignment.TopLeft
                                vFormat.Alignment = StringAlignment.Near
                            Case ContentAlignment.BottomCenter, ContentAlignment.MiddleCenter, ContentAlignment.TopCenter
                                vFormat.Alignment = StringAlignment.Center
                            Case ContentAlignment.BottomRight, ContentAlignment.MiddleRight, ContentAlignment.TopRight
                                vFormat.Alignment = StringAlignment.Far
                        End Select
                        vFormat.LineAlignment = StringAlignment.Center
                        ' Word trimming cuts text that does not fit at a word boundary inside the
                        ' rectangle.
                        vFormat.Trimming = StringTrimming.Word
                        Using brush As Brush = New Drawing2D.LinearGradientBrush(New Rectangle(50, 50, 5, 5), FontForeColor, FontForeColor, 25)
                            ' The stored point size is divided by the factor and multiplied by
                            ' 100/72 to give World units in hundredths of an inch. A 12-point font
                            ' with factor 1 becomes 16.67 units, which is 12/72 inch.
                            Using font As Font = New Font(dR("FontName").ToString, CSng(CSng(dR("FontSize")) / FaktorNaZgolemuvanje * 100 / 72), CType(dR("FontStyle"), FontStyle), GraphicsUnit.World)
                                e.Graphics.DrawString(strText, font, brush, RectAngle, vFormat)
                            End Using
                        End Using
                    Case ControlTypes.DateTimeLabel
                        strText = ""
                        ' The date text is rebuilt exactly as in fnOpenProject: three comma parts,
                        ' joined by the separator, with HH:mm after it for format 1 or before it
                        ' for format 2.
                        Dim vDateFormat As Integer = CInt(dR("DateTimeFormat"))
                        Dim DateSeparator As String = dR("DateSeparator").ToString
                        Dim DateFormat As String() = Split(dR("DateFormat").ToString, ",")
                        Dim strFormat As String = DateFormat(0) & DateSeparator & DateFormat(1) & DateSeparator & DateFormat(2)
                        Select Case vDateFormat
                            Case 1
                                strFormat &= " HH:mm"
                            Case 2
                                strFormat = "HH:mm " & strFormat
                        End Select
                        ' The current time is printed, so each printout carries the moment it was
                        ' drawn rather than a saved value.
                        strText = Format(Now, strFormat)

                        FontForeColor = Color.FromArgb(CInt(dR("FontForeColor")))
                        RectAngle = New Rectangle(CInt(CInt(dR("Left")) / FaktorNaZgolemuvanje), CInt(CInt(dR("Top")) / FaktorNaZgolemuvanje), CInt(CInt(dR("Width")) / FaktorNaZgolemuvanje), CInt(CInt(dR("Height")) / FaktorNaZgolemuvanje))
                        ' Trimming is set in the initializer here, but otherwise this matches the
                        ' text labels: the horizontal alignment is mapped and the text is centred
                        ' vertically.
                        Dim vFormat As StringFormat = New StringFormat With {.Trimming = StringTrimming.Word}
                        Select Case CType(dR("TextAlign"), ContentAlignment)
                            Case ContentAlignment.BottomLeft, ContentAlignment.MiddleLeft, ContentAlignment.TopLeft
                                vFormat.Alignment = StringAlignment.Near
                            Case ContentAlignment.BottomCenter, ContentAlignment.MiddleCenter, ContentAlignment.TopCenter
                                vFormat.Alignment = StringAlignment.Center
                            Case ContentAlignment.BottomRight, ContentAlignment.MiddleRight, ContentAlignment.TopRight
                                vFormat.Alignment = StringAlignment.Far
                        End Select
                        vFormat.LineAlignment = StringAlignment.Center
                        Using brush As Brush = New Drawing2D.LinearGradientBrush(New Rectangle(50, 50, 5, 5), FontForeColor, FontForeColor, 25)
                            Using font As Font = New Font(dR("FontName").ToString, CSng(CSng(dR("FontSize")) / FaktorNaZgolemuvanje * 100 / 72), CType(dR("FontStyle"), FontStyle), GraphicsUnit.World)
                                e.Graphics.DrawString(strText, font, brush, RectAngle, vFormat)
                            End Using
                        End Using
                    Case ControlTypes.DataPictureBox
                        ' The picture rectangle is scaled by the same factor as the labels.
                        RectAngle = New Rectangle(CInt(CInt(dR("Left")) / FaktorNaZgolemuvanje), CInt(CInt(dR("Top")) / FaktorNaZgolemuvanje), CInt(CInt(dR("Width")) / FaktorNaZgolemuvanje), CInt(CInt(dR("Height")) / FaktorNaZgolemuvanje))

                        Dim backColor As Integer = CInt(dR("BackColor"))
                        If backColor <> transparent AndAlso backColor <> white Then
                            BrushColor = Color.FromArgb(CInt(dR("BackColor")))
                            Using brush As Brush = New Drawing2D.LinearGradientBrush(New Rectangle(50, 50, 10, 10), BrushColor, BrushColor, 25)
                                e.Graphics.FillRectangle(brush, RectAngle)
                            End Using
                        End If

                        ' Data picture boxes always print the UserPic resource, drawn over the
                        ' optional fill.
                        e.Graphics.DrawImage(My.Resources.UserPic, RectAngle)

                    Case ControlTypes.FreePictureBox
                        RectAngle = New Rectangle(CInt(CInt(dR("Left")) / FaktorNaZgolemuvanje), CInt(CInt(dR("Top")) / FaktorNaZgolemuvanje), CInt(CInt(dR("Width")) / FaktorNaZgolemuvanje), CInt(CInt(dR("Height")) / FaktorNaZgolemuvanje))

                        Dim backColor As Integer = CInt(dR("BackColor"))
                        ' Unlike the card side and data pictures, only transparency skips the fill
                        ' here, so a white free picture box is painted white.
                        If backColor <> transparent Then
                            BrushColor = Color.FromArgb(backColor)
                            Using brush As Brush = New Drawing2D.LinearGradientBrush(New Rectangle(50, 50, 10, 10), BrushColor, BrushColor, 25)
                                e.Graphics.FillRectangle(brush, RectAngle)
                            End Using
                        End If

                        If Not IsNothing(dR("BackgroundImage")) AndAlso Not IsDBNull(dR("BackgroundImage")) Then
                            ' The stored bytes are decoded and stretched into the box's rectangle.
                            e.Graphics.DrawImage(fnImageFromBytes(CType(dR("BackgroundImage"), Byte())), RectAngle)
                        End If
                End Select
            Next

            ' The page counter advances after each page. With TotalPages 2, the front prints and
            ' moves the counter to 2 with more pages, then the back prints and moves it to 3 with
            ' none left.
            PageToPrint += 1
            e.HasMorePages = (PageToPrint <= TotalPages)

        Catch ex As Exception
            ' Any drawing error is shown in a message box, and the whole print job is cancelled
            ' instead of continuing with later pages.
            MsgBox("Error in PrintPage." & vbCrLf & ex.Message)
            e.Cancel = True
        End Try
    End Sub

    Private Sub PrintDocument1_BeginPrint(sender As System.Object, e As System.Drawing.Printing.PrintEventArgs) Handles PrintDocument1.BeginPrint
        ' The counter is reset at the start of every print or preview run. Without this, a second
        ' run would start past the front page.
        PageToPrint = 1
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Designer components are disposed only during an explicit Dispose and only if any
            ' were created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The base form is always disposed in Finally, even if disposing the components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
