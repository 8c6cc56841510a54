Imports System.IO
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Drawing.Printing
Imports System.Drawing.Text

Partial Public Class frmMainID
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs once when the form loads. It restores the saved printer and project, fills the printer,
    ''' font and size lists, and sizes both card panels. Then it wires the user-item menu and opens
    ''' the remembered project, if there is one.
    ''' </summary>
    Private Sub frmMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = strTitle
        Try
            Dim objDatatable As DataTable
            ' Reads CardDesign.ini from the application folder as a BinaryFormatter-serialized
            ' DataTable. It is the same file and format that frmMain_FormClosing writes. If the
            ' file is missing or unreadable, the empty Catch below leaves InitPrinter and
            ' InitProject unchanged.
            Using streamFile As FileStream = New FileStream(My.Application.Info.DirectoryPath & "\CardDesign.ini", FileMode.Open, FileAccess.Read)
                Dim binaryFormatter As BinaryFormatter = New BinaryFormatter
                objDatatable = binaryFormatter.Deserialize(streamFile)
                binaryFormatter = Nothing
            End Using

            For Each objRowSetings As DataRow In objDatatable.Rows
                ' Only the "Printer" and "Project" parameters are used and any other row is
                ' ignored. If a parameter appears twice, the later row wins because it is assigned
                ' last.
                Select Case objRowSetings("Parameter").ToString
                    Case "Printer"
                        InitPrinter = objRowSetings("Value").ToString
                    Case "Project"
                        InitProject = objRowSetings("Value").ToString
                End Select
            Next
        Catch ex As Exception
        End Try

        Try
            Me.Height = 750
            ' Selecting index 0 raises tscomboSides_SelectedIndexChanged, which makes sure the
            ' back tab is present when the form starts.
            tscomboSides.SelectedIndex = 0

            ' Every installed printer is added to the combo. PrintDocument1 is pointed at the
            ' saved printer only when its name exactly matches one of them.
            For Each strPrinter As String In PrinterSettings.InstalledPrinters
                Me.tscomboPrinters.Items.Add(strPrinter)
                If strPrinter.ToString = InitPrinter Then
                    PrintDocument1.PrinterSettings.PrinterName = InitPrinter
                End If
            Next
            ' Shows whatever printer PrintDocument1 ended up with. That is the saved printer if it
            ' matched, otherwise the document's existing printer name.
            Me.tscomboPrinters.Text = Me.PrintDocument1.PrinterSettings.PrinterName

        Catch ex As Exception
        End Try

        ' The font-name combo lists the family names of all fonts installed on this machine.
        Dim onstalledFonts As InstalledFontCollection = New InstalledFontCollection()
        Dim arrFonts As FontFamily() = onstalledFonts.Families()

        For Each myFamily As FontFamily In arrFonts
            tscomboboxFontName.Items.Add(myFamily.Name)
        Next


        ' Offers sizes 8 through 100 as strings. The values are read back through the combo text,
        ' not as numbers.
        For intFontSize As Integer = 8 To 100
            tscomboboxFontSize.Items.Add(intFontSize.ToString)
        Next


        ' The same factor is used on both axes so that the card keeps its proportions on screen.
        ScreenX_ppmm = 3.937007874015748
        ScreenY_ppmm = 3.937007874015748

        ' Converts the card size into whole screen pixels. For example, a size of 100 gives
        ' CInt(393.7007...) = 394. Both panels share these values, so front and back are always
        ' created the same size.
        intCardWidhtScreen = CInt(dblCardWidthScreen * ScreenX_ppmm)
        intCardHeightScreen = CInt(dblCardHeigthScreen * ScreenY_ppmm)

        spanelFront.Width = intCardWidhtScreen
        spanelFront.Height = intCardHeightScreen
        spanelBack.Width = intCardWidhtScreen
        spanelBack.Height = intCardHeightScreen

        'Add event handlers to user items
        For Each objMenuItem As ToolStripMenuItem In Me.tsdropbuttonAddUserItem.DropDownItems.OfType(Of ToolStripMenuItem)()
            ' Every ToolStripMenuItem in the drop-down shares one handler. The handler tells items
            ' apart by their Tag, so each item needs a Tag for adding to work.
            AddHandler objMenuItem.Click, AddressOf tsmiAddUserItem_Click
        Next

        subClearItemPropertiesDisplay()
        ' InitProject is still Nothing when the settings file was not read or had no Project row.
        ' In that case no project is opened at startup.
        If Not InitProject Is Nothing Then fnOpenProject(InitProject)

    End Sub

    ''' <summary>
    ''' Saves the chosen printer and current project name to CardDesign.ini so that frmMain_Load can
    ''' restore them next time. Any failure is swallowed so that closing the form is never blocked.
    ''' </summary>
    Private Sub frmMain_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            If Not Me.tscomboPrinters.Text Is Nothing Then
                Using objDatatable As DataTable = New DataTable
                    ' The column names must match the "Parameter" and "Value" lookups in
                    ' frmMain_Load, or the saved settings will not be found on the next start.
                    objDatatable.Columns.Add("Parameter", System.Type.GetType("System.String"))
                    objDatatable.Columns.Add("Value", System.Type.GetType("System.String"))


                    If Not Me.tscomboPrinters.Text Is Nothing Then
                        Dim objRowPrinter As DataRow = objDatatable.NewRow
                        objRowPrinter("Parameter") = "Printer"
                        objRowPrinter("Value") = Me.tscomboPrinters.Text
                        objDatatable.Rows.Add(objRowPrinter)
                    End If
                    ' Rows.Add fills values in column order, so "Project" goes into Parameter and
                    ' the name into Value. With no project name, no row is written and the next
                    ' start opens nothing.
                    If Not strProjectName Is Nothing Then objDatatable.Rows.Add("Project", strProjectName)

                    'Call Serializer 
                    Dim abytTabelData As Byte() = fnSerializeDatatable(objDatatable)
                    ' When fnSerializeDatatable returns Nothing, the existing settings file is
                    ' left as it was.
                    If Not abytTabelData Is Nothing Then
                        ' FileMode.Create replaces any earlier settings file completely, so only
                        ' the rows built above survive.
                        Using streamFile As FileStream = New FileStream(My.Application.Info.DirectoryPath & "\CardDesign.ini", FileMode.Create)
                            streamFile.Write(abytTabelData, 0, abytTabelData.Length)
                        End Using
                    End If
                End Using
            End If

        Catch ex As Exception
        End Try
    End Sub

#Region "Tool strip menu"
    Private Sub tsmiOpen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiOpen.Click
        ' The open dialog always starts in the templates folder and with an empty file name, not
        ' with the last file chosen.
        dialogOpenFile.InitialDirectory = strTemplatiesDir
        dialogOpenFile.FileName = Nothing

        If dialogOpenFile.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' fnOpenProject reports success as a Boolean. A False result gets a message, while
            ' Cancel in the dialog does nothing.
            If Not fnOpenProject(dialogOpenFile.FileName) Then
                MsgBox("Could not open project '" & dialogOpenFile.FileName & "'!")
            End If
        End If
    End Sub

    Private Sub tsmiSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiSave.Click
        ' A design that has never been saved has no project name, so Save falls through to Save As
        ' to ask for one.
        If IsNothing(strProjectName) Then
            tsmiSaveAs_Click(Nothing, Nothing)
        Else
            Dim blnSave As Boolean = fnSaveProject(strProjectName)
            If Not blnSave Then
                MsgBox("Error saving design to " & strProjectName)
            End If
        End If
    End Sub


    Private Sub tsmiSaveAs_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiSaveAs.Click
        Try
            ' The templates folder is created first so that the save dialog can open in it on a
            ' fresh install.
            If Not System.IO.Directory.Exists(strTemplatiesDir) Then
                System.IO.Directory.CreateDirectory(strTemplatiesDir)
            End If

            dialogSaveFile.InitialDirectory = strTemplatiesDir
            dialogSaveFile.OverwritePrompt = True


            If dialogSaveFile.ShowDialog = Windows.Forms.DialogResult.OK Then
                Dim blnSave As Boolean = fnSaveProject(dialogSaveFile.FileName)
                If Not blnSave Then
                    MsgBox("Error saving design to " & dialogSaveFile.FileName)
                End If
            End If
        Catch ex As Exception
            MsgBox("Error in 'Save as ' procedure")
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Starts a new design. When a project name exists, it first offers to save. A failed save lets
    ''' the user stop and keep the current design. Answering No to the first question clears the
    ''' design without saving.
    ''' </summary>
    Private Sub tsmiNew_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiNew.Click

        If Not (strProjectName Is Nothing) Then
            If MsgBox("Do you want to save existing project?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                If Not fnSaveProject(strProjectName) Then
                    If MsgBox("Curent work was not saved!" & vbCrLf & vbCrLf & "Continue with new project?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                        Exit Sub
                    End If
                End If
            End If
        End If

        ' Reached after a successful save, after declining to save, after confirming to continue,
        ' or when there was no project name to save under.
        subClearDesign()

    End Sub


    Private Sub tsmiExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiExit.Click
        Me.Close()
    End Sub

    Private Sub ViewHelpToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ViewHelpToolStripMenuItem.Click
        ' The help file is expected in a Help subfolder next to the executable.
        Help.ShowHelp(Me, My.Application.Info.DirectoryPath & "\Help\Card designer.chm")
    End Sub
#End Region

    ''' <summary>
    ''' Adds one data-bound item to the visible card side, chosen by the Tag of the menu item that
    ''' was clicked. ValidFrom and ValidTo become DateTimeLabel controls and every other tag becomes
    ''' a DataLabel. The new control is then selected as if it had been clicked.
    ''' </summary>
    Private Sub tsmiAddUserItem_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            Dim objmenuuserItem As ToolStripMenuItem = TryCast(sender, ToolStripMenuItem)
            ' The control name combines the tag with the tab name. For example, Tag "ValidFrom" on
            ' tab "tabFront" gives "ValidFrom_tabFront". This allows the same item once on each
            ' side but not twice on the same side.
            Dim strNewControlname As String = objmenuuserItem.Tag.ToString & "_" & tabControlCard.SelectedTab.Name

            If (Me.spanelFront.Controls.ContainsKey(strNewControlname)) OrElse (Me.spanelBack.Controls.ContainsKey(strNewControlname)) Then
                MsgBox("Item already exists!")
                Return
            End If

            'Create a  an control and set control properties
            Select Case objmenuuserItem.Tag.ToString
                ' Date items are shown with today's date in dd/MM/yyyy as sample text. The
                ' DateFormat parts and separator set below describe that same layout.
                Case "ValidFrom", "ValidTo"
                    Dim objNewLabel As DateTimeLabel = New DateTimeLabel
                    objNewLabel.Name = strNewControlname
                    objNewLabel.Text = Format(Now, "dd/MM/yyyy")
                    objNewLabel.Font = spanelFront.Font
                    ' AutoSize is switched on and the label refreshed so its height fits the
                    ' current font. It is then switched off so that the width set next is kept.
                    objNewLabel.AutoSize = True
                    objNewLabel.Refresh()
                    objNewLabel.AutoSize = False

                    objNewLabel.Width = intCardHeightScreen
                    objNewLabel.Left = 20
                    objNewLabel.Top = 20
                    objNewLabel.BackColor = Drawing.Color.Transparent

                    ' The selected tab decides the side. Any tab not named "tabFront" counts as
                    ' the back.
                    If tabControlCard.SelectedTab.Name = "tabFront" Then
                        objNewLabel.FrontSide = True
                        spanelFront.Controls.Add(objNewLabel)
                    Else
                        objNewLabel.FrontSide = False
                        spanelBack.Controls.Add(objNewLabel)
                    End If

                    ' Brings the new label to the front so it is drawn above existing items on the
                    ' panel.
                    objNewLabel.BringToFront()

                    objNewLabel.DisplayText = objmenuuserItem.Text
                    objNewLabel.DataItem = objmenuuserItem.Tag.ToString
                    objNewLabel.DateFormat1 = "dd"
                    objNewLabel.DateFormat2 = "MM"
                    objNewLabel.DateFormat3 = "yyyy"
                    objNewLabel.DateSeparator = "/"
                    objNewLabel.DateTimeFormat = DataLabelDateFormat.dateMMxyyyy

                    'Add mouse events 
                    AddHandler objNewLabel.MouseDown, AddressOf DateTimeLabel_MouseDown
                    ' The enter and leave handlers are attached to each new control here, because
                    ' these controls are created at run time and not in the designer.
                    AddHandler objNewLabel.MouseEnter, AddressOf DateTimeLabel_MouseEnter
                    AddHandler objNewLabel.MouseLeave, AddressOf DateTimeLabel_MouseLeave

                    'Add movable behaviour 
                    Dim objFieldMovement As ControlMoveRersize = New ControlMoveRersize(objNewLabel)

                    'Set control to selected and set font
                    blnUpdateFont = False
                    ' Calling the MouseDown handler with no event arguments makes the new label
                    ' the current selection. blnUpdateFont is False during this call and True
                    ' again right after it.
                    DateTimeLabel_MouseDown(objNewLabel, Nothing)

                    blnUpdateFont = True

                    ' Clears the border of previously selected items, then gives only this new
                    ' label the FixedSingle border that marks it as selected.
                    subClearSelectedItemBorder()

                    objNewLabel.BorderStyle = BorderStyle.FixedSingle

                Case Else
                    ' Every tag other than ValidFrom and ValidTo produces a plain DataLabel. It
                    ' shows the menu text and keeps the tag in DataItem.
                    Dim objNewLabel As DataLabel = New DataLabel
                    objNewLabel.Name = strNewControlname
                    objNewLabel.Text = objmenuuserItem.Text
                    objNewLabel.Font = spanelFront.Font
                    objNewLabel.AutoSize = True
                    objNewLabel.Refresh()
                    objNewLabel.AutoSize = False

                    objNewLabel.Width = intCardHeightScreen
                    objNewLabel.Left = 20
                    objNewLabel.Top = 20
                    objNewLabel.BackColor = Drawing.Color.Transparent

                    If tabControlCard.SelectedTab.Name = "tabFront" Then
                        objNewLabel.FrontSide = True
                        spanelFront.Controls.Add(objNewLabel)
                    Else
                        objNewLabel.FrontSide = False
                        spanelBack.Controls.Add(objNewLabel)
                    End If

                    objNewLabel.BringToFront()

                    objNewLabel.DisplayText = objmenuuserItem.Text
                    objNewLabel.DataItem = objmenuuserItem.Tag.ToString

                    'Add mouse events 
                    AddHandler objNewLabel.MouseDown, AddressOf DataLabel_MouseDown
                    AddHandler objNewLabel.MouseEnter, AddressOf DataLabel_MouseEnter
                    AddHandler objNewLabel.MouseLeave, AddressOf DataLabel_MouseLeave

                    'Add movable behaviour 
                    Dim objFieldMovement As ControlMoveRersize = New ControlMoveRersize(objNewLabel)

                    'Set control to selected and set font
                    blnUpdateFont = False
                    ' Same selection step as for date labels: blnUpdateFont is False while the
                    ' MouseDown handler runs and is restored to True afterwards.
                    DataLabel_MouseDown(objNewLabel, Nothing)

                    blnUpdateFont = True

                    subClearSelectedItemBorder()

                    objNewLabel.BorderStyle = BorderStyle.FixedSingle
            End Select
        Catch ex As Exception
            ' Any failure while adding the item, such as a menu item with no Tag, is shown to the
            ' user as a message.
            MsgBox(ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' Adds the single user photo placeholder to the current side. Its name comes from the button
    ''' Tag plus the tab name, so only one photo can exist per side.
    ''' </summary>
    Private Sub tsbuttonUserImage_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbuttonUserImage.Click
        Try
            Dim strNewControlname As String = tsbuttonUserImage.Tag.ToString & "_" & tabControlCard.SelectedTab.Name

            If (Me.spanelFront.Controls.ContainsKey(strNewControlname)) OrElse (Me.spanelBack.Controls.ContainsKey(strNewControlname)) Then
                MsgBox("Item already exists!")
                Return
            End If

            'Create a new picture control and set control properties

            Dim objnewPic As DataPictureBox = New DataPictureBox
            objnewPic.Name = strNewControlname
            ' The base size of 124 by 148 is scaled by FaktorNaZgolemuvanje. The result is
            ' converted to an integer when assigned to Width and Height.
            objnewPic.Width = 124 * FaktorNaZgolemuvanje
            objnewPic.Height = 148 * FaktorNaZgolemuvanje
            objnewPic.Left = 20
            objnewPic.Top = 20
            objnewPic.BackColor = Drawing.Color.Transparent
            objnewPic.DisplayText = tsbuttonUserImage.Text
            objnewPic.BackgroundImageLayout = ImageLayout.Stretch
            ' A built-in placeholder picture, stretched to the box, stands in for the photo at
            ' design time.
            objnewPic.BackgroundImage = My.Resources.UserPic

            If tabControlCard.SelectedTab.Name = "tabFront" Then
                objnewPic.FrontSide = True
                spanelFront.Controls.Add(objnewPic)
            Else
                objnewPic.FrontSide = False
                spanelBack.Controls.Add(objnewPic)
            End If

            objnewPic.BringToFront()

            'Add movable behaviour
            Dim objFieldMovement As DataPictureMoveResize = New DataPictureMoveResize(objnewPic)

            'Add mouse events 
            AddHandler objnewPic.MouseDown, AddressOf DataPictureBox_MouseDown
            AddHandler objnewPic.MouseEnter, AddressOf DataPictureBox_MouseEnter
            AddHandler objnewPic.MouseLeave, AddressOf DataPictureBox_MouseLeave

            'Set public properties
            DataPictureBox_MouseDown(objnewPic, Nothing)
            ' The selection is also stored directly in SelectedDataPictureBox after the MouseDown
            ' call.
            SelectedDataPictureBox = objnewPic

            ' The Fixed3D border marks this newly added picture as the selected item.
            objnewPic.BorderStyle = BorderStyle.Fixed3D


        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Adds a free text label with a numbered name. The number lets several text fields share one
    ''' button Tag on the same side.
    ''' </summary>
    Private Sub tsbuttonfreetext_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbuttonfreetext.Click
        Try
            Dim strNewControlname As String = tsbuttonfreetext.Tag.ToString & "_" & tabControlCard.SelectedTab.Name

            Dim i As Integer
            ' Finds the lowest free number from 0 to 29. For example, if suffixes 0 and 1 exist,
            ' then i = 2 and the name ends in "2". Numbers freed by deletion are reused. Reaching
            ' i = 30 means all 30 are taken, so the handler stops without adding anything.
            For i = 0 To 30
                If i = 30 Then
                    MsgBox("Limit of 30 text fields reached!")
                    Exit Sub
                End If

                If Not (Me.spanelFront.Controls.ContainsKey(strNewControlname & i.ToString)) AndAlso Not (Me.spanelBack.Controls.ContainsKey(strNewControlname & i.ToString)) Then
                    strNewControlname = strNewControlname & i.ToString
                    Exit For
                End If
            Next

            'Create a new textlabel an control and set control properties

            Dim objNewLabel As TextLabel = New TextLabel
            objNewLabel.Name = strNewControlname
            objNewLabel.Text = "Enter text here"
            objNewLabel.Font = spanelFront.Font
            objNewLabel.AutoSize = True
            objNewLabel.Refresh()
            objNewLabel.AutoSize = False

            objNewLabel.Width = intCardHeightScreen
            objNewLabel.Left = 20
            objNewLabel.Top = 20
            objNewLabel.BackColor = Drawing.Color.Transparent

            If tabControlCard.SelectedTab.Name = "tabFront" Then
                ' The same i used in the name also numbers the display text, so "Front Text field
                ' 2" matches the control ending in 2.
                objNewLabel.DisplayText = "Front Text field " & i.ToString
                objNewLabel.FrontSide = True
                spanelFront.Controls.Add(objNewLabel)
            Else
                objNewLabel.DisplayText = "Back Text field " & i.ToString
                objNewLabel.FrontSide = False
                spanelBack.Controls.Add(objNewLabel)
            End If

            objNewLabel.BringToFront()

            'Add mouse events 
            AddHandler objNewLabel.MouseDown, AddressOf TextLabel_MouseDown
            AddHandler objNewLabel.MouseEnter, AddressOf TextLabel_MouseEnter
            AddHandler objNewLabel.MouseLeave, AddressOf TextLabel_MouseLeave

            'Add movable behaviour 
            Dim objFieldMovement As ControlMoveRersize = New ControlMoveRersize(objNewLabel)

            'Set control to selected and set font
            blnUpdateFont = False
            ' The new text label is selected by running its MouseDown handler while blnUpdateFont
            ' is False.
            TextLabel_MouseDown(objNewLabel, Nothing)

            blnUpdateFont = True

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Adds a free image box, numbered in the same way as free text fields but limited to suffixes
    ''' 0 to 9.
    ''' </summary>
    Private Sub tsbuttonFreeImage_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbuttonFreeImage.Click
        Try
            Dim strNewControlname As String = tsbuttonFreeImage.Tag.ToString & "_" & tabControlCard.SelectedTab.Name
            Dim i As Integer

            ' At i = 10, every suffix from 0 to 9 is in use on this side, so no image is added.
            For i = 0 To 10
                If i = 10 Then
                    MsgBox("Limit of 10 images reached!")
                    Exit Sub
                End If

                If Not (Me.spanelFront.Controls.ContainsKey(strNewControlname & i.ToString)) AndAlso Not (Me.spanelBack.Controls.ContainsKey(strNewControlname & i.ToString)) Then
                    strNewControlname = strNewControlname & i.ToString
                    Exit For
                End If
            Next


            'Create a new freepicture an control and set control properties

            Dim objNewPic As FreePictureBox = New FreePictureBox
            objNewPic.Name = strNewControlname
            ' Free images start as a 100 by 100 box with no picture set here.
            objNewPic.Width = 100
            objNewPic.Height = 100
            objNewPic.Left = 20
            objNewPic.Top = 20
            objNewPic.BackColor = Drawing.Color.Transparent
            objNewPic.BorderStyle = BorderStyle.Fixed3D
            objNewPic.BackgroundImageLayout = ImageLayout.Stretch

            If tabControlCard.SelectedTab.Name = "tabFront" Then
                objNewPic.DisplayText = "Front Image " & i.ToString
                objNewPic.FrontSide = True
                spanelFront.Controls.Add(objNewPic)
            Else
                objNewPic.DisplayText = "Back Image " & i.ToString
                objNewPic.FrontSide = False
                spanelBack.Controls.Add(objNewPic)
            End If

            objNewPic.BringToFront()

            'Add movable behaviour
            Dim objFieldMovement As ControlMoveRersize = New ControlMoveRersize(objNewPic)


            'Add mouse events 
            AddHandler objNewPic.MouseDown, AddressOf FreePictureBox_MouseDown
            AddHandler objNewPic.MouseEnter, AddressOf FreePictureBox_MouseEnter
            AddHandler objNewPic.MouseLeave, AddressOf FreePictureBox_MouseLeave

            ' Selecting the new box through its MouseDown handler makes it the current item for
            ' the toolbar buttons.
            FreePictureBox_MouseDown(objNewPic, Nothing)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the currently selected item after a Yes/No confirmation naming it. Only the Selected
    ''' reference that matches SelectedControlType is disposed.
    ''' </summary>
    Private Sub tsbuttonDeleteItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbuttonDeleteItem.Click

        If MsgBox("Delete " & tsLabelControlName.Text & "?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        Try
            Select Case SelectedControlType
                Case Is = ControlTypes.DataLabel
                    ' Disposing the control also removes it from its panel. If the matching
                    ' Selected reference is Nothing, the exception is swallowed and nothing is
                    ' deleted.
                    Me.SelectedDataLabel.Dispose()
                Case Is = ControlTypes.DateTimeLabel
                    Me.SelectedDateTimeLabel.Dispose()
                Case Is = ControlTypes.DataPictureBox
                    Me.SelectedDataPictureBox.Dispose()
                Case Is = ControlTypes.TextLabel
                    Me.SelectedTextLabel.Dispose()
                Case Is = ControlTypes.FreePictureBox
                    Me.SelectedFreePictureBox.Dispose()
            End Select
            ' The properties display is cleared after deletion so the toolbar no longer shows the
            ' removed item.
            subClearItemPropertiesDisplay()

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Changes only the drawing order within the item's own panel, picking the control through
    ''' SelectedControlType.
    ''' </summary>
    Private Sub tsbuttonBringToFront_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbuttonBringToFront.Click
        Select Case SelectedControlType
            Case Is = ControlTypes.DataLabel
                Me.SelectedDataLabel.BringToFront()
            Case Is = ControlTypes.DateTimeLabel
                Me.SelectedDateTimeLabel.BringToFront()
            Case Is = ControlTypes.DataPictureBox
                Me.SelectedDataPictureBox.BringToFront()
            Case Is = ControlTypes.TextLabel
                Me.SelectedTextLabel.BringToFront()
            Case Is = ControlTypes.FreePictureBox
                Me.SelectedFreePictureBox.BringToFront()
        End Select

    End Sub

    ''' <summary>
    ''' Sends the selected item behind the other items on its panel. It is chosen the same way as in
    ''' the bring-to-front handler.
    ''' </summary>
    Private Sub tsButtonSendToBack_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsButtonSendToBack.Click
        Select Case SelectedControlType
            Case Is = ControlTypes.DataLabel
                Me.SelectedDataLabel.SendToBack()
            Case Is = ControlTypes.DateTimeLabel
                Me.SelectedDateTimeLabel.SendToBack()
            Case Is = ControlTypes.DataPictureBox
                Me.SelectedDataPictureBox.SendToBack()
            Case Is = ControlTypes.TextLabel
                Me.SelectedTextLabel.SendToBack()
            Case Is = ControlTypes.FreePictureBox
                Me.SelectedFreePictureBox.SendToBack()
        End Select

    End Sub

    ''' <summary>
    ''' Toggles portrait and landscape by swapping the width and height of both panels.
    ''' </summary>
    Private Sub tsbuttonLandscape_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbuttonLandscape.Click
        Try
            ' The order of these steps matters, because spanelBack still holds the old width while
            ' the front panel's height is set. For example, 337x212 becomes front 212x337 and then
            ' back 212x337. This only works when both panels start with the same size.
            spanelFront.Width = spanelFront.Height
            spanelFront.Height = spanelBack.Width
            spanelBack.Width = spanelFront.Width
            spanelBack.Height = spanelFront.Height

            ' The button image shows the new orientation. A wider-than-tall panel counts as
            ' landscape.
            If spanelFront.Width > spanelFront.Height Then
                tsbuttonLandscape.Image = My.Resources.Landscape
            Else
                tsbuttonLandscape.Image = My.Resources.Portrait
            End If

        Catch ex As Exception

        End Try
    End Sub

    Private Sub tscomboSides_SelectedIndexChanged(sender As Object, e As EventArgs) Handles tscomboSides.SelectedIndexChanged
        ' Index 0 means a two-sided card and any other index means one side. The tab-count checks
        ' stop the back tab from being added twice or removed when it is already gone.
        If Me.tscomboSides.SelectedIndex = 0 Then
            If tabControlCard.TabPages.Count = 1 Then
                tabControlCard.TabPages.Add(Me.tabBack)
            End If
        Else
            If Me.tabControlCard.TabPages.Count = 2 Then
                Me.tabControlCard.TabPages.Remove(tabBack)
            End If
        End If

    End Sub

    Private Sub tscomboPrinters_SelectedIndexChanged(sender As Object, e As EventArgs) Handles tscomboPrinters.SelectedIndexChanged
        Try
            ' The print dialog and the print document are kept on the same printer, taken from the
            ' combo text.
            Me.PrintDialog1.PrinterSettings.PrinterName = Me.tscomboPrinters.Text
            Me.PrintDocument1.PrinterSettings.PrinterName = Me.tscomboPrinters.Text
        Catch ex As Exception

        End Try
    End Sub

    Private Sub tsbuttonPageSetup_Click(sender As Object, e As EventArgs) Handles tsbuttonPageSetup.Click
        Me.PageSetupDialog1.ShowDialog()
    End Sub

    ''' <summary>
    ''' Prepares the print settings from the saved design and opens a maximised print preview. The
    ''' design must first be written to dtDesign successfully.
    ''' </summary>
    Private Sub tsbuttonPrintPreview_Click(sender As Object, e As EventArgs) Handles tsbuttonPrintPreview.Click
        Try
            If Me.fnSaveDesignToTable() = True Then
                ' Reads duplex and orientation from the row named 'Design'. The column is spelled
                ' "Lanscape". Without that row, the earlier Duplex and Landscape values are used.
                Dim objDesginRow As DataRow = dtDesign.Select("Name = 'Design'").FirstOrDefault

                If Not objDesginRow Is Nothing Then
                    Me.Duplex = CBool(objDesginRow("Duplex"))
                    Me.Landscape = CBool(objDesginRow("Lanscape"))
                End If

                ' Duplex printing needs both the design setting and printer support. Landscape
                ' cards flip on the horizontal edge and portrait cards on the vertical edge.
                ' Otherwise Duplex is forced to False and the printer is set to simplex.
                If Me.Duplex Then
                    If Me.PrintDocument1.PrinterSettings.CanDuplex = True Then
                        If Me.Landscape Then
                            Me.PrintDocument1.PrinterSettings.Duplex = Printing.Duplex.Horizontal
                        Else
                            Me.PrintDocument1.PrinterSettings.Duplex = Printing.Duplex.Vertical
                        End If
                    Else
                        Me.Duplex = False
                        Me.PrintDocument1.PrinterSettings.Duplex = Printing.Duplex.Simplex
                    End If
                Else
                    Me.Duplex = False
                    Me.PrintDocument1.PrinterSettings.Duplex = Printing.Duplex.Simplex
                End If

                ' A duplex card has two pages, one per side, and a single-sided card has one.
                If Me.Duplex Then
                    Me.TotalPages = 2
                Else
                    Me.TotalPages = 1
                End If

                ' Zero margins let the card be placed from the very corner of the page.
                Me.PrintDocument1.DefaultPageSettings.Margins = New Printing.Margins(0, 0, 0, 0)
                ' PageToPrint starts at 1 each time a preview is opened, and a single copy is
                ' requested.
                Me.PageToPrint = 1
                Me.PrintDocument1.PrinterSettings.Copies = 1

                Me.PrintDocument1.DefaultPageSettings.Landscape = Me.Landscape
                Me.PrintPreviewDialog1.WindowState = FormWindowState.Maximized
                ' Two columns let both sides of a duplex card appear next to each other in the
                ' preview.
                Me.PrintPreviewDialog1.PrintPreviewControl.Columns = 2
                Me.PrintPreviewDialog1.ShowDialog()
            Else
                MsgBox("Error in preparing print table.")
            End If
        Catch ex As Exception
            MsgBox("Error in Print menu " & vbCrLf & ex.Message)
        End Try
    End Sub



#Region "toolstrip textstile buttons"


    ''' <summary>
    ''' The font name and font size combos share this handler. Both rebuild the selected item's font
    ''' through subChangeFont.
    ''' </summary>
    Private Sub tscomboboxFontName_SelectedIndexChanged(sender As Object, e As EventArgs) Handles _
        tscomboboxFontName.SelectedIndexChanged,
        tscomboboxFontSize.SelectedIndexChanged

        subChangeFont()
    End Sub


    ''' <summary>
    ''' Bold, italic and underline clicks also go through subChangeFont, so all font settings are
    ''' applied in one place.
    ''' </summary>
    Private Sub tsBytonStyles_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsButtonBold.Click, tsbuttonItalic.Click, tsButtonUnderline.Click
        subChangeFont()
    End Sub


    ''' <summary>
    ''' The three alignment buttons act as a group, with only the clicked one checked. Alignment is
    ''' applied to label-type items only, and picture items are left unchanged.
    ''' </summary>
    Private Sub tsButtonAlignLeft_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsButtonAlignLeft.Click
        Try
            tsButtonAlignLeft.Checked = True
            tsbuttonAlignCenter.Checked = False
            tsbuttonAlignRight.Checked = False

            Select Case SelectedControlType
                Case Is = ControlTypes.DataLabel
                    SelectedDataLabel.TextAlign = ContentAlignment.TopLeft
                Case Is = ControlTypes.DateTimeLabel
                    SelectedDateTimeLabel.TextAlign = ContentAlignment.TopLeft
                Case Is = ControlTypes.TextLabel
                    SelectedTextLabel.TextAlign = ContentAlignment.TopLeft
            End Select


        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Centre alignment uses TopCenter, so text stays at the top of the label while being centred
    ''' horizontally.
    ''' </summary>
    Private Sub tsbuttonAlignCenter_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbuttonAlignCenter.Click
        Try
            tsbuttonAlignCenter.Checked = True
            tsButtonAlignLeft.Checked = False
            tsbuttonAlignRight.Checked = False

            Select Case SelectedControlType
                Case Is = ControlTypes.DataLabel
                    Me.SelectedDataLabel.TextAlign = ContentAlignment.TopCenter
                Case Is = ControlTypes.DateTimeLabel
                    Me.SelectedDateTimeLabel.TextAlign = ContentAlignment.TopCenter
                Case Is = ControlTypes.TextLabel
                    Me.SelectedTextLabel.TextAlign = ContentAlignment.TopCenter
            End Select
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Right alignment uses TopRight and unchecks the other two alignment buttons.
    ''' </summary>
    Private Sub tsbuttonAlignRight_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbuttonAlignRight.Click
        Try
            tsbuttonAlignRight.Checked = True
            tsButtonAlignLeft.Checked = False
            tsbuttonAlignCenter.Checked = False

            Select Case SelectedControlType
                Case Is = ControlTypes.DataLabel
                    Me.SelectedDataLabel.TextAlign = ContentAlignment.TopRight
                Case Is = ControlTypes.DateTimeLabel
                    Me.SelectedDateTimeLabel.TextAlign = ContentAlignment.TopRight
                Case Is = ControlTypes.TextLabel
                    Me.SelectedTextLabel.TextAlign = ContentAlignment.TopRight
            End Select
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The colour dialog opens with the selected label's current colour. When a picture is
    ''' selected, it opens with its previous colour and nothing is changed.
    ''' </summary>
    Private Sub tsButtonFontColor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsButtonFontColor.Click
        Try
            Select Case SelectedControlType
                Case Is = ControlTypes.DataLabel
                    dialogFontColor.Color = SelectedDataLabel.ForeColor
                Case Is = ControlTypes.DateTimeLabel
                    dialogFontColor.Color = SelectedDateTimeLabel.ForeColor
                Case Is = ControlTypes.TextLabel
                    dialogFontColor.Color = SelectedTextLabel.ForeColor
            End Select

            If dialogFontColor.ShowDialog() = Windows.Forms.DialogResult.OK Then
                ' After OK, the button's own text colour shows the chosen colour as well as the
                ' label.
                Me.tsButtonFontColor.ForeColor = dialogFontColor.Color

                Select Case SelectedControlType
                    Case Is = ControlTypes.DataLabel
                        SelectedDataLabel.ForeColor = dialogFontColor.Color
                    Case Is = ControlTypes.DateTimeLabel
                        SelectedDateTimeLabel.ForeColor = dialogFontColor.Color
                    Case Is = ControlTypes.TextLabel
                        SelectedTextLabel.ForeColor = dialogFontColor.Color
                End Select
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Copies the toolbar text box into the selected label as the user types. Only DataLabel and
    ''' TextLabel items take edited text, so date labels keep their own text.
    ''' </summary>
    Private Sub tstextLabelText_TextChanged(sender As Object, e As EventArgs) Handles tstextLabelText.TextChanged

        Try
            Select Case SelectedControlType
                Case Is = ControlTypes.DataLabel
                    SelectedDataLabel.Text = tstextLabelText.Text
                Case Is = ControlTypes.TextLabel
                    SelectedTextLabel.Text = tstextLabelText.Text
            End Select
        Catch ex As Exception

        End Try
    End Sub

#End Region

End Class
