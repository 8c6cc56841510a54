Imports System.Runtime.Serialization.Formatters.Binary
Imports LockManager

''' <summary>
''' The users' import from an .xlsx (frmImportUsers, frmSheetSelect), card print from a design in
''' "Card designs" (frmCardPrint) and the Card designer started from the main window, on a new site.
''' A timer answers the dialogs: message boxes Yes (their texts are kept), the file dialog with the
''' test's .xlsx, the sheet choice with its first sheet.
''' </summary>
Public Class ImportAndCardPrintTests
    Implements IDisposable

    ''' <summary>
    ''' Test output directory; the Blank Database, Database and Card designs folders used below all
    ''' sit under it.
    ''' </summary>
    Private ReadOnly folder As String = AppDomain.CurrentDomain.BaseDirectory
    ''' <summary>
    ''' Texts of the message boxes the timer answered, in the order they appeared; tests search it
    ''' or read its last entry.
    ''' </summary>
    Private ReadOnly seen As New List(Of String)
    ''' <summary>
    ''' HashSet.Add returns False for a form already in the set, so the tick's filter answers each
    ''' modal form once, even if it is still open on the next tick.
    ''' </summary>
    Private ReadOnly handled As New HashSet(Of Form)
    ''' <summary>
    ''' A Windows Forms timer ticks on the UI thread, so it also fires while a modal dialog's loop
    ''' or a DoEvents call pumps messages; that is how it answers dialogs a test has opened.
    ''' </summary>
    Private WithEvents tmrAnswer As New Timer With {.Interval = 50}
    Private ReadOnly xlsx As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "ImportAndCardPrintTests.xlsx")

    Public Sub New()
        ' Overwriting the copy gives every test instance an empty site database; xUnit builds a
        ' new instance for each Fact.
        File.Copy(Path.Combine(folder, "Blank Database", "AccessLock.accdb"), Path.Combine(folder, "Database", "ImportAndCardPrintTests.accdb"), True)
        ' The site name matches the name of the copied .accdb.
        g_SiteName = "ImportAndCardPrintTests"
        ConnectionStringAccess(g_SiteName)
        Global.LockManager.My.MyApplication.subLoadTexts()
        intOperator = 1
        ' Started last, after the site and texts are ready, so that no dialog is answered before
        ' then.
        tmrAnswer.Start()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The timer stops first so it cannot answer forms while they close; the ToList snapshot is
        ' needed because each Close changes OpenForms.
        tmrAnswer.Stop()
        For Each f In Application.OpenForms.Cast(Of Form).ToList
            f.Close()
        Next
    End Sub

    Private Sub tmrAnswer_Tick(sender As Object, e As EventArgs) Handles tmrAnswer.Tick
        ' ToList because answering a form closes it and so changes OpenForms during the loop; only
        ' modal forms not yet answered are taken.
        For Each f In Application.OpenForms.Cast(Of Form).Where(Function(x) x.Modal AndAlso handled.Add(x)).ToList
            If f.GetType.Name = "MessageBoxForm" Then
                ' Mono's MessageBoxForm keeps its text in the non-public field msgbox_text, read
                ' here by reflection so tests can compare it with resource strings.
                seen.Add(CStr(f.GetType.GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f)))
                ' Setting DialogResult on a modal form ends its loop, and the caller's MessageBox
                ' call returns Yes.
                f.DialogResult = DialogResult.Yes
            ElseIf TypeOf f Is frmSheetSelect Then
                ' Posted with BeginInvoke so the click runs after the tick returns; the form's
                ' first sheet stays chosen.
                f.BeginInvoke(New Action(AddressOf DirectCast(f, frmSheetSelect).btnContinue.PerformClick))
            Else
                ' Mono's file dialog: the file name typed into its box, then Open.
                Dim all = Descendants(f)
                ' The only editable (DropDown-style) combo box in the dialog is taken as its file
                ' name box.
                all.OfType(Of ComboBox).First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = xlsx
                ' The mnemonic ampersand is stripped before the button text is compared with
                ' "Open"; the click is posted so it runs after the tick, once the file name is in
                ' place.
                f.BeginInvoke(New Action(AddressOf all.OfType(Of Button).First(Function(b) b.Text.Replace("&", "") = "Open").PerformClick))
            End If
        Next
    End Sub

    ''' <summary>
    ''' Returns every nested control: first the direct children, then each child's own descendants,
    ''' by recursion. A control with no children yields an empty list.
    ''' </summary>
    Private Shared Function Descendants(ByVal c As Control) As List(Of Control)
        Dim all = c.Controls.Cast(Of Control).ToList
        Return all.Concat(all.SelectMany(Function(x) Descendants(x))).ToList
    End Function

    ''' <summary>
    ''' Runs the query through the program's shared cmd and FillTable, then returns the rows of
    ''' tblTEMP as an array.
    ''' </summary>
    Private Shared Function Rows(ByVal sql As String) As DataRow()
        cmd.CommandText = sql
        FillTable("TEMP")
        Return tblTEMP.Rows.Cast(Of DataRow).ToArray
    End Function

    <Fact>
    Public Sub UsersImportedFromAnXlsxSheetAfterTheCheck()
        ' One sheet, Staff: a header row and six data rows covering a case-only duplicate
        ' (Anna/anna), an empty name, a 51-character name and an empty department.
        AccessDatabaseTests.WriteXlsx(xlsx, "Staff", {({"Full name", "Dept", "Phone"}), ({"Anna", "Sales", "1"}), ({"Boris", "Stock", "2"}),
            ({"anna", "Sales", "3"}), ({"", "Sales", "4"}), ({New String("C"c, 51), "Sales", "5"}), ({"Dora", "", "6"})})
        Dim f As New frmImportUsers
        f.Show()
        ' The timer types the test's .xlsx into the file dialog, then takes the first sheet in the
        ' sheet choice.
        f.btnOpenExcel.PerformClick()
        Assert.Equal("Staff", f.txtExcelSeet.Text)

        ' Without a column for the user name the check stops with its message.
        f.btnCheckData.PerformClick()
        Assert.Contains(Global.LockManager.My.Resources.MissingUserNameColumn, seen)

        ' Mapping-grid rows 0, 1 and 4 get the sheet's Full name, Dept and Phone columns; the
        ' query below shows these rows are the user name, department and phone.
        For Each m In {({0, "Full name Excel"}), ({1, "Dept Excel"}), ({4, "Phone Excel"})}
            f.dgvColumns.Rows(CInt(m(0))).Cells(f.colExcelCol.Index).Value = m(1)
        Next
        f.btnCheckData.PerformClick()
        ' The check passes with errors because some rows are flagged below.
        Assert.Contains(Global.LockManager.My.Resources.DataOKWithErrors, seen)
        With Global.LockManager.My.Resources.ResourceManager
            ' One status per sheet row, in sheet order, with the grid's new row left out. Anna and
            ' anna are both DuplicateName, so the name comparison ignores case and flags both
            ' rows. The empty name is Ignored, and the 51 C's are too long.
            Assert.Equal({"DuplicateName", "WillBeImported", "DuplicateName", "Ignored", "ImportNameTooLong", "WillBeImported"}.Select(Function(k) .GetString(k)),
                         f.dgvExcel.Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow).Select(Function(r) r.Cells(0).Value.ToString))
        End With

        f.btnImport.PerformClick()
        Assert.Contains(Global.LockManager.My.Resources.ImportFinishedOK, seen)
        Dim users = Rows("SELECT USERS.NAME AS UNAME, DEPARTMENTS.NAME AS DNAME, TEL FROM USERS LEFT JOIN DEPARTMENTS ON DEPARTMENTS.REDBR = USERS.DEPARTMENT ORDER BY USERS.REDBR")
        ' Only the two WillBeImported rows reach USERS, in import order (ORDER BY REDBR). Dora's
        ' empty Dept gives the department named Default.
        Assert.Equal({"Boris Stock 2", "Dora Default 6"}, users.Select(Function(r) $"{r("UNAME")} {r("DNAME")} {r("TEL")}"))
    End Sub

    ''' <summary>Pixels darker than mid grey in the card's corner of the page the form draws.</summary>
    Private Shared Function Ink(ByVal f As frmCardPrint) As Integer
        ' A PreviewPrintController renders each page into an image instead of sending it to a
        ' printer; Print runs the form's print handlers.
        Dim pc As New Drawing.Printing.PreviewPrintController
        f.PrintDocument1.PrintController = pc
        f.PrintDocument1.Print()
        ' Single asserts that exactly one page was drawn.
        Dim page = DirectCast(pc.GetPreviewPageInfo().Single().Image, Bitmap)
        ' Counts pixels with brightness below 0.5 in the 300×150 top-left area, where the card's
        ' texts lie. 0 means nothing was drawn, and a longer name gives a larger count.
        Return (From x In Enumerable.Range(0, 300) From y In Enumerable.Range(0, 150) Where page.GetPixel(x, y).GetBrightness < 0.5).Count
    End Function

    <Fact>
    Public Sub DesignFilledWithTheChosenUsersDataAndPrinted()
        ' Two active users (ACTIVE -1, Access's True) valid to 12/31/2030; the second name is
        ' longer, so it prints more dark pixels.
        cmd.CommandText = "INSERT INTO USERS (REDBR,NAME,DEPARTMENT,ACCESSLEVEL,VALIDFROM,VALIDTO,ACTIVE) VALUES (1,'Anna',1,1,#1/1/2026#,#12/31/2030#,-1), (2,'Bartholomew Longname',1,1,#1/1/2026#,#12/31/2030#,-1)"
        ExecuteQuery()
        ' A design as the Card designer saves it: the side, the user's name, the end of validity and two texts.
        Dim design As New DataTable("Design")
        ' Each "Name:Type" pair becomes a column. Type.GetType("System." & type) resolves names
        ' such as Int32 and Byte[]. The order fixes the positions used by the Rows.Add calls
        ' below, and trailing values left out stay null.
        For Each c In ("Name:String FrontSide:Boolean Left:Int32 Top:Int32 Width:Int32 Height:Int32 Tip:Int32 DataItem:String FontName:String FontSize:Single " &
                "FontStyle:Int32 BackgroundImage:Byte[] TextAlign:Int32 FontForeColor:Int32 Zorder:Int32 BackColor:Int32 Lanscape:Boolean Duplex:Boolean " &
                "DateTimeFormat:Int32 DateSeparator:String DateFormat:String Text:String").Split(" "c).Select(Function(x) x.Split(":"c))
            design.Columns.Add(c(0), Type.GetType("System." & c(1)))
        Next
        ' The row named Design carries the page settings: Tip 0, Zorder -1, Lanscape True, Duplex
        ' False.
        design.Rows.Add("Design", Nothing, Nothing, Nothing, Nothing, Nothing, 0, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, -1, Nothing, True, False)
        ' The front panel covers 508×328 from the card's origin at Tip 1.
        design.Rows.Add("spanelFront", True, 0, 0, 508, 328, 1, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, 2, -1)
        design.Rows.Add("Name_tabFront", True, 20, 20, 328, 30, 2, "Name", "DejaVu Sans", 15.75F, 0, Nothing, 1, -16777216, 1, 16777215)
        ' DataItem ValidTo, with DateSeparator "/" and DateFormat "dd,MM,yyyy". The print check
        ' expects 31/12/2030 for a ValidTo of 12/31/2030, so the format's commas come out as the
        ' separator.
        design.Rows.Add("ValidTo_tabFront", True, 20, 90, 328, 30, 3, "ValidTo", "DejaVu Sans", 15.75F, 0, Nothing, 1, -16777216, 0, 16777215, Nothing, Nothing, 0, "/", "dd,MM,yyyy")
        ' Free texts (Tip 5) carry their words in the last column, Text.
        design.Rows.Add("FreeText_tabFront0", True, 20, 150, 400, 45, 5, Nothing, "DejaVu Sans", 20.0F, 0, Nothing, 1, -16777216, 0, 16777215, Nothing, Nothing, Nothing, Nothing, Nothing, "Night porter")
        design.Rows.Add("FreeText_tabFront1", True, 20, 230, 400, 30, 5, Nothing, "DejaVu Sans", 12.0F, 0, Nothing, 1, -16777216, 0, 16777215, Nothing, Nothing, Nothing, Nothing, Nothing, "Visitor pass")
        Directory.CreateDirectory(Path.Combine(folder, "Card designs"))
        Using s = File.Create(Path.Combine(folder, "Card designs", "ImportAndCardPrintTests.idcard"))
            ' Written with BinaryFormatter, which is how an .idcard file is read back as a
            ' DataTable.
            Call New BinaryFormatter().Serialize(s, design)
        End Using

        Dim saved = Path.Combine(folder, "Card designs", "ImportAndCardPrintTests2.idcard")
        ' Deleted first, so the design's appearance in the list shows that the open form noticed
        ' the new file.
        File.Delete(saved)
        Dim f As New frmCardPrint
        f.Show()
        ' Lets the form's load and first paint run before its toolbar is read.
        Application.DoEvents()
        Assert.Equal({"+", "-"}, {f.tsbuttonZoomIn.Text, f.tsbuttonZoomOut.Text})
        ' A design saved while the screen is open is listed.
        File.Copy(Path.Combine(folder, "Card designs", "ImportAndCardPrintTests.idcard"), saved)
        ' Polls up to 50 times, 50 ms apart (about 2.5 s), for the new design to be listed.
        For i = 1 To 50
            Application.DoEvents()
            If f.tscomboDesign.Items.Contains("ImportAndCardPrintTests2") Then Exit For
            Threading.Thread.Sleep(50)
        Next
        Assert.Contains("ImportAndCardPrintTests2", f.tscomboDesign.Items.Cast(Of String))
        f.tscomboDesign.SelectedItem = "ImportAndCardPrintTests"
        ' No user chosen: the page stays empty.
        Assert.Equal(0, Ink(f))
        f.tscomboUser.SelectedItem = "Anna"
        Dim anna = Ink(f)
        f.tscomboUser.SelectedItem = "Bartholomew Longname"
        ' Anna draws something, and strictly less than the longer name: 1 ≤ anna ≤ longer − 1.
        Assert.InRange(anna, 1, Ink(f) - 1)

        ' Print: the page goes to the printer, not to the preview, with every text.
        Dim controllers As New List(Of Type)
        ' Records the controller in use at each print start; Ink left a preview controller on the
        ' document, so this shows the button sets its own.
        AddHandler f.PrintDocument1.BeginPrint, Sub(s, e) controllers.Add(f.PrintDocument1.PrintController.GetType)
        ' The count taken before printing lets TextOfNext read only what this print produces.
        Dim before = PrintedPdf.Count()
        f.tsbuttonPrint.PerformClick()
        Assert.Contains(GetType(Drawing.Printing.StandardPrintController), controllers)
        Dim printed = PrintedPdf.TextOfNext(before)
        ' The last chosen user is printed, with the date in its design format and both free texts.
        For Each item In {"Bartholomew Longname", "31/12/2030", "Night porter", "Visitor pass"}
            Assert.Contains(item, printed)
        Next
        Assert.DoesNotContain(seen, Function(m) m.StartsWith("Error in"))
        ' Closed, it leaves no form open: the program ends when its last form closes.
        f.Close()
        ' After the last form closes, OpenForms must be empty.
        Assert.Empty(Application.OpenForms)
    End Sub

    ''' <summary>
    ''' Numeric folders under /proc are process ids. cmdline identifies the Card designer. The
    ''' parent id is the second field after the last ")" in stat, because the name in parentheses
    ''' may contain spaces. For example "812 (mono) S 640 …" gives "S 640 …" and then 640.
    ''' </summary>
    Private Shared Function DesignerPids() As Dictionary(Of Integer, Integer)
        ' Each running Card designer's process id with its parent's.
        Return Directory.GetDirectories("/proc").Select(Function(d) Path.GetFileName(d)).Where(Function(n) n.All(AddressOf Char.IsDigit)).
            Select(Function(n) New With {.Id = CInt(n), .Cmd = ReadOrEmpty(Function() File.ReadAllText($"/proc/{n}/cmdline")), .Stat = ReadOrEmpty(Function() File.ReadAllText($"/proc/{n}/stat"))}).
            Where(Function(p) p.Cmd.Contains("Card designer.exe") AndAlso p.Stat.Contains(")")).
            ToDictionary(Function(p) p.Id, Function(p) CInt(p.Stat.Substring(p.Stat.LastIndexOf(")"c) + 2).Split(" "c)(1)))
    End Function

    ''' <summary>
    ''' A process can end between the directory listing and the read; its IOException becomes "",
    ''' which the filters above then drop.
    ''' </summary>
    Private Shared Function ReadOrEmpty(ByVal read As Func(Of String)) As String
        Try
            Return read()
        Catch ex As IOException
            Return ""
        End Try
    End Function

    <Fact>
    Public Sub CardDesignItemStartsTheCardDesigner()
        ReadOEM()
        Dim frm As New frmMain
        frm.Show()
        frm.tsbCardDesign.PerformClick()
        ' A designer started by this test process has this process's id as its parent id.
        Dim own = Process.GetCurrentProcess.Id
        Dim started As Integer
        ' Polls up to 100 times, 100 ms apart (about 10 s). FirstOrDefault gives 0 while none is
        ' found.
        For i = 1 To 100
            started = DesignerPids().Where(Function(p) p.Value = own).Select(Function(p) p.Key).FirstOrDefault
            If started <> 0 Then Exit For
            Threading.Thread.Sleep(100)
        Next
        Assert.NotEqual(0, started)
        Using designer = Process.GetProcessById(started)
            ' Still running two seconds later, so it did not quit right after starting.
            Threading.Thread.Sleep(2000)
            Assert.False(designer.HasExited)
            ' Killed and waited for, so it does not outlive the test.
            designer.Kill()
            designer.WaitForExit()
        End Using
        ' No message box, not even an error, appeared.
        Assert.Empty(seen)
    End Sub

End Class
