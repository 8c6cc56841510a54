' Drives a live frmMainID through its menu items and toolbar buttons, and reaches its private
' fields and methods by reflection, checking what each job leaves on the card panels, the title
' bar, the saved files and the printer. xUnit builds a fresh instance per test. The constructor
' derives the program folder, deletes the settings ini, shows the form and starts the timer.
' Dispose stops the timer, closes every open form and deletes the ini again. Message boxes and
' print previews are modal inside PerformClick, so the timer dismisses them and records each box's
' text in seen; tests then assert on those prompts after the click returns.
Imports System.Reflection
Imports Card_designer

''' <summary>
''' The Card designer's jobs C1–C6 through frmMainID's own menu items, buttons and functions. A timer
''' answers message boxes Yes (keeping their texts) and presses the print preview's print button.
''' The program folder is the form's own (My.Application.Info.DirectoryPath of the exe).
''' </summary>
Public Class CarddesignerTests
    Implements IDisposable

    ''' <summary>
    ''' Not ReadOnly because C6 replaces it with a second form after exiting the first; Field and
    ''' Run act on whatever frm holds at the moment they are called.
    ''' </summary>
    Private frm As New frmMainID
    Private ReadOnly folder As String
    Private ReadOnly ini As String
    ''' <summary>
    ''' Every message box text the timer has answered, in order. Tests only use Contains, so a
    ''' repeated prompt does no harm.
    ''' </summary>
    Private ReadOnly seen As New List(Of String)
    ''' <summary>
    ''' A WinForms Timer ticks on the UI message loop, so it still fires while a modal dialog pumps
    ''' its own loop inside PerformClick.
    ''' </summary>
    Private WithEvents tmrAnswer As New Timer With {.Interval = 50}
    Private printFromPreview As Boolean

    Public Sub New()
        ' The program folder is the template folder's parent, so "X\Card designs" becomes "X".
        ' Replace removes every occurrence of the text, not only a trailing one.
        folder = CStr(Field("strTemplatiesDir")).Replace("\Card designs", "")
        ini = Path.Combine(folder, "CardDesign.ini")
        ' Field initialisers have already built frm, but it is not yet shown, so no ini written by
        ' an earlier test's exit can be restored.
        File.Delete(ini)
        ' C4 and C6 save their designs into this folder.
        Directory.CreateDirectory(Path.Combine(folder, "Card designs"))
        frm.Show()
        ' Lets the Show messages (Load, first layout) run before any test clicks.
        Application.DoEvents()
        tmrAnswer.Start()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        tmrAnswer.Stop()
        ' Copied with ToList first, because closing a form removes it from OpenForms while the
        ' loop runs.
        For Each f In Application.OpenForms.Cast(Of Form).ToList
            f.Close()
        Next
        File.Delete(ini)
    End Sub

    Private Sub tmrAnswer_Tick(sender As Object, e As EventArgs) Handles tmrAnswer.Tick
        ' The type name and the private msgbox_text field belong to the WinForms implementation
        ' itself. Setting DialogResult on the modal box closes it, and the box returns Yes.
        For Each f In Application.OpenForms.Cast(Of Form).Where(Function(x) x.GetType.Name = "MessageBoxForm").ToList
            seen.Add(CStr(f.GetType.GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)))
            f.DialogResult = DialogResult.Yes
        Next
        ' Only a visible preview is handled, so a preview already hidden but still listed is
        ' ignored.
        Dim pv = Application.OpenForms.OfType(Of PrintPreviewDialog).FirstOrDefault(Function(x) x.Visible)
        If pv IsNot Nothing Then
            ' The flag is cleared before printing, so a later tick during the print cannot press
            ' again. The preview is closed either way, which means a preview opened without the
            ' flag is just dismissed.
            If printFromPreview Then
                printFromPreview = False
                ' OnButtonClick is protected, so it is invoked by reflection with the toolbar's
                ' first button.
                Dim bar = pv.Controls.OfType(Of ToolBar).First
                bar.GetType.GetMethod("OnButtonClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(bar, {New ToolBarButtonClickEventArgs(bar.Buttons(0))})
            End If
            pv.Close()
        End If
    End Sub

    ''' <summary>
    ''' GetField returns Nothing for an unknown name, so a wrong name surfaces as a
    ''' NullReferenceException.
    ''' </summary>
    Private Function Field(name As String) As Object
        Return GetType(frmMainID).GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(frm)
    End Function

    ''' <summary>
    ''' The args must match the private method's parameters. An exception thrown inside arrives
    ''' wrapped in a TargetInvocationException.
    ''' </summary>
    Private Function Run(name As String, ParamArray args() As Object) As Object
        Return GetType(frmMainID).GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(frm, args)
    End Function

    Private Function Title() As String
        ' My.Application.Info reads the entry assembly: the program, or the runner under the tests.
        Dim v = Assembly.GetEntryAssembly.GetName.Version
        ' Version 2.3 gives "Card Designer 2.3  " with two trailing spaces. The form appends the
        ' open design's path after them (C4, C6).
        Return "Card Designer " & v.Major & "." & v.Minor & "  "
    End Function

    ''' <summary>
    ''' Controls(name) gives Nothing when no direct child has that name, so a missing item fails
    ''' later, at its first use.
    ''' </summary>
    Private Function Item(Of T As Control)(panel As Control, name As String) As T
        Return DirectCast(panel.Controls(name), T)
    End Function

    <Fact>
    Public Sub C1_NewClearsBothSidesAndShowsTheTitle()
        frm.tsmiUserName.PerformClick()
        frm.tabControlCard.SelectedTab = frm.tabBack
        frm.tsbuttonfreetext.PerformClick()
        frm.spanelBack.BackColor = Color.Red
        ' One item on the front (the starting tab) and one free text on the back.
        Assert.Equal(2, frm.spanelFront.Controls.Count + frm.spanelBack.Controls.Count)

        frm.tsmiNew.PerformClick()

        Assert.Equal(0, frm.spanelFront.Controls.Count + frm.spanelBack.Controls.Count)
        Assert.Equal(Color.White, frm.spanelBack.BackColor)
        Assert.Equal(Title(), frm.Text)
    End Sub

    <Fact>
    Public Sub C2_AddsEveryItemThenOrdersAndDeletesTheSelectedOne()
        For Each mi In {frm.tsmiUserName, frm.tsmiStart, frm.tsmiEnd, frm.tsmiDetail1, frm.tsmiDetail2, frm.tsmiDetail3}
            mi.PerformClick()
        Next
        frm.tsbuttonUserImage.PerformClick()
        frm.tsbuttonfreetext.PerformClick()
        frm.tsbuttonFreeImage.PerformClick()
        Dim p = frm.spanelFront
        ' Six menu items plus three toolbar items.
        Assert.Equal(9, p.Controls.Count)
        ' A new text item is as high as a line of its font.
        Assert.InRange(p.Controls("FreeText_tabFront0").Height, p.Controls("FreeText_tabFront0").Font.Height, Integer.MaxValue)
        Assert.IsType(Of DateTimeLabel)(p.Controls("ValidTo_tabFront"))
        Assert.IsType(Of DataLabel)(p.Controls("Details3_tabFront"))
        Assert.IsType(Of DataPictureBox)(p.Controls("Picture_tabFront"))
        Assert.IsType(Of TextLabel)(p.Controls("FreeText_tabFront0"))
        Dim img = p.Controls("FreeImage_tabFront0")
        ' The status label names the newest item, which is therefore the selected one.
        Assert.Equal("Front Image 0", frm.tsLabelControlName.Text)

        frm.tsButtonSendToBack.PerformClick()
        ' With 9 children the indexes run 0 to 8. Index 0 is drawn on top, so sending to back
        ' gives 8 and bringing to front gives 0.
        Assert.Equal(8, p.Controls.GetChildIndex(img))
        frm.tsbuttonBringToFront.PerformClick()
        Assert.Equal(0, p.Controls.GetChildIndex(img))
        frm.tsbuttonDeleteItem.PerformClick()
        ' Delete disposes the control, not only removes it.
        Assert.True(img.IsDisposed)
        Assert.Equal(8, p.Controls.Count)

        ' A user item stands once on a side.
        frm.tsmiUserName.PerformClick()
        Assert.Equal(8, p.Controls.Count)
        Assert.Contains("Item already exists!", seen)
    End Sub

    <Fact>
    Public Sub C3_EditsTheSelectedItemAndTheSide()
        frm.tsmiUserName.PerformClick()
        Dim l = Item(Of DataLabel)(frm.spanelFront, "Name_tabFront")
        ' The first listed font is used, so the test relies on no particular installed font.
        frm.tscomboboxFontName.SelectedItem = frm.tscomboboxFontName.Items(0)
        frm.tscomboboxFontSize.SelectedItem = "20"
        frm.tsButtonBold.PerformClick()
        frm.tsbuttonItalic.PerformClick()
        frm.tsButtonUnderline.PerformClick()
        frm.tsbuttonAlignCenter.PerformClick()
        frm.tstextLabelText.Text = "Jane Roe"
        Assert.Equal(CStr(frm.tscomboboxFontName.Items(0)), l.Font.Name)
        Assert.Equal(20.0F, l.Font.Size)
        Assert.Equal(FontStyle.Bold Or FontStyle.Italic Or FontStyle.Underline, l.Font.Style)
        Assert.Equal(ContentAlignment.TopCenter, l.TextAlign)
        Assert.Equal("Jane Roe", l.Text)
        frm.tsbuttonAlignRight.PerformClick()
        Assert.Equal(ContentAlignment.TopRight, l.TextAlign)

        frm.tsmiEnd.PerformClick()
        Dim d = Item(Of DateTimeLabel)(frm.spanelFront, "ValidTo_tabFront")
        frm.tstextDateSeparator.Text = "-"
        frm.tscomboDate3.SelectedItem = "yy"
        frm.tscomboDateTimeFormat.SelectedIndex = 2
        ' Format 2 puts the time first, so with "-" and "yy" the text reads like "14:05 03-07-24".
        Assert.Matches("^\d\d:\d\d \d\d-\d\d-\d\d$", d.Text)
        Assert.Equal("-", d.DateSeparator)
        Assert.Equal("yy", d.DateFormat3)

        ' The side: its image and colour are removed, then the card turns and loses its back.
        Run("spanel_MouseDown", frm.spanelFront, New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))
        frm.spanelFront.BackColor = Color.Red
        frm.spanelFront.BackgroundImage = New Bitmap(4, 4)
        frm.tsbuttonRemoveImage.PerformClick()
        frm.tsbuttonRemoveBackgroundColor.PerformClick()
        Assert.Null(frm.spanelFront.BackgroundImage)
        Assert.Equal(Color.White, frm.spanelFront.BackColor)

        Dim w = frm.spanelFront.Width, h = frm.spanelFront.Height
        frm.tsbuttonLandscape.PerformClick()
        ' Landscape swaps both sides: 300x190 becomes 190x300.
        Assert.Equal(New Size(h, w), frm.spanelFront.Size)
        Assert.Equal(New Size(h, w), frm.spanelBack.Size)
        frm.tscomboSides.SelectedIndex = 1
        ' One side removes the back tab page itself, and choosing two sides adds it again.
        Assert.Equal(1, frm.tabControlCard.TabPages.Count)
        frm.tscomboSides.SelectedIndex = 0
        Assert.Equal(2, frm.tabControlCard.TabPages.Count)
    End Sub

    <Fact>
    Public Sub C4_SavesAndReopensTheSameItems()
        frm.tsmiUserName.PerformClick()
        frm.tsButtonBold.PerformClick()
        Item(Of DataLabel)(frm.spanelFront, "Name_tabFront").Left = 33
        frm.tsmiStart.PerformClick()
        frm.tstextDateSeparator.Text = "."
        frm.tsbuttonFreeImage.PerformClick()
        Item(Of FreePictureBox)(frm.spanelFront, "FreeImage_tabFront0").BackgroundImage = New Bitmap(8, 8)
        frm.tabControlCard.SelectedTab = frm.tabBack
        frm.tsbuttonfreetext.PerformClick()
        Dim design = Path.Combine(folder, "Card designs", "C4.idcard")

        ' A full path is passed and True means saved. The title then ends with that path.
        Assert.True(CBool(Run("fnSaveProject", design)))
        Assert.Equal(Title() & design, frm.Text)
        frm.tsmiNew.PerformClick()
        ' New asks about saving first, and the timer answers Yes; the panel must still end empty.
        Assert.Contains("Do you want to save existing project?", seen)
        Assert.Equal(0, frm.spanelFront.Controls.Count)
        Assert.True(CBool(Run("fnOpenProject", design)))

        Dim l = Item(Of DataLabel)(frm.spanelFront, "Name_tabFront")
        Assert.Equal(33, l.Left)
        Assert.Equal("Name", l.DataItem)
        Assert.True(l.Font.Bold)
        ' The opened fonts stay usable: drawing with a disposed one fails.
        Using g = Graphics.FromImage(New Bitmap(20, 20))
            g.DrawString(l.Text, l.Font, Brushes.Black, 0, 0)
        End Using
        Assert.Equal(".", Item(Of DateTimeLabel)(frm.spanelFront, "ValidFrom_tabFront").DateSeparator)
        Dim img = Item(Of FreePictureBox)(frm.spanelFront, "FreeImage_tabFront0")
        Assert.NotNull(img.BackgroundImage)
        ' The opened image keeps its z-order at the top, index 0.
        Assert.Equal(0, frm.spanelFront.Controls.GetChildIndex(img))
        Assert.IsType(Of TextLabel)(frm.spanelBack.Controls("FreeText_tabBack0"))

        ' The table keeps every column the Lock manager's card print reads.
        Dim dt As DataTable
        Using fs As New FileStream(design, FileMode.Open)
            ' The design file is a DataTable written with BinaryFormatter. The column names must
            ' match exactly as listed.
            dt = CType(New Runtime.Serialization.Formatters.Binary.BinaryFormatter().Deserialize(fs), DataTable)
        End Using
        For Each c In {"Name", "FrontSide", "Tip", "Zorder", "Left", "Top", "Width", "Height", "DataItem", "Text", "FontName", "FontSize", "FontStyle", "TextAlign", "FontForeColor", "BackColor", "BackgroundImage", "DateTimeFormat", "DateSeparator", "DateFormat", "Lanscape", "Duplex"}
            Assert.True(dt.Columns.Contains(c), c)
        Next
        ' Removed so no later test finds this design.
        File.Delete(design)
    End Sub

    <Fact>
    Public Sub C5_PrintsThePreviewedDesignToThePdfPrinter()
        ' Texts at 20, 15.75 (the card's) and 12 pt and a date, one under the other.
        frm.tsmiUserName.PerformClick()
        frm.tscomboboxFontSize.SelectedItem = "20"
        frm.tsbuttonfreetext.PerformClick()
        frm.tstextLabelText.Text = "Second text"
        frm.tsbuttonfreetext.PerformClick()
        frm.tstextLabelText.Text = "Third text"
        frm.tscomboboxFontSize.SelectedItem = "12"
        frm.tsmiEnd.PerformClick()
        Dim items = frm.spanelFront.Controls.Cast(Of Control).ToList
        For i = 0 To items.Count - 1
            ' VB applies * before \ and both before +, so with 4 items and a height of 220 the
            ' tops are 10, 60, 110 and 160. No line overlaps another in the PDF.
            items(i).Top = 10 + i * (frm.spanelFront.Height - 20) \ items.Count
        Next
        ' Counted first, so TextOfNext waits for a file newer than these.
        Dim before = PrintedPdf.Count()
        Assert.Contains("PDF", frm.tscomboPrinters.Items.Cast(Of String))
        frm.tscomboPrinters.SelectedItem = "PDF"

        ' Set before the click, because the preview runs modally inside it; the timer prints,
        ' clears the flag and closes the preview.
        printFromPreview = True
        frm.tsbuttonPrintPreview.PerformClick()

        ' False proves the timer found the preview and pressed print.
        Assert.False(printFromPreview)
        Dim printed = PrintedPdf.TextOfNext(before)
        For Each c In items
            ' This includes the date label's formatted text.
            Assert.Contains(c.Text, printed)
        Next
    End Sub

    <Fact>
    Public Sub C6_RemembersPrinterAndDesignAtClosingAndRestoresThem()
        frm.tsmiUserName.PerformClick()
        Dim design = Path.Combine(folder, "Card designs", "C6.idcard")
        ' Saving makes this the current design. Exit should store it in the ini together with the
        ' printer.
        Run("fnSaveProject", design)
        Dim printer = frm.tscomboPrinters.Text
        frm.tsmiExit.PerformClick()
        Assert.True(File.Exists(ini))

        frm = New frmMainID
        ' DoEvents lets the new form's startup reopen the remembered design before the asserts.
        frm.Show()
        Application.DoEvents()

        Assert.Equal(Title() & design, frm.Text)
        Assert.NotNull(frm.spanelFront.Controls("Name_tabFront"))
        Assert.Equal(printer, frm.tscomboPrinters.Text)
        ' The remembered printer reaches the PrintDocument too, not only the combo box.
        Assert.Equal(printer, frm.PrintDocument1.PrinterSettings.PrinterName)
        File.Delete(design)
    End Sub

    <Fact>
    Public Sub ArrowKeysMoveTheSelectedItemOnePixelInsideTheCard()
        frm.tsbuttonFreeImage.PerformClick()
        Dim img = Item(Of FreePictureBox)(frm.spanelFront, "FreeImage_tabFront0")
        img.Left = 0
        img.Top = frm.spanelFront.Height - img.Height - 1
        ' Trace: Left stays 0 at the edge. The first Down moves from H-h-1 to H-h, and the second
        ' stays at the bottom edge. Right gives 1.
        Run("frmMain_KeyDown", frm, New KeyEventArgs(Keys.Left))
        Run("frmMain_KeyDown", frm, New KeyEventArgs(Keys.Down))
        Run("frmMain_KeyDown", frm, New KeyEventArgs(Keys.Down))
        Run("frmMain_KeyDown", frm, New KeyEventArgs(Keys.Right))
        Assert.Equal(1, img.Left)
        Assert.Equal(frm.spanelFront.Height - img.Height, img.Top)
    End Sub

    <Fact>
    Public Sub TheDesignRowTakesSidesAndOrientationFromTheScreen()
        frm.tscomboSides.SelectedIndex = 1
        frm.tsbuttonLandscape.PerformClick()
        Assert.True(CBool(Run("fnSaveDesignToTable")))
        ' Single requires exactly one row named Design.
        Dim row = CType(Field("dtDesign"), DataTable).Select("Name = 'Design'").Single
        Assert.False(CBool(row("Duplex")))
        Assert.False(CBool(row("Lanscape")))
        ' Zorder -1 sets the design row apart from the item rows.
        Assert.Equal(-1, CInt(row("Zorder")))
    End Sub

End Class
