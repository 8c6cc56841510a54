' Lets the user select items on the front and back card panels, shows the selected item's settings
' in the toolstrips, and writes toolstrip edits back to that item. Each item's MouseDown handler
' stores the item's kind in SelectedControlType and the item itself in a matching Selected* field.
' The toolstrip, keyboard and hover-border handlers read that pair to decide what to act on.
' blnUpdateFont is False while a MouseDown handler fills the toolstrips, so the change events
' raised by that filling do not write back. Saving builds a DataTable with a header row plus a row
' per panel item, serializes it with BinaryFormatter and writes the bytes to a file.
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging




Partial Public Class frmMainID
    Inherits System.Windows.Forms.Form

#Region "Variables"

#End Region

#Region "date control dropdown lists"


    ''' <summary>
    ''' Shared by all four date combos. Joins the three date parts with the separator, then adds a
    ''' time part depending on the time-format index. Example: parts "dd", "MM", "yyyy", separator
    ''' "/" and index 1 give "dd/MM/yyyy HH:mm". Index 2 gives "HH:mm dd/MM/yyyy". Any other index,
    ''' including 0 or -1, leaves the date only.
    ''' </summary>
    Private Sub tscomboDateTimeFormat_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles tscomboDateTimeFormat.SelectedIndexChanged, tscomboDate3.SelectedIndexChanged, tscomboDate2.SelectedIndexChanged, tscomboDate1.SelectedIndexChanged

        ' DateTimeLabel_MouseDown sets the combos one at a time. Without this guard, setting Date1
        ' would rebuild the label from the new Date1 and the previous item's Date2 and Date3.
        If blnUpdateFont = False Then Exit Sub

        ' Only date-time labels have these settings, so a change made while any other kind is
        ' selected has no effect.
        If SelectedControlType = ControlTypes.DateTimeLabel Then

            ' The same separator is used between part 1 and 2 and between part 2 and 3.
            Dim strDateFormat As String = tscomboDate1.Text & tstextDateSeparator.Text & tscomboDate2.Text & tstextDateSeparator.Text & tscomboDate3.Text


            Select Case tscomboDateTimeFormat.SelectedIndex
                Case 1
                    strDateFormat = strDateFormat & " HH:mm"
                Case 2
                    strDateFormat = "HH:mm " & strDateFormat

            End Select

            ' The label text is only a preview, made by applying the built VB Format string to the
            ' current time. The parts below are what the label keeps.
            SelectedDateTimeLabel.Text = Format(Now, strDateFormat)
            SelectedDateTimeLabel.DateFormat1 = tscomboDate1.Text
            SelectedDateTimeLabel.DateFormat2 = tscomboDate2.Text
            SelectedDateTimeLabel.DateFormat3 = tscomboDate3.Text
            ' Stores the index rather than the final string, so the format can be rebuilt from its
            ' parts when the label is selected again.
            SelectedDateTimeLabel.DateTimeFormat = tscomboDateTimeFormat.SelectedIndex
            SelectedDateTimeLabel.DateSeparator = tstextDateSeparator.Text

        End If

    End Sub

    ''' <summary>
    ''' Mirrors the separator into its display label, then reruns the date handler. Passing Nothing
    ''' is possible because that handler never reads its arguments.
    ''' </summary>
    Private Sub tstextDateSeparator_TextChanged(sender As Object, e As System.EventArgs) Handles tstextDateSeparator.TextChanged

        If blnUpdateFont = False Then Exit Sub

        tslabeltDateSeparator.Text = tstextDateSeparator.Text
        ' Without this call, typing a new separator would not update the label's preview or its
        ' stored DateSeparator.
        tscomboDateTimeFormat_SelectedIndexChanged(Nothing, Nothing)

    End Sub

#End Region

