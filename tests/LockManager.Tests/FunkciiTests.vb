Imports LockManager

''' <summary>
''' modFunkcii: card-block encryption, the hex texts kept in SISTEM, the lock's day and hour
''' texts, the settings kept between starts and the forms' texts from the resources.
''' </summary>
Public Class FunkciiTests

    Private Shared Function Res(ByVal key As String) As String
        Return Global.LockManager.My.Resources.ResourceManager.GetString(key)
    End Function

    <Fact>
    Public Sub EncryptIsAes128AndDecryptGivesTheBlockBack()
        ' FIPS-197 known answer: AES-128, zero key, zero block.
        Assert.Equal("66E94BD4EF8A2C3B884CFA59CA342B2E", modFunkcii.fnArrayToString(modFunkcii.fnEncrypt(New Byte(15) {}, New Byte(15) {})))

        Dim key As Byte() = Enumerable.Range(1, 16).Select(Function(i) CByte(i * 7)).ToArray
        Dim block As Byte() = Enumerable.Range(0, 16).Select(Function(i) CByte(255 - i)).ToArray
        Dim plain As Byte() = CType(block.Clone, Byte())
        Dim cipher As Byte() = modFunkcii.fnEncrypt(block, key)
        ' The block passed in stays as it was (frmChangeSitePass keeps using HEP after encrypting it).
        Assert.Equal(plain, block)
        Assert.NotEqual(plain, cipher)
        Assert.Equal(plain, modFunkcii.fnDecrypt(cipher, key))
    End Sub

    <Fact>
    Public Sub AccessPasswordReadsBackAsItsCallersReadIt()
        ' frmChangeSitePass stores strPass; frmLocks, frmUsers, frmUSBLock take the first three
        ' bytes of fnDecrypt(fnStringToArray(AccessPass), kluc).
        Dim p As stPassword = modFunkcii.fnGeneratePass()
        Dim dec As Byte() = modFunkcii.fnDecrypt(modFunkcii.fnStringToArray(p.strPass), kluc)
        Assert.Equal(p.intPass, dec(0) Or (CInt(dec(1)) << 8) Or (CInt(dec(2)) << 16))
        Assert.NotEqual(0, p.intPass)

        Dim hep As Byte() = Guid.NewGuid.ToByteArray
        Assert.Equal(hep, modFunkcii.fnStringToArray(modFunkcii.fnArrayToString(hep)))
    End Sub

    <Fact>
    Public Sub DaysAndHoursTextsFollowTheLocksBits()
        strMonday = "Mo" : strTuesday = "Tu" : strWednesday = "We" : strThursday = "Th"
        strFriday = "Fr" : strSaturday = "Sa" : strSunday = "Su"
        ' Monday is bit 6, Sunday bit 0 (the day boxes' Tags).
        Assert.Equal("Mo, Fr, Su", modFunkcii.fnWeekdaysStringFromByte(&H45))
        Assert.Equal("", modFunkcii.fnWeekdaysStringFromByte(0))

        ' Hours 8 to 11 and 14, low byte first from index 2.
        Assert.Equal("08-11, 14", modFunkcii.fnValidityHoursStringFromArray({&HFF, &HFF, &H0, &H4F, &H0}, 2))
        Assert.Equal("00-23", modFunkcii.fnValidityHoursStringFromArray({&HFF, &HFF, &HFF}, 0))
        Assert.Equal("00, 23", modFunkcii.fnValidityHoursStringFromArray({&H1, &H0, &H80}, 0))
    End Sub

    <Fact>
    Public Sub SettingsAreKeptBetweenStarts()
        SyncOptions.Folder = "/tmp/repository"
        SyncOptions.ZIPPassword = "zip pass"
        gstrDefaultCardPrinter = "PDF"
        modFunkcii.subSaveSettings()

        SyncOptions.Folder = "" : SyncOptions.ZIPPassword = "" : gstrDefaultCardPrinter = ""
        Global.LockManager.My.Settings.Reload()
        modFunkcii.subGetSettings()
        Assert.Equal("/tmp/repository", SyncOptions.Folder)
        Assert.Equal("zip pass", SyncOptions.ZIPPassword)
        Assert.Equal("PDF", gstrDefaultCardPrinter)
        ' Settings this test never read keep their values (frmUpdate reads these).
        Assert.NotEqual(Date.MinValue, Global.LockManager.My.Settings.AutoCheckLastDate)
        Assert.NotEqual("", Global.LockManager.My.Settings.AutoCheckPeriod)
    End Sub

    <Fact>
    Public Sub FormTextsComeFromTheResources()
        ' frmUsers' designer leaves its title blank.
        Using users As New frmUsers
            Assert.Equal(Res("frmUsers_Text"), users.Text)
        End Using
        ' Controls nested in tab pages and group boxes, tool strip items and their drop-downs, grid
        ' columns; a control with no resource of its name keeps its text.
        Using frm As New Form
            Dim tabs As New TabControl
            Dim page As New TabPage With {.Name = "tabAccess"}
            Dim gb As New GroupBox With {.Name = "gbHours"}
            Dim btn As New Button With {.Name = "btnAdd"}
            Dim txt As New TextBox With {.Name = "txtName", .Text = "kept"}
            gb.Controls.AddRange({btn, txt})
            page.Controls.Add(gb)
            tabs.TabPages.Add(page)
            Dim ts As New ToolStrip
            Dim lang As New ToolStripDropDownButton With {.Name = "tsbLanguage"}
            lang.DropDownItems.Add(New ToolStripMenuItem With {.Name = "tsbEnglish"})
            ts.Items.Add(lang)
            Dim dgv As New DataGridView
            dgv.Columns.Add("colDepartment", "")
            frm.Controls.AddRange({tabs, ts, dgv})

            modFunkcii.subResourcesInitialization(frm, 0, "frmLocks")
            Assert.Equal(Res("frmLocks_Text"), frm.Text)
            Assert.Equal(Res("tabAccess"), page.Text)
            Assert.Equal(Res("gbHours"), gb.Text)
            Assert.Equal(Res("btnAdd"), btn.Text)
            Assert.Equal("kept", txt.Text)
            Assert.Equal(Res("tsbLanguage"), lang.Text)
            Assert.Equal(Res("tsbEnglish"), lang.DropDownItems(0).Text)
            Assert.Equal(Res("colDepartment"), dgv.Columns(0).HeaderText)
        End Using
    End Sub
End Class