#Region "Image & color edit toolstrip items"

    ''' <summary>
    ''' Replaces the background image of the selected free picture box or card panel. For any other
    ''' selection the chosen file is ignored. If the file cannot be read as an image, the exception
    ''' is swallowed and the item keeps its current image.
    ''' </summary>
    Private Sub tsbuttonLoadPic_Click(sender As System.Object, e As System.EventArgs) Handles tsbuttonLoadPic.Click


        Try

            If dialogOpenPicture.ShowDialog <> DialogResult.OK Then Exit Sub

            Select Case SelectedControlType
                Case ControlTypes.FreePictureBox
                    ' The old image is held until the new one is assigned, then disposed, so the
                    ' control is never left pointing at a disposed image. If loading throws, the
                    ' old image is neither replaced nor disposed.
                    Dim imgOld As Image = SelectedFreePictureBox.BackgroundImage
                    SelectedFreePictureBox.BackgroundImage = fnLoadImageCopy(dialogOpenPicture.FileName)
                    If imgOld IsNot Nothing Then imgOld.Dispose()
                Case ControlTypes.LandscapePanel
                    Dim imgOld As Image = SelectedsPanel.BackgroundImage
                    SelectedsPanel.BackgroundImage = fnLoadImageCopy(dialogOpenPicture.FileName)
                    If imgOld IsNot Nothing Then imgOld.Dispose()
            End Select


        Catch

        End Try


    End Sub

    ''' <summary>
    ''' Image.FromFile keeps the source file locked for as long as the image exists. Copying it into
    ''' a new Bitmap and disposing the original inside Using releases the file straight away, so the
    ''' user can move or overwrite it while the design is open.
    ''' </summary>
    Private Function fnLoadImageCopy(strFile As String) As Image
        Using imgFile As Image = Image.FromFile(strFile)
            Return New Bitmap(imgFile)
        End Using
    End Function

    ''' <summary>
    ''' Asks for confirmation, naming the item by its displayed name, then removes the image. Only
    ''' free picture boxes and card panels are affected.
    ''' </summary>
    Private Sub tsbuttonRemoveImage_Click(sender As System.Object, e As System.EventArgs) Handles tsbuttonRemoveImage.Click

        Try
            If MsgBox("Remove image from " & tsLabelControlName.Text & "?", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Sub

            Select Case SelectedControlType
                Case ControlTypes.FreePictureBox
                    SelectedFreePictureBox.BackgroundImage = Nothing
                Case ControlTypes.LandscapePanel
                    SelectedsPanel.BackgroundImage = Nothing
            End Select


        Catch

        End Try


    End Sub

    ''' <summary>
    ''' Uses the same color dialog as the font color button. There is no Try here, and other
    ''' selected kinds ignore the chosen color.
    ''' </summary>
    Private Sub tsbuttonBackgroundColor_Click(sender As System.Object, e As System.EventArgs) Handles tsbuttonBackgroundColor.Click

        If dialogFontColor.ShowDialog <> DialogResult.OK Then Exit Sub

        Select Case SelectedControlType
            Case ControlTypes.FreePictureBox
                SelectedFreePictureBox.BackColor = dialogFontColor.Color
            Case ControlTypes.LandscapePanel
                SelectedsPanel.BackColor = dialogFontColor.Color
        End Select


    End Sub

    ''' <summary>
    ''' The two kinds reset differently. A free picture box becomes Transparent so the card shows
    ''' through. A card panel returns to White, the same color subClearDesign gives a new design.
    ''' </summary>
    Private Sub tsbuttonRemoveBackgroundColor_Click(sender As System.Object, e As System.EventArgs) Handles tsbuttonRemoveBackgroundColor.Click


        Try
            If MsgBox("Remove Background color from " & tsLabelControlName.Text & "?", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Sub

            Select Case SelectedControlType
                Case ControlTypes.FreePictureBox
                    SelectedFreePictureBox.BackColor = Color.Transparent
                Case ControlTypes.LandscapePanel
                    SelectedsPanel.BackColor = Color.White
            End Select

        Catch

        End Try


    End Sub

#End Region

#Region "Update Item Properties/Selected controls & layout"


    ''' <summary>
    ''' The selection belongs to the tab being left, so the properties display is cleared on every
    ''' tab switch.
    ''' </summary>
    Private Sub tabControlCard_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles tabControlCard.SelectedIndexChanged

        'clear the item properties 
        subClearItemPropertiesDisplay()

    End Sub

    ''' <summary>
    ''' Shared by both tab pages. A click on the page outside the card panel deselects the item and
    ''' blanks the toolstrips.
    ''' </summary>
    Private Sub tabFront_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles tabFront.MouseDown, tabBack.MouseDown

        ' clear selected control
        subClearSelectedItemBorder()
        'clear the item properties 
        subClearItemPropertiesDisplay()

    End Sub

#End Region

#Region "Keyboard Input"

    ''' <summary>
    ''' Delete and F1 go to their button and menu handlers. Arrow keys nudge the selected item by
    ''' one pixel.
    ''' </summary>
    Private Sub frmMain_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        ' Debug.Print is compiled only into debug builds, so this trace is absent from release
        ' builds.
        Debug.Print(Now.TimeOfDay.ToString & " Keypress " & CStr(e.KeyCode))

        Try

            ' press delete
            If e.KeyCode = Keys.Delete Then

                ' Nothing is passed because the delete handler is called directly, not raised by a
                ' click.
                tsbuttonDeleteItem_Click(Nothing, Nothing)

            ElseIf e.KeyCode = Keys.F1 Then

                ViewHelpToolStripMenuItem_Click(Nothing, Nothing)

            Else

                ' Only labels and picture boxes can be nudged. With a card panel or nothing
                ' selected, the Case Else exits before e.Handled is set.
                Dim c As Control 'selected control

                Select Case SelectedControlType
                    Case ControlTypes.DataLabel
                        c = Me.SelectedDataLabel
                    Case ControlTypes.DateTimeLabel
                        c = Me.SelectedDateTimeLabel
                    Case ControlTypes.TextLabel
                        c = Me.SelectedTextLabel
                    Case ControlTypes.DataPictureBox
                        c = Me.SelectedDataPictureBox
                    Case ControlTypes.FreePictureBox
                        c = Me.SelectedFreePictureBox
                    Case Else
                        Exit Sub
                End Select

                ' Movement is limited to the front panel's bounds. Example: with a panel height of
                ' 200, an item at Top 150 with Height 50 gives 150 + 50 = 200, which is not less
                ' than 200, so Down does nothing. An item at Top 0 ignores Up.
                Select Case e.KeyCode
                    Case Keys.Up
                        ' up pressed move up item 1 pixel
                        If c.Top > 0 Then c.Top -= 1
                    Case Keys.Down
                        'down pressed move down 1 pixel
                        If (c.Top + c.Height) < Me.spanelFront.Height Then c.Top += 1
                    Case Keys.Left
                        ' left pressed move left 1 pixel
                        If c.Left > 0 Then c.Left -= 1
                    Case Keys.Right
                        ' right pressed move right 1 pixel
                        If (c.Left + c.Width) < Me.spanelFront.Width Then c.Left += 1
                End Select

            End If

            ' Reached for Delete, F1, and any key at all while a movable item is selected,
            ' including keys that are not arrows.
            e.Handled = True

        Catch
        End Try



    End Sub

#End Region

#Region "Item or items mouse hover events"

#Region "item Mouse down events"

    ' data text labels mouse down event, used for assigning basic properties to controls
    Private Sub DataLabel_MouseDown(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' Any failure, such as a sender of another type leaving strControl as Nothing, ends the
        ' handler quietly with the selection only partly updated.
        Try

            Dim strControl As DataLabel = TryCast(sender, DataLabel)

            ' clear all borders unless mouse down on same control type of corresponding control index
            If SelectedControlType <> ControlTypes.DataLabel OrElse SelectedDataLabel.Equals(strControl) = False Then subClearSelectedItemBorder()

            ' The toolstrip, keyboard and MouseLeave handlers all read this pair to find the item
            ' to edit.
            SelectedControlType = ControlTypes.DataLabel
            SelectedDataLabel = strControl

            ' Keeps the font and text toolstrip change handlers from writing back while they are
            ' filled from this label. It is set back to True only at the end.
            blnUpdateFont = False

            ' Data labels get the font, control and basic strips. The image and date strips do not
            ' apply to them.
            toolstripFont.Enabled = True
            toolstripControl.Enabled = True
            toolstripImage.Enabled = False
            ToolStripBasic.Enabled = True
            toolstripDateFormat.Enabled = False

            tscomboboxFontName.Text = strControl.Font.Name
            tscomboboxFontSize.Text = strControl.Font.Size.ToString
            tsButtonBold.Checked = strControl.Font.Bold
            tsbuttonItalic.Checked = strControl.Font.Italic
            tsButtonUnderline.Checked = strControl.Font.Underline

            ' Only the three Top alignments map to buttons. Any other alignment leaves all three
            ' buttons unchecked.
            tsButtonAlignLeft.Checked = strControl.TextAlign = ContentAlignment.TopLeft
            tsbuttonAlignCenter.Checked = strControl.TextAlign = ContentAlignment.TopCenter
            tsbuttonAlignRight.Checked = strControl.TextAlign = ContentAlignment.TopRight

            ' The button's ForeColor serves as a color swatch for the label's current text color.
            tsButtonFontColor.ForeColor = strControl.ForeColor


            tstextLabelText.Text = strControl.Text
            ' This name is also what the remove-image and remove-color prompts show.
            tsLabelControlName.Text = strControl.DisplayText

            blnUpdateFont = True

        Catch
        End Try

    End Sub
    ' text labels mouse down event, used for assigning basic properties to controls
    Private Sub TextLabel_MouseDown(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' Same steps as DataLabel_MouseDown, applied to a free text label.
        Try

            Dim strControl As TextLabel = TryCast(sender, TextLabel)

            ' clear all borders unless mouse down on same control type of corresponding control index
            If SelectedControlType <> ControlTypes.TextLabel OrElse SelectedTextLabel.Equals(strControl) = False Then subClearSelectedItemBorder()

            ' Set after the border check above, which compares against the previously selected
            ' kind and item.
            SelectedControlType = ControlTypes.TextLabel
            SelectedTextLabel = strControl

            ' Suppresses write-back while the toolstrips below are filled. It is restored at the
            ' end.
            blnUpdateFont = False

            toolstripFont.Enabled = True
            toolstripControl.Enabled = True
            toolstripImage.Enabled = False
            ToolStripBasic.Enabled = True
            toolstripDateFormat.Enabled = False

            tscomboboxFontName.Text = strControl.Font.Name
            tscomboboxFontSize.Text = strControl.Font.Size.ToString
            tsButtonBold.Checked = strControl.Font.Bold
            tsbuttonItalic.Checked = strControl.Font.Italic
            tsButtonUnderline.Checked = strControl.Font.Underline

            tsButtonAlignLeft.Checked = strControl.TextAlign = ContentAlignment.TopLeft
            tsbuttonAlignCenter.Checked = strControl.TextAlign = ContentAlignment.TopCenter
            tsbuttonAlignRight.Checked = strControl.TextAlign = ContentAlignment.TopRight

            tsButtonFontColor.ForeColor = strControl.ForeColor


            tstextLabelText.Text = strControl.Text
            tsLabelControlName.Text = strControl.DisplayText

            blnUpdateFont = True

        Catch
        End Try

    End Sub

    ' Date time text labels mouse down event, used for assigning basic properties to controls
    Private Sub DateTimeLabel_MouseDown(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' Like the other label handlers, but it also enables the date strip and loads the label's
        ' stored date parts into it.
        Try

            Dim strControl As DateTimeLabel = TryCast(sender, DateTimeLabel)

            ' clear all borders unless mouse down on same control type of corresponding control index
            If SelectedControlType <> ControlTypes.DateTimeLabel OrElse SelectedDateTimeLabel.Equals(strControl) = False Then subClearSelectedItemBorder()

            SelectedControlType = ControlTypes.DateTimeLabel
            SelectedDateTimeLabel = strControl

            blnUpdateFont = False

            toolstripFont.Enabled = True
            toolstripControl.Enabled = True
            toolstripImage.Enabled = False
            ToolStripBasic.Enabled = True
            ' Date-time labels are the only kind for which the date-format strip is enabled.
            toolstripDateFormat.Enabled = True

            tscomboboxFontName.Text = strControl.Font.Name
            tscomboboxFontSize.Text = strControl.Font.Size.ToString
            tsButtonBold.Checked = strControl.Font.Bold
            tsbuttonItalic.Checked = strControl.Font.Italic
            tsButtonUnderline.Checked = strControl.Font.Underline

            tsButtonAlignLeft.Checked = strControl.TextAlign = ContentAlignment.TopLeft
            tsbuttonAlignCenter.Checked = strControl.TextAlign = ContentAlignment.TopCenter
            tsbuttonAlignRight.Checked = strControl.TextAlign = ContentAlignment.TopRight

            tsButtonFontColor.ForeColor = strControl.ForeColor


            tstextLabelText.Text = strControl.Text
            tsLabelControlName.Text = strControl.DisplayText

            ' time format
            tscomboDateTimeFormat.SelectedIndex = strControl.DateTimeFormat

            ' dates
            tscomboDate1.Text = strControl.DateFormat1
            ' blnUpdateFont is still False here, so each combo change exits early instead of
            ' rebuilding the label from half-loaded values.
            tscomboDate2.Text = strControl.DateFormat2
            tscomboDate3.Text = strControl.DateFormat3
            ' The separator's TextChanged handler also exits early at this point, so its display
            ' label is not refreshed by this assignment.
            tstextDateSeparator.Text = strControl.DateSeparator

            ' Every stored setting has now been loaded, so user edits may write back again.
            blnUpdateFont = True

        Catch
        End Try

    End Sub

    ' map data image box mouse down event, used for assigning basic properties to controls
    Private Sub DataPictureBox_MouseDown(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' Picture boxes have no font or date fields to load, so blnUpdateFont is not toggled here.
        Try

            Dim strControl As DataPictureBox = TryCast(sender, DataPictureBox)

            ' clear all borders unless mouse down on same control type of corresponding control index
            If SelectedControlType <> ControlTypes.DataPictureBox OrElse SelectedDataPictureBox.Equals(strControl) = False Then subClearSelectedItemBorder()

            SelectedControlType = ControlTypes.DataPictureBox
            SelectedDataPictureBox = strControl

            ' The image strip is enabled, but the load-image, remove-image and background-color
            ' handlers act only on free picture boxes and card panels, so they do nothing for a
            ' data picture box.
            toolstripFont.Enabled = False
            toolstripControl.Enabled = True
            toolstripImage.Enabled = True
            ToolStripBasic.Enabled = True
            toolstripDateFormat.Enabled = False

            tsLabelControlName.Text = strControl.DisplayText

        Catch
        End Try

    End Sub

    ' free image box mouse down event, used for assigning basic properties to controls
    Private Sub FreePictureBox_MouseDown(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' Same as DataPictureBox_MouseDown, for a picture box with a user-chosen image.
        Try


            Dim strControl As FreePictureBox = TryCast(sender, FreePictureBox)

            ' clear all borders unless mouse down on same control type of corresponding control index
            If SelectedControlType <> ControlTypes.FreePictureBox OrElse SelectedFreePictureBox.Equals(strControl) = False Then subClearSelectedItemBorder()

            SelectedControlType = ControlTypes.FreePictureBox
            SelectedFreePictureBox = strControl

            toolstripFont.Enabled = False
            toolstripControl.Enabled = True
            toolstripImage.Enabled = True
            ToolStripBasic.Enabled = True
            toolstripDateFormat.Enabled = False

            tsLabelControlName.Text = strControl.DisplayText

        Catch
        End Try


    End Sub

    ' landscape (card) panel mouse down event, used for assigning basic properties to controls
    Private Sub spanel_MouseDown(ByVal sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles spanelFront.MouseDown, spanelBack.MouseDown


        ' Shared by the front and back panels. Clicking the card surface itself selects that
        ' panel.
        Try

            Dim strControl As ShapedPanel = TryCast(sender, ShapedPanel)

            ' clear all borders unless mouse down on same control type of corresponding control index
            If SelectedControlType <> ControlTypes.LandscapePanel OrElse SelectedsPanel.Equals(strControl) = False Then subClearSelectedItemBorder()

            SelectedControlType = ControlTypes.LandscapePanel
            SelectedsPanel = strControl

            toolstripFont.Enabled = False
            toolstripControl.Enabled = True
            toolstripImage.Enabled = True
            ' A panel cannot be moved or deleted like an item, so the basic strip is disabled. The
            ' image strip stays on for its background.
            ToolStripBasic.Enabled = False
            toolstripDateFormat.Enabled = False

            ' Marks the selected panel with a black border.
            strControl.BorderColor = Color.Black

            ' The panel's display name comes from its Tag.
            tsLabelControlName.Text = strControl.Tag.ToString


        Catch
        End Try

    End Sub

#End Region

#Region "item Mouse enter & leave events"

    ''' <summary>
    ''' Gives a label a single-line border while the pointer is over it, as hover feedback.
    ''' </summary>
    Private Sub DataLabel_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Debug.Print(Now.TimeOfDay.ToString & " DataLabel_MouseEnter")

        Try
            TryCast(sender, DataLabel).BorderStyle = BorderStyle.FixedSingle
        Catch
        End Try

    End Sub

    ''' <summary>
    ''' Removes the hover border unless this label is the selected one. The kind check is needed
    ''' because SelectedDataLabel keeps its last value after another kind of item becomes selected.
    ''' </summary>
    Private Sub DataLabel_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Debug.Print(Now.TimeOfDay.ToString & " DataLabel_MouseLeave")

        Try
            ' keep the border of the selected control
            If sender.Equals(SelectedDataLabel) = False OrElse SelectedControlType <> ControlTypes.DataLabel Then TryCast(sender, DataLabel).BorderStyle = BorderStyle.None
        Catch
        End Try

    End Sub

    Private Sub DateTimeLabel_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Debug.Print(Now.TimeOfDay.ToString & " DateTimeLabel_MouseEnter")

        Try
            TryCast(sender, DateTimeLabel).BorderStyle = BorderStyle.FixedSingle
        Catch
        End Try

    End Sub

    Private Sub DateTimeLabel_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Debug.Print(Now.TimeOfDay.ToString & " DateTimeLabel_MouseLeave")

        Try
            ' keep the border of the selected control
            If sender.Equals(SelectedDateTimeLabel) = False OrElse SelectedControlType <> ControlTypes.DateTimeLabel Then TryCast(sender, DateTimeLabel).BorderStyle = BorderStyle.None
        Catch
        End Try

    End Sub

    ''' <summary>
    ''' Picture boxes use the same hover border as labels, FixedSingle.
    ''' </summary>
    Private Sub DataPictureBox_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Try
            TryCast(sender, DataPictureBox).BorderStyle = BorderStyle.FixedSingle
        Catch
        End Try

    End Sub

    ''' <summary>
    ''' Picture boxes rest at Fixed3D, whereas labels rest at None, so a picture box stays outlined
    ''' when it is not hovered.
    ''' </summary>
    Private Sub DataPictureBox_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Try
            ' keep the border of the selected control
            If sender.Equals(SelectedDataPictureBox) = False OrElse SelectedControlType <> ControlTypes.DataPictureBox Then TryCast(sender, DataPictureBox).BorderStyle = BorderStyle.Fixed3D
        Catch
        End Try

    End Sub

    ''' <summary>
    ''' Hover border for free text labels.
    ''' </summary>
    Private Sub TextLabel_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Try
            TryCast(sender, TextLabel).BorderStyle = BorderStyle.FixedSingle
        Catch
        End Try

    End Sub

    ''' <summary>
    ''' Same rule as DataLabel_MouseLeave: keep the border only on the selected text label.
    ''' </summary>
    Private Sub TextLabel_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Try
            ' keep the border of the selected control
            If sender.Equals(SelectedTextLabel) = False OrElse SelectedControlType <> ControlTypes.TextLabel Then TryCast(sender, TextLabel).BorderStyle = BorderStyle.None
        Catch
        End Try

    End Sub

    ''' <summary>
    ''' Hover border for free picture boxes.
    ''' </summary>
    Private Sub FreePictureBox_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Try
            TryCast(sender, FreePictureBox).BorderStyle = BorderStyle.FixedSingle
        Catch
        End Try

    End Sub

    ''' <summary>
    ''' Restores the resting Fixed3D border unless this box is the selected free picture box.
    ''' </summary>
    Private Sub FreePictureBox_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Try
            ' keep the border of the selected control
            If sender.Equals(SelectedFreePictureBox) = False OrElse SelectedControlType <> ControlTypes.FreePictureBox Then TryCast(sender, FreePictureBox).BorderStyle = BorderStyle.Fixed3D
        Catch
        End Try

    End Sub

#End Region

#Region "helper functions"

    ''' <summary>
    ''' Resets the editor to a blank design: no project name, the bare title, no items on either
    ''' side, and white panels without images.
    ''' </summary>
    Private Sub subClearDesign()

        ' With no project name, a later save cannot reuse an earlier file path.
        strProjectName = Nothing

        Me.Text = strTitle

        spanelFront.Controls.Clear()
        spanelBack.Controls.Clear()

        spanelFront.BackColor = Color.White
        spanelFront.BackgroundImage = Nothing
        spanelBack.BackColor = Color.White
        spanelBack.BackgroundImage = Nothing


        ' Also sets the selection to NoControl, so keys and toolstrip buttons do nothing until an
        ' item is clicked.
        subClearItemPropertiesDisplay()

        'hide control items
        toolstripControl.Enabled = False
        toolstripFont.Enabled = False
        toolstripImage.Enabled = False
        ToolStripBasic.Enabled = False
        toolstripDateFormat.Enabled = False


    End Sub

    ''' <summary>
    ''' Setting NoControl makes the keyboard, date and color handlers ignore input. Disabling the
    ''' strips stops the user from editing a stale selection.
    ''' </summary>
    Private Sub subClearItemPropertiesDisplay()

        SelectedControlType = ControlTypes.NoControl

        toolstripControl.Enabled = False
        toolstripFont.Enabled = False
        toolstripImage.Enabled = False
        ToolStripBasic.Enabled = False
        toolstripDateFormat.Enabled = False


        tsLabelControlName.Text = Nothing

    End Sub

    ''' <summary>
    ''' Returns True only after the design table has been built, serialized and written. Any failure
    ''' returns False, and the project name and title stay as they were.
    ''' </summary>
    Private Function fnSaveProject(strFullPathFileName As String) As Boolean

        Try
            'update the dt table object 

            If fnSaveDesignToTable() = False Then
                Return False
            End If


            ' Nothing comes back when serialization fails. That case is checked next, before the
            ' file is opened.
            Dim ByteArrayDesign() As Byte = fnSerializeDatatable(dtDesign)

            If ByteArrayDesign Is Nothing Then Return False

            ' FileMode.Create overwrites an existing file. The failure checks above stop it from
            ' being truncated when there is nothing to write.
            Using fsDesign As New System.IO.FileStream(strFullPathFileName, IO.FileMode.Create)
                fsDesign.Write(ByteArrayDesign, 0, ByteArrayDesign.Length)
            End Using

            ' Updated only after the write succeeds, so the title shows the file the design was
            ' actually saved to.
            strProjectName = strFullPathFileName
            Me.Text = strTitle & strProjectName
        Catch
            Return False
        End Try



        Return True
    End Function

#End Region

#End Region

    ''' <summary>
    ''' Rebuilds dtDesign from scratch on each save. Row one is a header named "Design" that holds
    ''' layout-wide settings. Then a row is added for each item on the front panel, followed by each
    ''' item on the back.
    ''' </summary>
    Private Function fnSaveDesignToTable() As Boolean
        Try
            dtDesign = New DataTable

            ' Column names and types are stored in the serialized table, so renaming one,
            ' including "Lanscape", changes the saved file's layout.
            dtDesign.Columns.Add("Name", Type.GetType("System.String"))
            dtDesign.Columns.Add("FrontSide", Type.GetType("System.Boolean"))
            dtDesign.Columns.Add("Left", Type.GetType("System.Int32"))
            dtDesign.Columns.Add("Top", Type.GetType("System.Int32"))
            dtDesign.Columns.Add("Width", Type.GetType("System.Int32"))
            dtDesign.Columns.Add("Height", Type.GetType("System.Int32"))
            dtDesign.Columns.Add("Tip", Type.GetType("System.Int32"))
            dtDesign.Columns.Add("DataItem", Type.GetType("System.String"))
            dtDesign.Columns.Add("Text", Type.GetType("System.String"))
            dtDesign.Columns.Add("FontName", Type.GetType("System.String"))
            dtDesign.Columns.Add("FontSize", Type.GetType("System.Single"))
            dtDesign.Columns.Add("FontStyle", Type.GetType("System.Int32"))
            dtDesign.Columns.Add("BackgroundImage", Type.GetType("System.Byte[]"))
            dtDesign.Columns.Add("TextAlign", Type.GetType("System.Int32"))
            dtDesign.Columns.Add("FontForeColor", Type.GetType("System.Int32"))
            dtDesign.Columns.Add("Zorder", Type.GetType("System.Int32"))
            dtDesign.Columns.Add("DisplayText", Type.GetType("System.String"))
            dtDesign.Columns.Add("Expand", Type.GetType("System.Boolean"))
            dtDesign.Columns.Add("BackColor", Type.GetType("System.Int32"))
            dtDesign.Columns.Add("Version", Type.GetType("System.Int32"))
            dtDesign.Columns.Add("Lanscape", Type.GetType("System.Boolean"))
            dtDesign.Columns.Add("Duplex", Type.GetType("System.Boolean"))
            dtDesign.Columns.Add("DateTimeFormat", Type.GetType("System.Int32"))
            dtDesign.Columns.Add("DateSeparator", Type.GetType("System.String"))
            dtDesign.Columns.Add("DateFormat", Type.GetType("System.String"))

            ' Header fields not set below stay DBNull.
            Dim drowX As DataRow = dtDesign.NewRow
            drowX("Name") = "Design"
            drowX("Version") = 1

            ' Orientation comes from the front panel's shape. For example, a panel 340 wide and
            ' 214 high gives True.
            drowX("Lanscape") = spanelFront.Width > spanelFront.Height

            ' Tip NoControl and Zorder -1 set the header row apart from item rows.
            drowX("Tip") = ControlTypes.NoControl
            ' Duplex is True only when the first entry of the sides combo is selected.
            drowX("Duplex") = tscomboSides.SelectedIndex = 0
            drowX("Zorder") = -1

            dtDesign.Rows.Add(drowX)

            ' Front items are written first, then back. If either fails, False is returned and
            ' dtDesign is left partly filled.
            If fnSavePanelControlsToTable(dtDesign, spanelFront) = False Then Return False
            If fnSavePanelControlsToTable(dtDesign, spanelBack) = False Then Return False


        Catch ex As Exception
            Return False
        End Try

        Return True
    End Function

    ''' <summary>
    ''' Turns a DataTable into bytes with BinaryFormatter and returns Nothing if serialization
    ''' fails. ByRef has no effect here because tableX is never reassigned.
    ''' </summary>
    Friend Function fnSerializeDatatable(ByRef tableX As DataTable) As Byte()

        Try
            Dim formatter As New System.Runtime.Serialization.Formatters.Binary.BinaryFormatter

            Using ms As New System.IO.MemoryStream()
                formatter.Serialize(ms, tableX)

                formatter = Nothing

                ' ToArray copies the stream's contents, so the array is still valid after the
                ' Using block disposes the stream.
                Return ms.ToArray
            End Using

        Catch ex As Exception
            Return Nothing
        Finally
            ' Finally runs on both the success path and the failure path, forcing a garbage
            ' collection after every serialization attempt.
            GC.Collect()
        End Try

    End Function


End Class
