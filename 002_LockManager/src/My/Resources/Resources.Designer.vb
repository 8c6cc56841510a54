Namespace My.Resources

    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "17.0.0.0"), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Private resourceCulture As Global.System.Globalization.CultureInfo

        '''<summary>
        '''  Returns the cached ResourceManager instance used by this class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("LockManager.Resources", GetType(Resources).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property

        '''<summary>
        '''  Overrides the current thread's CurrentUICulture property for all
        '''  resource lookups using this strongly typed resource class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set(ByVal value As Global.System.Globalization.CultureInfo)
                resourceCulture = value
            End Set
        End Property

        Friend ReadOnly Property access() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("access", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Add() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Add", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Add_access_level() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Add_access_level", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property add_blacklist() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("add_blacklist", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Add_user() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Add_user", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Added() As String
            Get
                Return ResourceManager.GetString("Added", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property AddingUsers() As String
            Get
                Return ResourceManager.GetString("AddingUsers", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property AllCardTypes() As String
            Get
                Return ResourceManager.GetString("AllCardTypes", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property AutoCheck() As String
            Get
                Return ResourceManager.GetString("AutoCheck", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property AutomaticActions0() As String
            Get
                Return ResourceManager.GetString("AutomaticActions0", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property AutomaticActions166() As String
            Get
                Return ResourceManager.GetString("AutomaticActions166", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property AutomaticActions168() As String
            Get
                Return ResourceManager.GetString("AutomaticActions168", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property AutomaticActions170() As String
            Get
                Return ResourceManager.GetString("AutomaticActions170", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property AutomaticActions175() As String
            Get
                Return ResourceManager.GetString("AutomaticActions175", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property AutomaticActions200() As String
            Get
                Return ResourceManager.GetString("AutomaticActions200", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property AutomaticActions204() As String
            Get
                Return ResourceManager.GetString("AutomaticActions204", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property AutomaticActions207() As String
            Get
                Return ResourceManager.GetString("AutomaticActions207", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property backup() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("backup", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property BackupFileDate() As String
            Get
                Return ResourceManager.GetString("BackupFileDate", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Badmessagechecksum() As String
            Get
                Return ResourceManager.GetString("Badmessagechecksum", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property battery() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("battery", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Blacklist() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Blacklist", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property blacklist_User() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("blacklist_User", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property BlacklistmemoryIsfull() As String
            Get
                Return ResourceManager.GetString("BlacklistmemoryIsfull", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property btnAccessLevels() As String
            Get
                Return ResourceManager.GetString("btnAccessLevels", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property btnAdd() As String
            Get
                Return ResourceManager.GetString("btnAdd", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property btnAddBL() As String
            Get
                Return ResourceManager.GetString("btnAddBL", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property btnAddPicture() As String
            Get
                Return ResourceManager.GetString("btnAddPicture", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property btnApply() As String
            Get
                Return ResourceManager.GetString("btnApply", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property btnApplyFilter() As String
            Get
                Return ResourceManager.GetString("btnApplyFilter", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property btnBackup() As String
            Get
                Return ResourceManager.GetString("btnBackup", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property btnBlacklistCard() As String
            Get
                Return ResourceManager.GetString("btnBlacklistCard", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property btnCancel() As String
            Get
                Return ResourceManager.GetString("btnCancel", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property btnCard() As String
            Get
                Return ResourceManager.GetString("btnCard", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property btnCardList() As String
            Get
                Return ResourceManager.GetString("btnCardList", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property btnCards() As String
            Get
                Return ResourceManager.GetString("btnCards", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property btnChangeOperator() As String
            Get
                Return ResourceManager.GetString("btnChangeOperator", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property btnChangePass() As String
            Get
                Return ResourceManager.GetString("btnChangePass", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property btnCheckAllOper() As String
            Get
                Return ResourceManager.GetString("btnCheckAllOper", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property btnCheckDays() As String
            Get
                Return ResourceManager.GetString("btnCheckDays", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property btnCheckEvents() As String
            Get
                Return ResourceManager.GetString("btnCheckEvents", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property btnCheckHours() As String
            Get
                Return ResourceManager.GetString("btnCheckHours", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property btnCheckLocks() As String
            Get
                Return ResourceManager.GetString("btnCheckLocks", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property btnClear() As String
            Get
                Return ResourceManager.GetString("btnClear", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property btnClearBL() As String
            Get
                Return ResourceManager.GetString("btnClearBL", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property btnCLearCard() As String
            Get
                Return ResourceManager.GetString("btnCLearCard", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property btnClockCard() As String
            Get
                Return ResourceManager.GetString("btnClockCard", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property btnCompact() As String
            Get
                Return ResourceManager.GetString("btnCompact", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property btnConfigCard() As String
            Get
                Return ResourceManager.GetString("btnConfigCard", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property btnConnect() As String
            Get
                Return ResourceManager.GetString("btnConnect", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property btnCreatePass() As String
            Get
                Return ResourceManager.GetString("btnCreatePass", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property btnCredit() As String
            Get
                Return ResourceManager.GetString("btnCredit", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property btnCreditHistory() As String
            Get
                Return ResourceManager.GetString("btnCreditHistory", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property btnDBManag() As String
            Get
                Return ResourceManager.GetString("btnDBManag", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property btnDel() As String
            Get
                Return ResourceManager.GetString("btnDel", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property btnDelete() As String
            Get
                Return ResourceManager.GetString("btnDelete", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property btnDepartments() As String
            Get
                Return ResourceManager.GetString("btnDepartments", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property btnDisable() As String
            Get
                Return ResourceManager.GetString("btnDisable", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property btnEdit() As String
            Get
                Return ResourceManager.GetString("btnEdit", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property btnEnable() As String
            Get
                Return ResourceManager.GetString("btnEnable", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property btnExit() As String
            Get
                Return ResourceManager.GetString("btnExit", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property btnFilter() As String
            Get
                Return ResourceManager.GetString("btnFilter", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property btnFirmwareUpdate() As String
            Get
                Return ResourceManager.GetString("btnFirmwareUpdate", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property btnGetBL() As String
            Get
                Return ResourceManager.GetString("btnGetBL", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property btnGetDateTime() As String
            Get
                Return ResourceManager.GetString("btnGetDateTime", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property btnGetEvents() As String
            Get
                Return ResourceManager.GetString("btnGetEvents", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property btnHelp() As String
            Get
                Return ResourceManager.GetString("btnHelp", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property btnHistory() As String
            Get
                Return ResourceManager.GetString("btnHistory", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property btnInit() As String
            Get
                Return ResourceManager.GetString("btnInit", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property btnInitCard() As String
            Get
                Return ResourceManager.GetString("btnInitCard", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property btnLanguage() As String
            Get
                Return ResourceManager.GetString("btnLanguage", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property btnLocks() As String
            Get
                Return ResourceManager.GetString("btnLocks", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property btnLogin() As String
            Get
                Return ResourceManager.GetString("btnLogin", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property btnManageCredit() As String
            Get
                Return ResourceManager.GetString("btnManageCredit", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property btnOpen() As String
            Get
                Return ResourceManager.GetString("btnOpen", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property btnOpenExcelFile() As String
            Get
                Return ResourceManager.GetString("btnOpenExcelFile", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property btnOperators() As String
            Get
                Return ResourceManager.GetString("btnOperators", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property btnOptions() As String
            Get
                Return ResourceManager.GetString("btnOptions", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property btnPassCard() As String
            Get
                Return ResourceManager.GetString("btnPassCard", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property btnPrint() As String
            Get
                Return ResourceManager.GetString("btnPrint", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property btnPrintBLEvents() As String
            Get
                Return ResourceManager.GetString("btnPrintBLEvents", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property btnReadCard() As String
            Get
                Return ResourceManager.GetString("btnReadCard", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property btnReadEvents() As String
            Get
                Return ResourceManager.GetString("btnReadEvents", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property btnRemoveAllBL() As String
            Get
                Return ResourceManager.GetString("btnRemoveAllBL", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property btnRemoveBL() As String
            Get
                Return ResourceManager.GetString("btnRemoveBL", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property btnRemovePicture() As String
            Get
                Return ResourceManager.GetString("btnRemovePicture", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property btnReplace() As String
            Get
                Return ResourceManager.GetString("btnReplace", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property btnReports() As String
            Get
                Return ResourceManager.GetString("btnReports", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property btnReset() As String
            Get
                Return ResourceManager.GetString("btnReset", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property btnRestoreDB() As String
            Get
                Return ResourceManager.GetString("btnRestoreDB", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property btnRevert() As String
            Get
                Return ResourceManager.GetString("btnRevert", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property btnSave() As String
            Get
                Return ResourceManager.GetString("btnSave", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property btnSaveExit() As String
            Get
                Return ResourceManager.GetString("btnSaveExit", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property btnSavePasswordOper() As String
            Get
                Return ResourceManager.GetString("btnSavePasswordOper", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property btnSearch() As String
            Get
                Return ResourceManager.GetString("btnSearch", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property btnSetDateTime() As String
            Get
                Return ResourceManager.GetString("btnSetDateTime", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property btnSetup() As String
            Get
                Return ResourceManager.GetString("btnSetup", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property btnShow() As String
            Get
                Return ResourceManager.GetString("btnShow", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property btnShowAll() As String
            Get
                Return ResourceManager.GetString("btnShowAll", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property btnSystem() As String
            Get
                Return ResourceManager.GetString("btnSystem", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property btnUncheckAllOper() As String
            Get
                Return ResourceManager.GetString("btnUncheckAllOper", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property btnUncheckDays() As String
            Get
                Return ResourceManager.GetString("btnUncheckDays", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property btnUncheckEvents() As String
            Get
                Return ResourceManager.GetString("btnUncheckEvents", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property btnUncheckHours() As String
            Get
                Return ResourceManager.GetString("btnUncheckHours", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property btnUncheckLocks() As String
            Get
                Return ResourceManager.GetString("btnUncheckLocks", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property btnUpdate() As String
            Get
                Return ResourceManager.GetString("btnUpdate", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property btnUploadBL() As String
            Get
                Return ResourceManager.GetString("btnUploadBL", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property btnUploadConfig() As String
            Get
                Return ResourceManager.GetString("btnUploadConfig", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property btnUsers() As String
            Get
                Return ResourceManager.GetString("btnUsers", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property btnVStyle() As String
            Get
                Return ResourceManager.GetString("btnVStyle", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property camera() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("camera", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property camera16() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("camera16", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property CannotReadCard() As String
            Get
                Return ResourceManager.GetString("CannotReadCard", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property card() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card1", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("card2", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property CardDesign() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("CardDesign", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Carddoesnotexistorblacklistisexpired() As String
            Get
                Return ResourceManager.GetString("Carddoesnotexistorblacklistisexpired", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CardErased() As String
            Get
                Return ResourceManager.GetString("CardErased", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CardIsBlacklisted() As String
            Get
                Return ResourceManager.GetString("CardIsBlacklisted", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property cardList() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cardList", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property CardPrint() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("CardPrint", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property cards() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cards", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property CardSetupOK() As String
            Get
                Return ResourceManager.GetString("CardSetupOK", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CardType1() As String
            Get
                Return ResourceManager.GetString("CardType1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CardType2() As String
            Get
                Return ResourceManager.GetString("CardType2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CardTypeWrong() As String
            Get
                Return ResourceManager.GetString("CardTypeWrong", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property cbAdd() As String
            Get
                Return ResourceManager.GetString("cbAdd", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property cbAL() As String
            Get
                Return ResourceManager.GetString("cbAL", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property cbAll() As String
            Get
                Return ResourceManager.GetString("cbAll", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property cbAllA() As String
            Get
                Return ResourceManager.GetString("cbAllA", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property cbAllB() As String
            Get
                Return ResourceManager.GetString("cbAllB", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property cbAllD() As String
            Get
                Return ResourceManager.GetString("cbAllD", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property cbAllE() As String
            Get
                Return ResourceManager.GetString("cbAllE", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property cbAllEventDoor() As String
            Get
                Return ResourceManager.GetString("cbAllEventDoor", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property cbAllEventUser() As String
            Get
                Return ResourceManager.GetString("cbAllEventUser", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property cbAllF() As String
            Get
                Return ResourceManager.GetString("cbAllF", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property cbAllGuest() As String
            Get
                Return ResourceManager.GetString("cbAllGuest", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property cbAllO() As String
            Get
                Return ResourceManager.GetString("cbAllO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property cbAllOpPLog() As String
            Get
                Return ResourceManager.GetString("cbAllOpPLog", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property cbAllR() As String
            Get
                Return ResourceManager.GetString("cbAllR", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property cbAllU() As String
            Get
                Return ResourceManager.GetString("cbAllU", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property cbBacklight() As String
            Get
                Return ResourceManager.GetString("cbBacklight", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property cbBlacklist() As String
            Get
                Return ResourceManager.GetString("cbBlacklist", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property cbCards() As String
            Get
                Return ResourceManager.GetString("cbCards", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property cbCardValidity() As String
            Get
                Return ResourceManager.GetString("cbCardValidity", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property cbChangePassword() As String
            Get
                Return ResourceManager.GetString("cbChangePassword", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property cbCleanRoomInput() As String
            Get
                Return ResourceManager.GetString("cbCleanRoomInput", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property cbClock() As String
            Get
                Return ResourceManager.GetString("cbClock", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property cbClose() As String
            Get
                Return ResourceManager.GetString("cbClose", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property cbCredit() As String
            Get
                Return ResourceManager.GetString("cbCredit", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property cbCurrentGuest() As String
            Get
                Return ResourceManager.GetString("cbCurrentGuest", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property cbDays() As String
            Get
                Return ResourceManager.GetString("cbDays", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property cbDBManag() As String
            Get
                Return ResourceManager.GetString("cbDBManag", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property cbDisable() As String
            Get
                Return ResourceManager.GetString("cbDisable", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property cbDnD() As String
            Get
                Return ResourceManager.GetString("cbDnD", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property cbDST() As String
            Get
                Return ResourceManager.GetString("cbDST", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property cbEnable() As String
            Get
                Return ResourceManager.GetString("cbEnable", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property cbEnabled() As String
            Get
                Return ResourceManager.GetString("cbEnabled", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property cbExpired() As String
            Get
                Return ResourceManager.GetString("cbExpired", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property cbFriday() As String
            Get
                Return ResourceManager.GetString("cbFriday", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property cbGuestLodge() As String
            Get
                Return ResourceManager.GetString("cbGuestLodge", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property cbHandleLock() As String
            Get
                Return ResourceManager.GetString("cbHandleLock", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property cbHardware() As String
            Get
                Return ResourceManager.GetString("cbHardware", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property cbHolidays() As String
            Get
                Return ResourceManager.GetString("cbHolidays", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property cbHours() As String
            Get
                Return ResourceManager.GetString("cbHours", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property cbKeyLock() As String
            Get
                Return ResourceManager.GetString("cbKeyLock", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property cbLockEnabled() As String
            Get
                Return ResourceManager.GetString("cbLockEnabled", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property cbLocks() As String
            Get
                Return ResourceManager.GetString("cbLocks", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property cbLodged() As String
            Get
                Return ResourceManager.GetString("cbLodged", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property cbLodging() As String
            Get
                Return ResourceManager.GetString("cbLodging", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property cbMonday() As String
            Get
                Return ResourceManager.GetString("cbMonday", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property cbNothing() As String
            Get
                Return ResourceManager.GetString("cbNothing", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property cboClose() As String
            Get
                Return ResourceManager.GetString("cboClose", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property cboNothing() As String
            Get
                Return ResourceManager.GetString("cboNothing", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property cboOpen() As String
            Get
                Return ResourceManager.GetString("cboOpen", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property cbOpen() As String
            Get
                Return ResourceManager.GetString("cbOpen", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property cbOperators() As String
            Get
                Return ResourceManager.GetString("cbOperators", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property cbPasswordCard() As String
            Get
                Return ResourceManager.GetString("cbPasswordCard", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property cbPermanent() As String
            Get
                Return ResourceManager.GetString("cbPermanent", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property cbPowerCard() As String
            Get
                Return ResourceManager.GetString("cbPowerCard", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property cbPRCard() As String
            Get
                Return ResourceManager.GetString("cbPRCard", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property cbProgramLog() As String
            Get
                Return ResourceManager.GetString("cbProgramLog", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property cbPushButton() As String
            Get
                Return ResourceManager.GetString("cbPushButton", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property cbRelayActivated() As String
            Get
                Return ResourceManager.GetString("cbRelayActivated", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property cbRemove() As String
            Get
                Return ResourceManager.GetString("cbRemove", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property cbReports() As String
            Get
                Return ResourceManager.GetString("cbReports", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property cbRestoreMain() As String
            Get
                Return ResourceManager.GetString("cbRestoreMain", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property cbSaturday() As String
            Get
                Return ResourceManager.GetString("cbSaturday", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property cbSchedule() As String
            Get
                Return ResourceManager.GetString("cbSchedule", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property cbSelectAllLocks() As String
            Get
                Return ResourceManager.GetString("cbSelectAllLocks", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property cbSites() As String
            Get
                Return ResourceManager.GetString("cbSites", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property cbSunday() As String
            Get
                Return ResourceManager.GetString("cbSunday", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property cbSundayHoliday() As String
            Get
                Return ResourceManager.GetString("cbSundayHoliday", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property cbSystem() As String
            Get
                Return ResourceManager.GetString("cbSystem", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property cbThursday() As String
            Get
                Return ResourceManager.GetString("cbThursday", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property cbTimeAlarm() As String
            Get
                Return ResourceManager.GetString("cbTimeAlarm", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property cbToggle() As String
            Get
                Return ResourceManager.GetString("cbToggle", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property cbTuesday() As String
            Get
                Return ResourceManager.GetString("cbTuesday", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property cbUpdateTime() As String
            Get
                Return ResourceManager.GetString("cbUpdateTime", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property cbUsers() As String
            Get
                Return ResourceManager.GetString("cbUsers", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property cbValid() As String
            Get
                Return ResourceManager.GetString("cbValid", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property cbWednesday() As String
            Get
                Return ResourceManager.GetString("cbWednesday", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property change_password() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("change_password", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ChangeEncryptionKey() As String
            Get
                Return ResourceManager.GetString("ChangeEncryptionKey", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ChangeFWQuestion() As String
            Get
                Return ResourceManager.GetString("ChangeFWQuestion", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ChangeOperator() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ChangeOperator", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ChangePass() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ChangePass", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property CheckImportdata() As String
            Get
                Return ResourceManager.GetString("CheckImportdata", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CheckingAddress() As String
            Get
                Return ResourceManager.GetString("CheckingAddress", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CheckingAL() As String
            Get
                Return ResourceManager.GetString("CheckingAL", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CheckingDepartments() As String
            Get
                Return ResourceManager.GetString("CheckingDepartments", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CheckingDetails() As String
            Get
                Return ResourceManager.GetString("CheckingDetails", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CheckingDetails1() As String
            Get
                Return ResourceManager.GetString("CheckingDetails1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CheckingEmail() As String
            Get
                Return ResourceManager.GetString("CheckingEmail", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CheckingEmployeeID() As String
            Get
                Return ResourceManager.GetString("CheckingEmployeeID", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CheckingJobTitle() As String
            Get
                Return ResourceManager.GetString("CheckingJobTitle", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CheckingNames() As String
            Get
                Return ResourceManager.GetString("CheckingNames", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CheckingPhone() As String
            Get
                Return ResourceManager.GetString("CheckingPhone", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CheckingStart() As String
            Get
                Return ResourceManager.GetString("CheckingStart", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ChecksoftwareUpdate() As String
            Get
                Return ResourceManager.GetString("ChecksoftwareUpdate", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property chkBAvailable() As String
            Get
                Return ResourceManager.GetString("chkBAvailable", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property chkBlacklisted() As String
            Get
                Return ResourceManager.GetString("chkBlacklisted", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property chkPrivacy() As String
            Get
                Return ResourceManager.GetString("chkPrivacy", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property chkPrivacyOverride() As String
            Get
                Return ResourceManager.GetString("chkPrivacyOverride", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property chkResetPrivacyOnCardAccess() As String
            Get
                Return ResourceManager.GetString("chkResetPrivacyOnCardAccess", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property chkResetPrivacyOnOpenDoor() As String
            Get
                Return ResourceManager.GetString("chkResetPrivacyOnOpenDoor", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property clear() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("clear", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property clear_blacklist() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("clear_blacklist", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property clear_card() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("clear_card", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property clock_card() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("clock_card", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property close() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("close", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property close_menu() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("close_menu", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property close1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("close1", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property CloseX() As String
            Get
                Return ResourceManager.GetString("CloseX", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property colBlacklistDate() As String
            Get
                Return ResourceManager.GetString("colBlacklistDate", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property colBlacklistedUntil() As String
            Get
                Return ResourceManager.GetString("colBlacklistedUntil", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property colCard_ID() As String
            Get
                Return ResourceManager.GetString("colCard_ID", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property colDepartment() As String
            Get
                Return ResourceManager.GetString("colDepartment", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property colSelect() As String
            Get
                Return ResourceManager.GetString("colSelect", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Commandrejected() As String
            Get
                Return ResourceManager.GetString("Commandrejected", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property compact() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("compact", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property compact1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("compact1", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property connect() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("connect", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property connect1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("connect1", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property connecttolock() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("connecttolock", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ContinueQuestion() As String
            Get
                Return ResourceManager.GetString("ContinueQuestion", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property database_setup() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("database_setup", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property DatabaseUpdatedText() As String
            Get
                Return ResourceManager.GetString("DatabaseUpdatedText", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property DatabaseUploadedText() As String
            Get
                Return ResourceManager.GetString("DatabaseUploadedText", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property DataOKForImport() As String
            Get
                Return ResourceManager.GetString("DataOKForImport", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property DataOKWithErrors() As String
            Get
                Return ResourceManager.GetString("DataOKWithErrors", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Days() As String
            Get
                Return ResourceManager.GetString("Days", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property DBManag() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("DBManag", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property DBWillBeReplacedWarning() As String
            Get
                Return ResourceManager.GetString("DBWillBeReplacedWarning", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property DefaultAccessLevel() As String
            Get
                Return ResourceManager.GetString("DefaultAccessLevel", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property DefaultDepartment() As String
            Get
                Return ResourceManager.GetString("DefaultDepartment", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Delete() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Delete", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property delete_data() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("delete_data", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Department() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Department", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property department1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("department1", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property DesktopReader() As String
            Get
                Return ResourceManager.GetString("DesktopReader", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property DesktopReaderNotConnected() As String
            Get
                Return ResourceManager.GetString("DesktopReaderNotConnected", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property dgvTokens() As String
            Get
                Return ResourceManager.GetString("dgvTokens", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Disable() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Disable", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Download1() As String
            Get
                Return ResourceManager.GetString("Download1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property DuplicateName() As String
            Get
                Return ResourceManager.GetString("DuplicateName", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Edit() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Edit", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Edit1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Edit1", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Enable() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Enable", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property EraseCard() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("EraseCard", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property EraseCard1() As String
            Get
                Return ResourceManager.GetString("EraseCard1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ErrorWritingBlock() As String
            Get
                Return ResourceManager.GetString("ErrorWritingBlock", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property eventcard() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("eventcard", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Events() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Events", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Events1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Events1", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ExcelColumn() As String
            Get
                Return ResourceManager.GetString("ExcelColumn", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property exit_48() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("exit_48", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property exit_door() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("exit_door", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property exit_program() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("exit_program", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property exitX() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("exitX", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property FailReadingSettings() As String
            Get
                Return ResourceManager.GetString("FailReadingSettings", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FailSaveSettings() As String
            Get
                Return ResourceManager.GetString("FailSaveSettings", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FailToGetUpdate() As String
            Get
                Return ResourceManager.GetString("FailToGetUpdate", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Firmware() As String
            Get
                Return ResourceManager.GetString("Firmware", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property firmware_update() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("firmware_update", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property FirmwareNotice() As String
            Get
                Return ResourceManager.GetString("FirmwareNotice", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FirmwareUpgrade() As String
            Get
                Return ResourceManager.GetString("FirmwareUpgrade", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Formatcard() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Formatcard", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Formatcard1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Formatcard1", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property frmAbout_Text() As String
            Get
                Return ResourceManager.GetString("frmAbout_Text", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property frmAccessLevels_dgvALCol0() As String
            Get
                Return ResourceManager.GetString("frmAccessLevels_dgvALCol0", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property frmAccessLevels_dgvALCol1() As String
            Get
                Return ResourceManager.GetString("frmAccessLevels_dgvALCol1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property frmAccessLevels_dgvLockCol0() As String
            Get
                Return ResourceManager.GetString("frmAccessLevels_dgvLockCol0", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property frmAccessLevels_dgvLockCol1() As String
            Get
                Return ResourceManager.GetString("frmAccessLevels_dgvLockCol1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property frmAccessLevels_dgvLockCol2() As String
            Get
                Return ResourceManager.GetString("frmAccessLevels_dgvLockCol2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property frmAccessLevels_Text() As String
            Get
                Return ResourceManager.GetString("frmAccessLevels_Text", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property frmBlackList_dgvCards0() As String
            Get
                Return ResourceManager.GetString("frmBlackList_dgvCards0", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property frmBlackList_dgvCards1() As String
            Get
                Return ResourceManager.GetString("frmBlackList_dgvCards1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property frmBlackList_dgvCards2() As String
            Get
                Return ResourceManager.GetString("frmBlackList_dgvCards2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property frmBlackList_dgvCards3() As String
            Get
                Return ResourceManager.GetString("frmBlackList_dgvCards3", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property frmBlackList_dgvCards4() As String
            Get
                Return ResourceManager.GetString("frmBlackList_dgvCards4", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property frmBlackList_dgvCards5() As String
            Get
                Return ResourceManager.GetString("frmBlackList_dgvCards5", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property frmBlackList_dgvCards6() As String
            Get
                Return ResourceManager.GetString("frmBlackList_dgvCards6", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property frmBlackList_dgvCards7() As String
            Get
                Return ResourceManager.GetString("frmBlackList_dgvCards7", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property frmBlacklistCard_Text() As String
            Get
                Return ResourceManager.GetString("frmBlacklistCard_Text", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property frmCards_Text() As String
            Get
                Return ResourceManager.GetString("frmCards_Text", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property frmChangeHEP_Text() As String
            Get
                Return ResourceManager.GetString("frmChangeHEP_Text", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property frmChangeSitePass_Text() As String
            Get
                Return ResourceManager.GetString("frmChangeSitePass_Text", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property frmClearCard_Text() As String
            Get
                Return ResourceManager.GetString("frmClearCard_Text", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property frmClockCard_Text() As String
            Get
                Return ResourceManager.GetString("frmClockCard_Text", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property frmCredit_Text() As String
            Get
                Return ResourceManager.GetString("frmCredit_Text", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property frmCreditHistory_dgvCreditCol0() As String
            Get
                Return ResourceManager.GetString("frmCreditHistory_dgvCreditCol0", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property frmCreditHistory_dgvCreditCol1() As String
            Get
                Return ResourceManager.GetString("frmCreditHistory_dgvCreditCol1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property frmCreditHistory_dgvCreditCol2() As String
            Get
                Return ResourceManager.GetString("frmCreditHistory_dgvCreditCol2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property frmCreditHistory_dgvCreditCol3() As String
            Get
                Return ResourceManager.GetString("frmCreditHistory_dgvCreditCol3", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property frmCreditHistory_Text() As String
            Get
                Return ResourceManager.GetString("frmCreditHistory_Text", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property frmDatabase_Text() As String
            Get
                Return ResourceManager.GetString("frmDatabase_Text", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property frmDepartments_dgvDepartmentsCol0() As String
            Get
                Return ResourceManager.GetString("frmDepartments_dgvDepartmentsCol0", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property frmDepartments_dgvDepartmentsCol1() As String
            Get
                Return ResourceManager.GetString("frmDepartments_dgvDepartmentsCol1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property frmDepartments_Text() As String
            Get
                Return ResourceManager.GetString("frmDepartments_Text", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property frmEventCollectCard_Text() As String
            Get
                Return ResourceManager.GetString("frmEventCollectCard_Text", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property frmHolidays_dgvHolidaysCol0() As String
            Get
                Return ResourceManager.GetString("frmHolidays_dgvHolidaysCol0", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property frmHolidays_dgvHolidaysCol1() As String
            Get
                Return ResourceManager.GetString("frmHolidays_dgvHolidaysCol1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property frmHolidays_dgvHolidaysCol2() As String
            Get
                Return ResourceManager.GetString("frmHolidays_dgvHolidaysCol2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property frmHolidays_dgvHolidaysCol3() As String
            Get
                Return ResourceManager.GetString("frmHolidays_dgvHolidaysCol3", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property frmHolidays_dgvHolidaysCol4() As String
            Get
                Return ResourceManager.GetString("frmHolidays_dgvHolidaysCol4", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property frmHolidays_text() As String
            Get
                Return ResourceManager.GetString("frmHolidays_text", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property frmLift_Text() As String
            Get
                Return ResourceManager.GetString("frmLift_Text", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property frmLocks_dgvAutoOpenCol0() As String
            Get
                Return ResourceManager.GetString("frmLocks_dgvAutoOpenCol0", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property frmLocks_dgvAutoOpenCol1() As String
            Get
                Return ResourceManager.GetString("frmLocks_dgvAutoOpenCol1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property frmLocks_dgvAutoOpenCol2() As String
            Get
                Return ResourceManager.GetString("frmLocks_dgvAutoOpenCol2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property frmLocks_dgvAutoOpenCol3() As String
            Get
                Return ResourceManager.GetString("frmLocks_dgvAutoOpenCol3", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property frmLocks_dgvAutoOpenCol4() As String
            Get
                Return ResourceManager.GetString("frmLocks_dgvAutoOpenCol4", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property frmLocks_dgvAutoOpenCol5() As String
            Get
                Return ResourceManager.GetString("frmLocks_dgvAutoOpenCol5", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property frmLocks_dgvAutoOpenCol6() As String
            Get
                Return ResourceManager.GetString("frmLocks_dgvAutoOpenCol6", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property frmLocks_dgvAutoOpenCol7() As String
            Get
                Return ResourceManager.GetString("frmLocks_dgvAutoOpenCol7", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property frmLocks_dgvAutoOpenCol8() As String
            Get
                Return ResourceManager.GetString("frmLocks_dgvAutoOpenCol8", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property frmLocks_dgvLockCol0() As String
            Get
                Return ResourceManager.GetString("frmLocks_dgvLockCol0", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property frmLocks_dgvLockCol1() As String
            Get
                Return ResourceManager.GetString("frmLocks_dgvLockCol1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property frmLocks_dgvLockCol2() As String
            Get
                Return ResourceManager.GetString("frmLocks_dgvLockCol2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property frmLocks_dgvLockCol3() As String
            Get
                Return ResourceManager.GetString("frmLocks_dgvLockCol3", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property frmLocks_Text() As String
            Get
                Return ResourceManager.GetString("frmLocks_Text", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property frmLogin_Text() As String
            Get
                Return ResourceManager.GetString("frmLogin_Text", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property frmOperators_dgvOperatorsCol0() As String
            Get
                Return ResourceManager.GetString("frmOperators_dgvOperatorsCol0", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property frmOperators_dgvOperatorsCol1() As String
            Get
                Return ResourceManager.GetString("frmOperators_dgvOperatorsCol1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property frmOperators_Text() As String
            Get
                Return ResourceManager.GetString("frmOperators_Text", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property frmOptions_Text() As String
            Get
                Return ResourceManager.GetString("frmOptions_Text", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property frmPrint() As String
            Get
                Return ResourceManager.GetString("frmPrint", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property frmPrintOptions_Text() As String
            Get
                Return ResourceManager.GetString("frmPrintOptions_Text", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property frmReadCard_Text() As String
            Get
                Return ResourceManager.GetString("frmReadCard_Text", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property frmReports_Text() As String
            Get
                Return ResourceManager.GetString("frmReports_Text", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property frmRestoreDB_dgvRestoreCol0() As String
            Get
                Return ResourceManager.GetString("frmRestoreDB_dgvRestoreCol0", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property frmRestoreDB_dgvRestoreCol1() As String
            Get
                Return ResourceManager.GetString("frmRestoreDB_dgvRestoreCol1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property frmRestoreDB_Text() As String
            Get
                Return ResourceManager.GetString("frmRestoreDB_Text", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property frmSite_dgvSiteCol0() As String
            Get
                Return ResourceManager.GetString("frmSite_dgvSiteCol0", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property frmSite_dgvSiteCol1() As String
            Get
                Return ResourceManager.GetString("frmSite_dgvSiteCol1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property frmSite_Text() As String
            Get
                Return ResourceManager.GetString("frmSite_Text", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property frmTokens_dgvTokensCol0() As String
            Get
                Return ResourceManager.GetString("frmTokens_dgvTokensCol0", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property frmTokens_dgvTokensCol1() As String
            Get
                Return ResourceManager.GetString("frmTokens_dgvTokensCol1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property frmUSBLock_Text() As String
            Get
                Return ResourceManager.GetString("frmUSBLock_Text", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property frmUsers_dgvLockCol0() As String
            Get
                Return ResourceManager.GetString("frmUsers_dgvLockCol0", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property frmUsers_dgvLockCol1() As String
            Get
                Return ResourceManager.GetString("frmUsers_dgvLockCol1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property frmUsers_dgvLockCol2() As String
            Get
                Return ResourceManager.GetString("frmUsers_dgvLockCol2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property frmUsers_dgvUsersCol0() As String
            Get
                Return ResourceManager.GetString("frmUsers_dgvUsersCol0", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property frmUsers_dgvUsersCol1() As String
            Get
                Return ResourceManager.GetString("frmUsers_dgvUsersCol1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property frmUsers_dgvUsersCol2() As String
            Get
                Return ResourceManager.GetString("frmUsers_dgvUsersCol2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property frmUsers_Text() As String
            Get
                Return ResourceManager.GetString("frmUsers_Text", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property frmUsersFilter_Text() As String
            Get
                Return ResourceManager.GetString("frmUsersFilter_Text", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FWWarning104_1() As String
            Get
                Return ResourceManager.GetString("FWWarning104_1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FWWarning104_2() As String
            Get
                Return ResourceManager.GetString("FWWarning104_2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FWWarning104_3() As String
            Get
                Return ResourceManager.GetString("FWWarning104_3", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property gbAction() As String
            Get
                Return ResourceManager.GetString("gbAction", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property gbActionEvent() As String
            Get
                Return ResourceManager.GetString("gbActionEvent", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property gbAdd() As String
            Get
                Return ResourceManager.GetString("gbAdd", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property gbAddAL() As String
            Get
                Return ResourceManager.GetString("gbAddAL", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property gbAddNew() As String
            Get
                Return ResourceManager.GetString("gbAddNew", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property gbAL() As String
            Get
                Return ResourceManager.GetString("gbAL", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property gbAutoOpen() As String
            Get
                Return ResourceManager.GetString("gbAutoOpen", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property gbbattery() As String
            Get
                Return ResourceManager.GetString("gbbattery", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property gbBlacklist() As String
            Get
                Return ResourceManager.GetString("gbBlacklist", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property gbCardsBL() As String
            Get
                Return ResourceManager.GetString("gbCardsBL", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property gbCardType() As String
            Get
                Return ResourceManager.GetString("gbCardType", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property gbChangePass() As String
            Get
                Return ResourceManager.GetString("gbChangePass", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property gbCredit() As String
            Get
                Return ResourceManager.GetString("gbCredit", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property gbDays() As String
            Get
                Return ResourceManager.GetString("gbDays", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property gbDepartment() As String
            Get
                Return ResourceManager.GetString("gbDepartment", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property gbDST() As String
            Get
                Return ResourceManager.GetString("gbDST", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property gbEmployeeEvent() As String
            Get
                Return ResourceManager.GetString("gbEmployeeEvent", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property gbEventCardType() As String
            Get
                Return ResourceManager.GetString("gbEventCardType", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property gbEventParam() As String
            Get
                Return ResourceManager.GetString("gbEventParam", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property gbEvents() As String
            Get
                Return ResourceManager.GetString("gbEvents", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property gbEventType() As String
            Get
                Return ResourceManager.GetString("gbEventType", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property gbExistingAL() As String
            Get
                Return ResourceManager.GetString("gbExistingAL", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property gbExistingTokens() As String
            Get
                Return ResourceManager.GetString("gbExistingTokens", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property gbHours() As String
            Get
                Return ResourceManager.GetString("gbHours", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property gbInit() As String
            Get
                Return ResourceManager.GetString("gbInit", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property gbInitLock() As String
            Get
                Return ResourceManager.GetString("gbInitLock", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property gbLockConfig() As String
            Get
                Return ResourceManager.GetString("gbLockConfig", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property gbLockInfo() As String
            Get
                Return ResourceManager.GetString("gbLockInfo", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property gbLockName() As String
            Get
                Return ResourceManager.GetString("gbLockName", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property gbLocks() As String
            Get
                Return ResourceManager.GetString("gbLocks", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property gbNewCard() As String
            Get
                Return ResourceManager.GetString("gbNewCard", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property gbOperator() As String
            Get
                Return ResourceManager.GetString("gbOperator", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property gbOperators() As String
            Get
                Return ResourceManager.GetString("gbOperators", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property gbOptions5() As String
            Get
                Return ResourceManager.GetString("gbOptions5", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property gbOptions6() As String
            Get
                Return ResourceManager.GetString("gbOptions6", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property gbPeriod() As String
            Get
                Return ResourceManager.GetString("gbPeriod", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property gbPeriodEvent() As String
            Get
                Return ResourceManager.GetString("gbPeriodEvent", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property gbPermissions() As String
            Get
                Return ResourceManager.GetString("gbPermissions", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property gbPrivacy() As String
            Get
                Return ResourceManager.GetString("gbPrivacy", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property gbReadBlacklist() As String
            Get
                Return ResourceManager.GetString("gbReadBlacklist", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property gbReaderEvent() As String
            Get
                Return ResourceManager.GetString("gbReaderEvent", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property gbReadEvents() As String
            Get
                Return ResourceManager.GetString("gbReadEvents", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property gbReadEventsCard() As String
            Get
                Return ResourceManager.GetString("gbReadEventsCard", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property gbReportType() As String
            Get
                Return ResourceManager.GetString("gbReportType", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property gbSearch() As String
            Get
                Return ResourceManager.GetString("gbSearch", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property gbSearchCard() As String
            Get
                Return ResourceManager.GetString("gbSearchCard", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property gbSearchCardID() As String
            Get
                Return ResourceManager.GetString("gbSearchCardID", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property gbSearchUser() As String
            Get
                Return ResourceManager.GetString("gbSearchUser", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property gbUSBCommands() As String
            Get
                Return ResourceManager.GetString("gbUSBCommands", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property gbUserEvent() As String
            Get
                Return ResourceManager.GetString("gbUserEvent", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property gbUserList() As String
            Get
                Return ResourceManager.GetString("gbUserList", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property gbUsers() As String
            Get
                Return ResourceManager.GetString("gbUsers", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property gbUsersList() As String
            Get
                Return ResourceManager.GetString("gbUsersList", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property gbValidity() As String
            Get
                Return ResourceManager.GetString("gbValidity", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Getproductcommandrejected() As String
            Get
                Return ResourceManager.GetString("Getproductcommandrejected", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property help() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("help", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property hierarchy() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("hierarchy", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Hol() As String
            Get
                Return ResourceManager.GetString("Hol", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ID_type_0() As String
            Get
                Return ResourceManager.GetString("ID_type_0", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ID_type_1() As String
            Get
                Return ResourceManager.GetString("ID_type_1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ID_type_2() As String
            Get
                Return ResourceManager.GetString("ID_type_2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ID_type_3() As String
            Get
                Return ResourceManager.GetString("ID_type_3", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ID_type_4() As String
            Get
                Return ResourceManager.GetString("ID_type_4", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ID_type_5() As String
            Get
                Return ResourceManager.GetString("ID_type_5", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ID_type_6() As String
            Get
                Return ResourceManager.GetString("ID_type_6", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Ignored() As String
            Get
                Return ResourceManager.GetString("Ignored", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property imgcs() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("imgcs", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property imgde() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("imgde", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property imgDesktopReader_30() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("imgDesktopReader_30", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property imgDesktopReader_40() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("imgDesktopReader_40", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property imgDesktopReader_41() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("imgDesktopReader_41", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property imgDesktopReader_42() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("imgDesktopReader_42", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property imgDesktopReader_43() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("imgDesktopReader_43", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property imgDownload() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("imgDownload", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property imgDownloadCloud() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("imgDownloadCloud", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property imgen() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("imgen", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property imges() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("imges", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property imgExcel() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("imgExcel", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property imgExit() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("imgExit", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property imgfr() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("imgfr", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property imgit() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("imgit", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property imgnl() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("imgnl", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property imgpt() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("imgpt", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property imgUpdateSoftware() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("imgUpdateSoftware", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Import() As String
            Get
                Return ResourceManager.GetString("Import", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ImportAccessLevelNameTooLong() As String
            Get
                Return ResourceManager.GetString("ImportAccessLevelNameTooLong", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ImportAddressTooLong() As String
            Get
                Return ResourceManager.GetString("ImportAddressTooLong", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ImportDepartmentNameTooLong() As String
            Get
                Return ResourceManager.GetString("ImportDepartmentNameTooLong", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ImportDetail1TitleTooLong() As String
            Get
                Return ResourceManager.GetString("ImportDetail1TitleTooLong", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ImportDetailTooLong() As String
            Get
                Return ResourceManager.GetString("ImportDetailTooLong", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ImportEmailTooLong() As String
            Get
                Return ResourceManager.GetString("ImportEmailTooLong", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ImportEmployeeIDTooLong() As String
            Get
                Return ResourceManager.GetString("ImportEmployeeIDTooLong", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ImportFinishedOK() As String
            Get
                Return ResourceManager.GetString("ImportFinishedOK", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ImportFinishedWithError() As String
            Get
                Return ResourceManager.GetString("ImportFinishedWithError", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ImportJobTitleTooLong() As String
            Get
                Return ResourceManager.GetString("ImportJobTitleTooLong", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ImportNameTooLong() As String
            Get
                Return ResourceManager.GetString("ImportNameTooLong", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ImportPhoneTooLong() As String
            Get
                Return ResourceManager.GetString("ImportPhoneTooLong", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ImportStarted() As String
            Get
                Return ResourceManager.GetString("ImportStarted", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ImportStatus() As String
            Get
                Return ResourceManager.GetString("ImportStatus", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ImportStatusNotChecked() As String
            Get
                Return ResourceManager.GetString("ImportStatusNotChecked", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ImportUsers() As String
            Get
                Return ResourceManager.GetString("ImportUsers", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property init_card() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("init_card", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Label1x() As String
            Get
                Return ResourceManager.GetString("Label1x", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property LastUpdateDate() As String
            Get
                Return ResourceManager.GetString("LastUpdateDate", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property lblAccessLevel() As String
            Get
                Return ResourceManager.GetString("lblAccessLevel", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property lblAction() As String
            Get
                Return ResourceManager.GetString("lblAction", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property lblActiveSite() As String
            Get
                Return ResourceManager.GetString("lblActiveSite", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property lblAddMinutes() As String
            Get
                Return ResourceManager.GetString("lblAddMinutes", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property lblAddress() As String
            Get
                Return ResourceManager.GetString("lblAddress", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property lblAl() As String
            Get
                Return ResourceManager.GetString("lblAl", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property lblAmount() As String
            Get
                Return ResourceManager.GetString("lblAmount", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property lblBLAccess() As String
            Get
                Return ResourceManager.GetString("lblBLAccess", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property lblBookings() As String
            Get
                Return ResourceManager.GetString("lblBookings", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property lblBootloaderVer() As String
            Get
                Return ResourceManager.GetString("lblBootloaderVer", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property lblCardID() As String
            Get
                Return ResourceManager.GetString("lblCardID", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property lblCardIssuer() As String
            Get
                Return ResourceManager.GetString("lblCardIssuer", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property lblCardOwner() As String
            Get
                Return ResourceManager.GetString("lblCardOwner", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property lblCardSectorWarning() As String
            Get
                Return ResourceManager.GetString("lblCardSectorWarning", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property lblCardType() As String
            Get
                Return ResourceManager.GetString("lblCardType", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property lblChangeHEP() As String
            Get
                Return ResourceManager.GetString("lblChangeHEP", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property lblClearReader() As String
            Get
                Return ResourceManager.GetString("lblClearReader", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property lblColor() As String
            Get
                Return ResourceManager.GetString("lblColor", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property lblConfirmPass() As String
            Get
                Return ResourceManager.GetString("lblConfirmPass", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property lblCredit() As String
            Get
                Return ResourceManager.GetString("lblCredit", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property lblCreditAmount() As String
            Get
                Return ResourceManager.GetString("lblCreditAmount", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property lblCreditAmountTotal() As String
            Get
                Return ResourceManager.GetString("lblCreditAmountTotal", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property lblCreditReduce() As String
            Get
                Return ResourceManager.GetString("lblCreditReduce", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property lblCreditUser() As String
            Get
                Return ResourceManager.GetString("lblCreditUser", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property lblCurrentTime() As String
            Get
                Return ResourceManager.GetString("lblCurrentTime", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property lblDays() As String
            Get
                Return ResourceManager.GetString("lblDays", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property lblDepartment() As String
            Get
                Return ResourceManager.GetString("lblDepartment", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property lblDescription() As String
            Get
                Return ResourceManager.GetString("lblDescription", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property lblDetails() As String
            Get
                Return ResourceManager.GetString("lblDetails", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property lblDetails1() As String
            Get
                Return ResourceManager.GetString("lblDetails1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property lblDetails2() As String
            Get
                Return ResourceManager.GetString("lblDetails2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property lblDetails3() As String
            Get
                Return ResourceManager.GetString("lblDetails3", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property lblDoor() As String
            Get
                Return ResourceManager.GetString("lblDoor", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property lblEmail() As String
            Get
                Return ResourceManager.GetString("lblEmail", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property lblEmployeeID() As String
            Get
                Return ResourceManager.GetString("lblEmployeeID", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property lblEmpty() As String
            Get
                Return ResourceManager.GetString("lblEmpty", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property lblEventCardFW4k() As String
            Get
                Return ResourceManager.GetString("lblEventCardFW4k", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property lblEventFrom() As String
            Get
                Return ResourceManager.GetString("lblEventFrom", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property lblEventTo() As String
            Get
                Return ResourceManager.GetString("lblEventTo", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property lblFirmwareVer() As String
            Get
                Return ResourceManager.GetString("lblFirmwareVer", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property lblFrom() As String
            Get
                Return ResourceManager.GetString("lblFrom", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property lblFromEvent() As String
            Get
                Return ResourceManager.GetString("lblFromEvent", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property lblHolidays() As String
            Get
                Return ResourceManager.GetString("lblHolidays", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property lblHolidayTemplate() As String
            Get
                Return ResourceManager.GetString("lblHolidayTemplate", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property lblInitial() As String
            Get
                Return ResourceManager.GetString("lblInitial", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property lblIssueDate() As String
            Get
                Return ResourceManager.GetString("lblIssueDate", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property lblJob() As String
            Get
                Return ResourceManager.GetString("lblJob", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property lblJobTitle() As String
            Get
                Return ResourceManager.GetString("lblJobTitle", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property lblLock() As String
            Get
                Return ResourceManager.GetString("lblLock", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property lblLockID() As String
            Get
                Return ResourceManager.GetString("lblLockID", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property lblLockName() As String
            Get
                Return ResourceManager.GetString("lblLockName", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property lblLockRelay() As String
            Get
                Return ResourceManager.GetString("lblLockRelay", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property lblLodged() As String
            Get
                Return ResourceManager.GetString("lblLodged", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property lblLogin() As String
            Get
                Return ResourceManager.GetString("lblLogin", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property lblLogo() As String
            Get
                Return ResourceManager.GetString("lblLogo", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property lblMonths() As String
            Get
                Return ResourceManager.GetString("lblMonths", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property lblName() As String
            Get
                Return ResourceManager.GetString("lblName", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property lblName1() As String
            Get
                Return ResourceManager.GetString("lblName1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property lblNewPass() As String
            Get
                Return ResourceManager.GetString("lblNewPass", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property lblNoActiveSite() As String
            Get
                Return ResourceManager.GetString("lblNoActiveSite", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property lblNoBattery() As String
            Get
                Return ResourceManager.GetString("lblNoBattery", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property lblNoCardPresent() As String
            Get
                Return ResourceManager.GetString("lblNoCardPresent", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property lblNoOpenings() As String
            Get
                Return ResourceManager.GetString("lblNoOpenings", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property lblNumberAccess() As String
            Get
                Return ResourceManager.GetString("lblNumberAccess", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property lblOldPass() As String
            Get
                Return ResourceManager.GetString("lblOldPass", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property lblOperator() As String
            Get
                Return ResourceManager.GetString("lblOperator", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property lblOwner() As String
            Get
                Return ResourceManager.GetString("lblOwner", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property lblOwner1() As String
            Get
                Return ResourceManager.GetString("lblOwner1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property lblPassword() As String
            Get
                Return ResourceManager.GetString("lblPassword", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property lblPicture() As String
            Get
                Return ResourceManager.GetString("lblPicture", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property lblPrivacyOverride() As String
            Get
                Return ResourceManager.GetString("lblPrivacyOverride", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property lblReaderNotBattery() As String
            Get
                Return ResourceManager.GetString("lblReaderNotBattery", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property lblReaderReprogram() As String
            Get
                Return ResourceManager.GetString("lblReaderReprogram", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property lblReaderType() As String
            Get
                Return ResourceManager.GetString("lblReaderType", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property lblResetReader() As String
            Get
                Return ResourceManager.GetString("lblResetReader", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property lblSaved() As String
            Get
                Return ResourceManager.GetString("lblSaved", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property lblSearch() As String
            Get
                Return ResourceManager.GetString("lblSearch", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property lblSector() As String
            Get
                Return ResourceManager.GetString("lblSector", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property lblSectorNo() As String
            Get
                Return ResourceManager.GetString("lblSectorNo", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property lblSelectFiles() As String
            Get
                Return ResourceManager.GetString("lblSelectFiles", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property lblSelectLock() As String
            Get
                Return ResourceManager.GetString("lblSelectLock", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property lblSiteName() As String
            Get
                Return ResourceManager.GetString("lblSiteName", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property lblSkype() As String
            Get
                Return ResourceManager.GetString("lblSkype", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property lblSummer() As String
            Get
                Return ResourceManager.GetString("lblSummer", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property lblTel() As String
            Get
                Return ResourceManager.GetString("lblTel", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property lblTime() As String
            Get
                Return ResourceManager.GetString("lblTime", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property lblTo() As String
            Get
                Return ResourceManager.GetString("lblTo", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property lblToEvent() As String
            Get
                Return ResourceManager.GetString("lblToEvent", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property lblToggle() As String
            Get
                Return ResourceManager.GetString("lblToggle", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property lblTokenName() As String
            Get
                Return ResourceManager.GetString("lblTokenName", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property lblTotal() As String
            Get
                Return ResourceManager.GetString("lblTotal", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property lblType() As String
            Get
                Return ResourceManager.GetString("lblType", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property lblType1() As String
            Get
                Return ResourceManager.GetString("lblType1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property lblUnknown() As String
            Get
                Return ResourceManager.GetString("lblUnknown", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property lblUpdateFWVer() As String
            Get
                Return ResourceManager.GetString("lblUpdateFWVer", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property lblUser() As String
            Get
                Return ResourceManager.GetString("lblUser", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property lblUser1() As String
            Get
                Return ResourceManager.GetString("lblUser1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property lblUserName() As String
            Get
                Return ResourceManager.GetString("lblUserName", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property lblValidFrom() As String
            Get
                Return ResourceManager.GetString("lblValidFrom", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property lblValidity() As String
            Get
                Return ResourceManager.GetString("lblValidity", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property lblValidityDays() As String
            Get
                Return ResourceManager.GetString("lblValidityDays", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property lblValidityHours() As String
            Get
                Return ResourceManager.GetString("lblValidityHours", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property lblValidTo() As String
            Get
                Return ResourceManager.GetString("lblValidTo", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property lblWeekday() As String
            Get
                Return ResourceManager.GetString("lblWeekday", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property lblWeekdays() As String
            Get
                Return ResourceManager.GetString("lblWeekdays", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property lblWinter() As String
            Get
                Return ResourceManager.GetString("lblWinter", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Lift() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Lift", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Lift1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Lift1", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property LocalDBDate() As String
            Get
                Return ResourceManager.GetString("LocalDBDate", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property [lock]() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("lock", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property login() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("login", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property login_blue() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("login_blue", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property login_lock() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("login_lock", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property manage() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("manage", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property MifareType0() As String
            Get
                Return ResourceManager.GetString("MifareType0", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property MifareType16() As String
            Get
                Return ResourceManager.GetString("MifareType16", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property MifareType17() As String
            Get
                Return ResourceManager.GetString("MifareType17", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property MifareType24() As String
            Get
                Return ResourceManager.GetString("MifareType24", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property MifareType255() As String
            Get
                Return ResourceManager.GetString("MifareType255", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property MifareType32() As String
            Get
                Return ResourceManager.GetString("MifareType32", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property MifareType8() As String
            Get
                Return ResourceManager.GetString("MifareType8", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property MifareType9() As String
            Get
                Return ResourceManager.GetString("MifareType9", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property MissingAccessLevel() As String
            Get
                Return ResourceManager.GetString("MissingAccessLevel", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property MissingDefaultDepartment() As String
            Get
                Return ResourceManager.GetString("MissingDefaultDepartment", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property MissingUserNameColumn() As String
            Get
                Return ResourceManager.GetString("MissingUserNameColumn", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property msgAccessLevelExist() As String
            Get
                Return ResourceManager.GetString("msgAccessLevelExist", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property msgActiveUsersSite() As String
            Get
                Return ResourceManager.GetString("msgActiveUsersSite", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property msgALInvalid() As String
            Get
                Return ResourceManager.GetString("msgALInvalid", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property msgALLock() As String
            Get
                Return ResourceManager.GetString("msgALLock", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property msgBackup() As String
            Get
                Return ResourceManager.GetString("msgBackup", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property msgBackupCreated() As String
            Get
                Return ResourceManager.GetString("msgBackupCreated", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property msgBlacklistCardCreated() As String
            Get
                Return ResourceManager.GetString("msgBlacklistCardCreated", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property msgBlacklistUserCard() As String
            Get
                Return ResourceManager.GetString("msgBlacklistUserCard", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property msgCancelled() As String
            Get
                Return ResourceManager.GetString("msgCancelled", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property msgCardBelongUser() As String
            Get
                Return ResourceManager.GetString("msgCardBelongUser", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property msgCardBlacklisted() As String
            Get
                Return ResourceManager.GetString("msgCardBlacklisted", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property msgCardCreated() As String
            Get
                Return ResourceManager.GetString("msgCardCreated", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property msgCardFormated() As String
            Get
                Return ResourceManager.GetString("msgCardFormated", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property msgChangeAccessPass() As String
            Get
                Return ResourceManager.GetString("msgChangeAccessPass", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property msgChangeAccessPass1() As String
            Get
                Return ResourceManager.GetString("msgChangeAccessPass1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property msgChangesSaved() As String
            Get
                Return ResourceManager.GetString("msgChangesSaved", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property msgCompactDB() As String
            Get
                Return ResourceManager.GetString("msgCompactDB", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property msgConfigCardCreated() As String
            Get
                Return ResourceManager.GetString("msgConfigCardCreated", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property msgConfigurationChanged() As String
            Get
                Return ResourceManager.GetString("msgConfigurationChanged", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property msgCreateNewEventCard1() As String
            Get
                Return ResourceManager.GetString("msgCreateNewEventCard1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property msgCreateNewEventCard2() As String
            Get
                Return ResourceManager.GetString("msgCreateNewEventCard2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property msgCreateNewEventCard3() As String
            Get
                Return ResourceManager.GetString("msgCreateNewEventCard3", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property msgCreateNewEventCard4() As String
            Get
                Return ResourceManager.GetString("msgCreateNewEventCard4", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property msgCreditEnterAmount() As String
            Get
                Return ResourceManager.GetString("msgCreditEnterAmount", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property msgCreditmaximumvalue() As String
            Get
                Return ResourceManager.GetString("msgCreditmaximumvalue", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property msgCreditNegative() As String
            Get
                Return ResourceManager.GetString("msgCreditNegative", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property msgCreditNotEnabled() As String
            Get
                Return ResourceManager.GetString("msgCreditNotEnabled", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property msgCreditValue() As String
            Get
                Return ResourceManager.GetString("msgCreditValue", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property msgDefaultDBLocation() As String
            Get
                Return ResourceManager.GetString("msgDefaultDBLocation", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property msgDefaultToken() As String
            Get
                Return ResourceManager.GetString("msgDefaultToken", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property msgDeleteAdmin() As String
            Get
                Return ResourceManager.GetString("msgDeleteAdmin", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property msgDeleteAL() As String
            Get
                Return ResourceManager.GetString("msgDeleteAL", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property msgDeleteDefaultAL() As String
            Get
                Return ResourceManager.GetString("msgDeleteDefaultAL", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property msgDeleteDepartment() As String
            Get
                Return ResourceManager.GetString("msgDeleteDepartment", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property msgDeleteOper() As String
            Get
                Return ResourceManager.GetString("msgDeleteOper", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property msgDeleteSite() As String
            Get
                Return ResourceManager.GetString("msgDeleteSite", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property msgDeleteSiteConfirm() As String
            Get
                Return ResourceManager.GetString("msgDeleteSiteConfirm", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property msgDeleteToken() As String
            Get
                Return ResourceManager.GetString("msgDeleteToken", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property msgDeleteUser() As String
            Get
                Return ResourceManager.GetString("msgDeleteUser", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property msgDepartmentDenyDelete() As String
            Get
                Return ResourceManager.GetString("msgDepartmentDenyDelete", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property msgDepartmentExist() As String
            Get
                Return ResourceManager.GetString("msgDepartmentExist", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property msgDepartmentInvalid() As String
            Get
                Return ResourceManager.GetString("msgDepartmentInvalid", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property msgEnterAccessLevelName() As String
            Get
                Return ResourceManager.GetString("msgEnterAccessLevelName", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property msgEnterDepartmentName() As String
            Get
                Return ResourceManager.GetString("msgEnterDepartmentName", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property msgEnterLockName() As String
            Get
                Return ResourceManager.GetString("msgEnterLockName", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property msgEnterOperator() As String
            Get
                Return ResourceManager.GetString("msgEnterOperator", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property msgEnterOperPass() As String
            Get
                Return ResourceManager.GetString("msgEnterOperPass", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property msgEnterPassword() As String
            Get
                Return ResourceManager.GetString("msgEnterPassword", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property msgEnterTokenName() As String
            Get
                Return ResourceManager.GetString("msgEnterTokenName", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property msgEnterUserName() As String
            Get
                Return ResourceManager.GetString("msgEnterUserName", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property msgErrCard1() As String
            Get
                Return ResourceManager.GetString("msgErrCard1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property msgErrCard2() As String
            Get
                Return ResourceManager.GetString("msgErrCard2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property msgEventCardLastEvent() As String
            Get
                Return ResourceManager.GetString("msgEventCardLastEvent", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property msgEventCardNoEvents1() As String
            Get
                Return ResourceManager.GetString("msgEventCardNoEvents1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property msgEventCardNoEvents2() As String
            Get
                Return ResourceManager.GetString("msgEventCardNoEvents2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property msgEventCardPeriod() As String
            Get
                Return ResourceManager.GetString("msgEventCardPeriod", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property msgFilesRestored() As String
            Get
                Return ResourceManager.GetString("msgFilesRestored", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property msgFormatCancelled() As String
            Get
                Return ResourceManager.GetString("msgFormatCancelled", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property msgFormatCardFactorySetting() As String
            Get
                Return ResourceManager.GetString("msgFormatCardFactorySetting", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property msgHolidayName() As String
            Get
                Return ResourceManager.GetString("msgHolidayName", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property msgInitCardCreated() As String
            Get
                Return ResourceManager.GetString("msgInitCardCreated", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property msgLoadHolTemplate() As String
            Get
                Return ResourceManager.GetString("msgLoadHolTemplate", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property msgLockExists() As String
            Get
                Return ResourceManager.GetString("msgLockExists", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property msgLockNotFound() As String
            Get
                Return ResourceManager.GetString("msgLockNotFound", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property msgLockRelayValue() As String
            Get
                Return ResourceManager.GetString("msgLockRelayValue", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property msgNoDBFiles() As String
            Get
                Return ResourceManager.GetString("msgNoDBFiles", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property msgNoDBSelected() As String
            Get
                Return ResourceManager.GetString("msgNoDBSelected", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property msgNoEventsOnCard() As String
            Get
                Return ResourceManager.GetString("msgNoEventsOnCard", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property msgNoResponseReader() As String
            Get
                Return ResourceManager.GetString("msgNoResponseReader", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property msgNoSearchParam() As String
            Get
                Return ResourceManager.GetString("msgNoSearchParam", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property msgNoSiteSelected() As String
            Get
                Return ResourceManager.GetString("msgNoSiteSelected", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property msgNotBlacklisted() As String
            Get
                Return ResourceManager.GetString("msgNotBlacklisted", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property msgNotEventCollectCard() As String
            Get
                Return ResourceManager.GetString("msgNotEventCollectCard", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property msgNotCALRENO() As String
            Get
                Return ResourceManager.GetString("msgNotCALRENO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property msgNotValidCardType() As String
            Get
                Return ResourceManager.GetString("msgNotValidCardType", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property msgNotValidOper() As String
            Get
                Return ResourceManager.GetString("msgNotValidOper", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property msgNotValidOwner() As String
            Get
                Return ResourceManager.GetString("msgNotValidOwner", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property msgNotValidRtype() As String
            Get
                Return ResourceManager.GetString("msgNotValidRtype", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property msgOperatorNameExist() As String
            Get
                Return ResourceManager.GetString("msgOperatorNameExist", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property msgOperNotExist() As String
            Get
                Return ResourceManager.GetString("msgOperNotExist", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property msgPassChanged() As String
            Get
                Return ResourceManager.GetString("msgPassChanged", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property msgPassDontMatch() As String
            Get
                Return ResourceManager.GetString("msgPassDontMatch", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property msgPassReverted() As String
            Get
                Return ResourceManager.GetString("msgPassReverted", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property msgReaderCleared() As String
            Get
                Return ResourceManager.GetString("msgReaderCleared", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property msgReaderInitialized() As String
            Get
                Return ResourceManager.GetString("msgReaderInitialized", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property msgReaderNotFound() As String
            Get
                Return ResourceManager.GetString("msgReaderNotFound", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property msgReplaceCardBL() As String
            Get
                Return ResourceManager.GetString("msgReplaceCardBL", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property msgReplaceCardErr() As String
            Get
                Return ResourceManager.GetString("msgReplaceCardErr", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property msgResetHolidays() As String
            Get
                Return ResourceManager.GetString("msgResetHolidays", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property msgRestartSoftware() As String
            Get
                Return ResourceManager.GetString("msgRestartSoftware", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property msgRestoreMainDB() As String
            Get
                Return ResourceManager.GetString("msgRestoreMainDB", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property msgSaveALChanges() As String
            Get
                Return ResourceManager.GetString("msgSaveALChanges", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property msgSaveOperatorChanges() As String
            Get
                Return ResourceManager.GetString("msgSaveOperatorChanges", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property msgSaveUserChanges() As String
            Get
                Return ResourceManager.GetString("msgSaveUserChanges", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property msgSelectAccessLevel() As String
            Get
                Return ResourceManager.GetString("msgSelectAccessLevel", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property msgSelectDBType() As String
            Get
                Return ResourceManager.GetString("msgSelectDBType", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property msgSelectDepartment() As String
            Get
                Return ResourceManager.GetString("msgSelectDepartment", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property msgSelectLock() As String
            Get
                Return ResourceManager.GetString("msgSelectLock", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property msgSelectOpenTimes() As String
            Get
                Return ResourceManager.GetString("msgSelectOpenTimes", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property msgSelectOperator() As String
            Get
                Return ResourceManager.GetString("msgSelectOperator", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property msgSelectOwner() As String
            Get
                Return ResourceManager.GetString("msgSelectOwner", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property msgSelectToken() As String
            Get
                Return ResourceManager.GetString("msgSelectToken", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property msgSelectUser() As String
            Get
                Return ResourceManager.GetString("msgSelectUser", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property msgSelectValidLock() As String
            Get
                Return ResourceManager.GetString("msgSelectValidLock", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property msgSettingsSaved() As String
            Get
                Return ResourceManager.GetString("msgSettingsSaved", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property msgSiteExist() As String
            Get
                Return ResourceManager.GetString("msgSiteExist", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property msgSiteName() As String
            Get
                Return ResourceManager.GetString("msgSiteName", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property msgSoftwareRestartRecommended() As String
            Get
                Return ResourceManager.GetString("msgSoftwareRestartRecommended", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property msgTimeSet() As String
            Get
                Return ResourceManager.GetString("msgTimeSet", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property msgTokenDenyDelete() As String
            Get
                Return ResourceManager.GetString("msgTokenDenyDelete", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property msgTokenExist() As String
            Get
                Return ResourceManager.GetString("msgTokenExist", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property msgUploadConfig() As String
            Get
                Return ResourceManager.GetString("msgUploadConfig", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property msgUserCard() As String
            Get
                Return ResourceManager.GetString("msgUserCard", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property msgUserCardOwned() As String
            Get
                Return ResourceManager.GetString("msgUserCardOwned", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property msgUserExists() As String
            Get
                Return ResourceManager.GetString("msgUserExists", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property msgUserHasCard() As String
            Get
                Return ResourceManager.GetString("msgUserHasCard", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property msgUserLock() As String
            Get
                Return ResourceManager.GetString("msgUserLock", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property msgUserNotValid() As String
            Get
                Return ResourceManager.GetString("msgUserNotValid", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property msgUsersAL() As String
            Get
                Return ResourceManager.GetString("msgUsersAL", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property msgValidUserCard() As String
            Get
                Return ResourceManager.GetString("msgValidUserCard", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property msgWrongDate() As String
            Get
                Return ResourceManager.GetString("msgWrongDate", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property msgWrongPass() As String
            Get
                Return ResourceManager.GetString("msgWrongPass", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property msgWrongResponseFromReader() As String
            Get
                Return ResourceManager.GetString("msgWrongResponseFromReader", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property msgWrongUserOrPass() As String
            Get
                Return ResourceManager.GetString("msgWrongUserOrPass", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property NeverRepositoryFileWarning() As String
            Get
                Return ResourceManager.GetString("NeverRepositoryFileWarning", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property NewVersionAvailable() As String
            Get
                Return ResourceManager.GetString("NewVersionAvailable", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property None() As String
            Get
                Return ResourceManager.GetString("None", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property NoRepositoryFolder() As String
            Get
                Return ResourceManager.GetString("NoRepositoryFolder", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property NoUpdateAvailable() As String
            Get
                Return ResourceManager.GetString("NoUpdateAvailable", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property OpenBackupFolder() As String
            Get
                Return ResourceManager.GetString("OpenBackupFolder", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property OpenLocalDBFolder() As String
            Get
                Return ResourceManager.GetString("OpenLocalDBFolder", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property OpenRepositoryFolder() As String
            Get
                Return ResourceManager.GetString("OpenRepositoryFolder", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property options() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("options", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property password() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("password", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property password1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("password1", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property passwordcard() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("passwordcard", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property picture() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("picture", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Print() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Print", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Privacy() As String
            Get
                Return ResourceManager.GetString("Privacy", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property rbActionAll() As String
            Get
                Return ResourceManager.GetString("rbActionAll", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property rbActionCard() As String
            Get
                Return ResourceManager.GetString("rbActionCard", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property rbActionHardware() As String
            Get
                Return ResourceManager.GetString("rbActionHardware", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property rbActionLogin() As String
            Get
                Return ResourceManager.GetString("rbActionLogin", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property rbAddMinutes() As String
            Get
                Return ResourceManager.GetString("rbAddMinutes", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property rbDetailed() As String
            Get
                Return ResourceManager.GetString("rbDetailed", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property rbEventAll() As String
            Get
                Return ResourceManager.GetString("rbEventAll", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property rbEventMaint() As String
            Get
                Return ResourceManager.GetString("rbEventMaint", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property rbEventPersonnel() As String
            Get
                Return ResourceManager.GetString("rbEventPersonnel", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property rbEventTypeAll() As String
            Get
                Return ResourceManager.GetString("rbEventTypeAll", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property rbEventTypeFail() As String
            Get
                Return ResourceManager.GetString("rbEventTypeFail", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property rbEventTypeSuccess() As String
            Get
                Return ResourceManager.GetString("rbEventTypeSuccess", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property rbEventUser() As String
            Get
                Return ResourceManager.GetString("rbEventUser", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property rbShort() As String
            Get
                Return ResourceManager.GetString("rbShort", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property rbSpecificTime() As String
            Get
                Return ResourceManager.GetString("rbSpecificTime", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property read_card() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("read_card", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property readcard1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("readcard1", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ReaderInfo() As String
            Get
                Return ResourceManager.GetString("ReaderInfo", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ReadEvents() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ReadEvents", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property remove_blacklist() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("remove_blacklist", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property remove_pic() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("remove_pic", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property repAccessLevel() As String
            Get
                Return ResourceManager.GetString("repAccessLevel", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property repAction() As String
            Get
                Return ResourceManager.GetString("repAction", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property repAddress() As String
            Get
                Return ResourceManager.GetString("repAddress", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property repArrival() As String
            Get
                Return ResourceManager.GetString("repArrival", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property repBetween() As String
            Get
                Return ResourceManager.GetString("repBetween", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property repBlacklisted() As String
            Get
                Return ResourceManager.GetString("repBlacklisted", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property repBookings() As String
            Get
                Return ResourceManager.GetString("repBookings", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property repBuilding() As String
            Get
                Return ResourceManager.GetString("repBuilding", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property repCardID() As String
            Get
                Return ResourceManager.GetString("repCardID", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property repCards() As String
            Get
                Return ResourceManager.GetString("repCards", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property repCardType() As String
            Get
                Return ResourceManager.GetString("repCardType", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property repCheckout() As String
            Get
                Return ResourceManager.GetString("repCheckout", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property repDate() As String
            Get
                Return ResourceManager.GetString("repDate", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property repDays() As String
            Get
                Return ResourceManager.GetString("repDays", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property repDepartment() As String
            Get
                Return ResourceManager.GetString("repDepartment", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property repDeparture() As String
            Get
                Return ResourceManager.GetString("repDeparture", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property repDetails() As String
            Get
                Return ResourceManager.GetString("repDetails", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property repEmail() As String
            Get
                Return ResourceManager.GetString("repEmail", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property repEmployee() As String
            Get
                Return ResourceManager.GetString("repEmployee", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property repEmployeeID() As String
            Get
                Return ResourceManager.GetString("repEmployeeID", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property repEvent() As String
            Get
                Return ResourceManager.GetString("repEvent", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property repFilter() As String
            Get
                Return ResourceManager.GetString("repFilter", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property repFloor() As String
            Get
                Return ResourceManager.GetString("repFloor", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property repGuest() As String
            Get
                Return ResourceManager.GetString("repGuest", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property repIssueDate() As String
            Get
                Return ResourceManager.GetString("repIssueDate", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property repJobTitle() As String
            Get
                Return ResourceManager.GetString("repJobTitle", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property replaceCard() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("replaceCard", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property repLocks() As String
            Get
                Return ResourceManager.GetString("repLocks", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property repLodge() As String
            Get
                Return ResourceManager.GetString("repLodge", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property repLodged() As String
            Get
                Return ResourceManager.GetString("repLodged", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property repName() As String
            Get
                Return ResourceManager.GetString("repName", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property repOperator() As String
            Get
                Return ResourceManager.GetString("repOperator", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property reports() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("reports", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property repository() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("repository", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property repository_configuration() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("repository_configuration", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Repository1() As String
            Get
                Return ResourceManager.GetString("Repository1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RepositoryConfiguration() As String
            Get
                Return ResourceManager.GetString("RepositoryConfiguration", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RepositoryDate() As String
            Get
                Return ResourceManager.GetString("RepositoryDate", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RepositoryFolder() As String
            Get
                Return ResourceManager.GetString("RepositoryFolder", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property repOwner() As String
            Get
                Return ResourceManager.GetString("repOwner", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property repPageNumber() As String
            Get
                Return ResourceManager.GetString("repPageNumber", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property repPersons() As String
            Get
                Return ResourceManager.GetString("repPersons", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property repPrice() As String
            Get
                Return ResourceManager.GetString("repPrice", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property repPrintDate() As String
            Get
                Return ResourceManager.GetString("repPrintDate", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property repProgramLog() As String
            Get
                Return ResourceManager.GetString("repProgramLog", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property repRemark() As String
            Get
                Return ResourceManager.GetString("repRemark", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property repRoom() As String
            Get
                Return ResourceManager.GetString("repRoom", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property repTel() As String
            Get
                Return ResourceManager.GetString("repTel", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property repTime() As String
            Get
                Return ResourceManager.GetString("repTime", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property repTitleCards() As String
            Get
                Return ResourceManager.GetString("repTitleCards", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property repTitleEventLog() As String
            Get
                Return ResourceManager.GetString("repTitleEventLog", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property repTitleProgramLog() As String
            Get
                Return ResourceManager.GetString("repTitleProgramLog", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property repTitleUsers() As String
            Get
                Return ResourceManager.GetString("repTitleUsers", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property repTotalPrice() As String
            Get
                Return ResourceManager.GetString("repTotalPrice", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property repUser() As String
            Get
                Return ResourceManager.GetString("repUser", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property repValidFrom() As String
            Get
                Return ResourceManager.GetString("repValidFrom", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property repValidTo() As String
            Get
                Return ResourceManager.GetString("repValidTo", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property repWorkDays() As String
            Get
                Return ResourceManager.GetString("repWorkDays", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property repWorkHours() As String
            Get
                Return ResourceManager.GetString("repWorkHours", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Requestedmemorylocation() As String
            Get
                Return ResourceManager.GetString("Requestedmemorylocation", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RestartApp() As String
            Get
                Return ResourceManager.GetString("RestartApp", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property restore() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("restore", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property restore_previous_version() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("restore_previous_version", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property RestoreDoneText() As String
            Get
                Return ResourceManager.GetString("RestoreDoneText", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RestorePreviousVersion() As String
            Get
                Return ResourceManager.GetString("RestorePreviousVersion", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Returnedmemorylocation() As String
            Get
                Return ResourceManager.GetString("Returnedmemorylocation", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property revert() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("revert", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Save() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Save", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property search() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("search", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property SelectDatabaseLocationFolder() As String
            Get
                Return ResourceManager.GetString("SelectDatabaseLocationFolder", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SelectDestinationFile() As String
            Get
                Return ResourceManager.GetString("SelectDestinationFile", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SelectDestinationFolder() As String
            Get
                Return ResourceManager.GetString("SelectDestinationFolder", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SelectSourceFile() As String
            Get
                Return ResourceManager.GetString("SelectSourceFile", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SelectStyle() As String
            Get
                Return ResourceManager.GetString("SelectStyle", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Sheet() As String
            Get
                Return ResourceManager.GetString("Sheet", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ShowActiveUsers() As String
            Get
                Return ResourceManager.GetString("ShowActiveUsers", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ShowDeletedUsers() As String
            Get
                Return ResourceManager.GetString("ShowDeletedUsers", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ShowWarning() As String
            Get
                Return ResourceManager.GetString("ShowWarning", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property site() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("site", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property strAL() As String
            Get
                Return ResourceManager.GetString("strAL", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strBacklight() As String
            Get
                Return ResourceManager.GetString("strBacklight", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strBlacklistCard() As String
            Get
                Return ResourceManager.GetString("strBlacklistCard", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strBlacklistedCardID() As String
            Get
                Return ResourceManager.GetString("strBlacklistedCardID", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strCardID() As String
            Get
                Return ResourceManager.GetString("strCardID", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strCardSize() As String
            Get
                Return ResourceManager.GetString("strCardSize", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strClearAllBlacklist() As String
            Get
                Return ResourceManager.GetString("strClearAllBlacklist", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strClearCard() As String
            Get
                Return ResourceManager.GetString("strClearCard", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strClockCard() As String
            Get
                Return ResourceManager.GetString("strClockCard", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strConfigCard() As String
            Get
                Return ResourceManager.GetString("strConfigCard", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strCredit() As String
            Get
                Return ResourceManager.GetString("strCredit", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strCreditDecrementValue() As String
            Get
                Return ResourceManager.GetString("strCreditDecrementValue", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strCreditEnabled() As String
            Get
                Return ResourceManager.GetString("strCreditEnabled", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strEventCard() As String
            Get
                Return ResourceManager.GetString("strEventCard", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strHolidays() As String
            Get
                Return ResourceManager.GetString("strHolidays", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strInitCard() As String
            Get
                Return ResourceManager.GetString("strInitCard", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strLockName() As String
            Get
                Return ResourceManager.GetString("strLockName", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strLockRelay() As String
            Get
                Return ResourceManager.GetString("strLockRelay", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strOff() As String
            Get
                Return ResourceManager.GetString("strOff", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strOn() As String
            Get
                Return ResourceManager.GetString("strOn", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strRemoveBlacklistCard() As String
            Get
                Return ResourceManager.GetString("strRemoveBlacklistCard", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strReplacementCard() As String
            Get
                Return ResourceManager.GetString("strReplacementCard", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strToggle() As String
            Get
                Return ResourceManager.GetString("strToggle", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strTTBlacklistCard() As String
            Get
                Return ResourceManager.GetString("strTTBlacklistCard", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strTTClearCard() As String
            Get
                Return ResourceManager.GetString("strTTClearCard", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strTTClockCard() As String
            Get
                Return ResourceManager.GetString("strTTClockCard", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strTTEraseCard() As String
            Get
                Return ResourceManager.GetString("strTTEraseCard", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strTTEventCollectCard() As String
            Get
                Return ResourceManager.GetString("strTTEventCollectCard", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strTTReadCard() As String
            Get
                Return ResourceManager.GetString("strTTReadCard", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strUserCard() As String
            Get
                Return ResourceManager.GetString("strUserCard", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property system_settings() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("system_settings", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property tabAccess() As String
            Get
                Return ResourceManager.GetString("tabAccess", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property tabBlacklist() As String
            Get
                Return ResourceManager.GetString("tabBlacklist", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property tabCommands() As String
            Get
                Return ResourceManager.GetString("tabCommands", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property tabFirmware() As String
            Get
                Return ResourceManager.GetString("tabFirmware", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property tabGetConfig() As String
            Get
                Return ResourceManager.GetString("tabGetConfig", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property tabInit() As String
            Get
                Return ResourceManager.GetString("tabInit", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property tabRepCards() As String
            Get
                Return ResourceManager.GetString("tabRepCards", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property tabRepEventLog() As String
            Get
                Return ResourceManager.GetString("tabRepEventLog", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property tabRepProgramLog() As String
            Get
                Return ResourceManager.GetString("tabRepProgramLog", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property tabRepUsers() As String
            Get
                Return ResourceManager.GetString("tabRepUsers", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property tabUser() As String
            Get
                Return ResourceManager.GetString("tabUser", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ThisActionWillReset() As String
            Get
                Return ResourceManager.GetString("ThisActionWillReset", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property TipClickForColor() As String
            Get
                Return ResourceManager.GetString("TipClickForColor", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property TipPicFromWebcam() As String
            Get
                Return ResourceManager.GetString("TipPicFromWebcam", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property TipRemovePicture() As String
            Get
                Return ResourceManager.GetString("TipRemovePicture", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property TipUploadPictureFromFile() As String
            Get
                Return ResourceManager.GetString("TipUploadPictureFromFile", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property tokenCard() As String
            Get
                Return ResourceManager.GetString("tokenCard", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property tokenKeyfob() As String
            Get
                Return ResourceManager.GetString("tokenKeyfob", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property tokenWristband() As String
            Get
                Return ResourceManager.GetString("tokenWristband", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property tsbAbout() As String
            Get
                Return ResourceManager.GetString("tsbAbout", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property tsbAL() As String
            Get
                Return ResourceManager.GetString("tsbAL", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property tsbBlacklist() As String
            Get
                Return ResourceManager.GetString("tsbBlacklist", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property tsbCardDesign() As String
            Get
                Return ResourceManager.GetString("tsbCardDesign", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property tsbCardPrint() As String
            Get
                Return ResourceManager.GetString("tsbCardPrint", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property tsbCards() As String
            Get
                Return ResourceManager.GetString("tsbCards", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property tsbChangePass() As String
            Get
                Return ResourceManager.GetString("tsbChangePass", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property tsbClearCard() As String
            Get
                Return ResourceManager.GetString("tsbClearCard", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property tsbClockCard() As String
            Get
                Return ResourceManager.GetString("tsbClockCard", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property tsbCzech() As String
            Get
                Return ResourceManager.GetString("tsbCzech", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property tsbDB() As String
            Get
                Return ResourceManager.GetString("tsbDB", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property tsbDepartments() As String
            Get
                Return ResourceManager.GetString("tsbDepartments", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property tsbEnglish() As String
            Get
                Return ResourceManager.GetString("tsbEnglish", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property tsbEraseCard() As String
            Get
                Return ResourceManager.GetString("tsbEraseCard", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property tsbEspanol() As String
            Get
                Return ResourceManager.GetString("tsbEspanol", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property tsbEventCollectCard() As String
            Get
                Return ResourceManager.GetString("tsbEventCollectCard", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property tsbExit() As String
            Get
                Return ResourceManager.GetString("tsbExit", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property tsbFrench() As String
            Get
                Return ResourceManager.GetString("tsbFrench", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property tsbGerman() As String
            Get
                Return ResourceManager.GetString("tsbGerman", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property tsbHelp() As String
            Get
                Return ResourceManager.GetString("tsbHelp", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property tsbHolidays() As String
            Get
                Return ResourceManager.GetString("tsbHolidays", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property tsbItalian() As String
            Get
                Return ResourceManager.GetString("tsbItalian", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property tsbLanguage() As String
            Get
                Return ResourceManager.GetString("tsbLanguage", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property tsbLocks() As String
            Get
                Return ResourceManager.GetString("tsbLocks", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property tsbManage() As String
            Get
                Return ResourceManager.GetString("tsbManage", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property tsbManual() As String
            Get
                Return ResourceManager.GetString("tsbManual", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property tsbNederland() As String
            Get
                Return ResourceManager.GetString("tsbNederland", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property tsbOperators() As String
            Get
                Return ResourceManager.GetString("tsbOperators", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property tsbOptions() As String
            Get
                Return ResourceManager.GetString("tsbOptions", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property tsbPortuges() As String
            Get
                Return ResourceManager.GetString("tsbPortuges", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property tsbReadCard() As String
            Get
                Return ResourceManager.GetString("tsbReadCard", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property tsbReaders() As String
            Get
                Return ResourceManager.GetString("tsbReaders", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property tsbReports() As String
            Get
                Return ResourceManager.GetString("tsbReports", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property tsbSites() As String
            Get
                Return ResourceManager.GetString("tsbSites", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property tsbSystem() As String
            Get
                Return ResourceManager.GetString("tsbSystem", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property tsbUSB() As String
            Get
                Return ResourceManager.GetString("tsbUSB", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property tsbUsers() As String
            Get
                Return ResourceManager.GetString("tsbUsers", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property tsbUsersa() As String
            Get
                Return ResourceManager.GetString("tsbUsersa", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property tsbuttonPrint() As String
            Get
                Return ResourceManager.GetString("tsbuttonPrint", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property tsbVstyle() As String
            Get
                Return ResourceManager.GetString("tsbVstyle", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property tslabelSelectDesign() As String
            Get
                Return ResourceManager.GetString("tslabelSelectDesign", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property tslabelSelectPrinter() As String
            Get
                Return ResourceManager.GetString("tslabelSelectPrinter", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property tslabelSelectUser() As String
            Get
                Return ResourceManager.GetString("tslabelSelectUser", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property tslSite() As String
            Get
                Return ResourceManager.GetString("tslSite", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property tslTime() As String
            Get
                Return ResourceManager.GetString("tslTime", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property tsMain() As String
            Get
                Return ResourceManager.GetString("tsMain", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property UpdateAvailableMessage1() As String
            Get
                Return ResourceManager.GetString("UpdateAvailableMessage1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property UpdateAvailableMessage2() As String
            Get
                Return ResourceManager.GetString("UpdateAvailableMessage2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property UpdateError() As String
            Get
                Return ResourceManager.GetString("UpdateError", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property UpdatingAccessLevels() As String
            Get
                Return ResourceManager.GetString("UpdatingAccessLevels", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property UpdatingDepartments() As String
            Get
                Return ResourceManager.GetString("UpdatingDepartments", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property UpgradeAvailable() As String
            Get
                Return ResourceManager.GetString("UpgradeAvailable", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Upload() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Upload", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Upload1() As String
            Get
                Return ResourceManager.GetString("Upload1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property UploadDate() As String
            Get
                Return ResourceManager.GetString("UploadDate", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property UploadToRepository() As String
            Get
                Return ResourceManager.GetString("UploadToRepository", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property USBError183() As String
            Get
                Return ResourceManager.GetString("USBError183", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property USBError184() As String
            Get
                Return ResourceManager.GetString("USBError184", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property USBError185() As String
            Get
                Return ResourceManager.GetString("USBError185", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property USBError186() As String
            Get
                Return ResourceManager.GetString("USBError186", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property USBError187() As String
            Get
                Return ResourceManager.GetString("USBError187", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property USBError188() As String
            Get
                Return ResourceManager.GetString("USBError188", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property USBError189() As String
            Get
                Return ResourceManager.GetString("USBError189", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property USBError190() As String
            Get
                Return ResourceManager.GetString("USBError190", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property USBError191() As String
            Get
                Return ResourceManager.GetString("USBError191", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property USBError192() As String
            Get
                Return ResourceManager.GetString("USBError192", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property USBError193() As String
            Get
                Return ResourceManager.GetString("USBError193", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property USBError194() As String
            Get
                Return ResourceManager.GetString("USBError194", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property USBError195() As String
            Get
                Return ResourceManager.GetString("USBError195", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property USBError196() As String
            Get
                Return ResourceManager.GetString("USBError196", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property USBError197() As String
            Get
                Return ResourceManager.GetString("USBError197", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property USBError198() As String
            Get
                Return ResourceManager.GetString("USBError198", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property USBError199() As String
            Get
                Return ResourceManager.GetString("USBError199", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property USBError200() As String
            Get
                Return ResourceManager.GetString("USBError200", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property USBError201() As String
            Get
                Return ResourceManager.GetString("USBError201", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property USBError202() As String
            Get
                Return ResourceManager.GetString("USBError202", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property USBError203() As String
            Get
                Return ResourceManager.GetString("USBError203", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property USBError204() As String
            Get
                Return ResourceManager.GetString("USBError204", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property USBError205() As String
            Get
                Return ResourceManager.GetString("USBError205", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property USBError206() As String
            Get
                Return ResourceManager.GetString("USBError206", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property USBError207() As String
            Get
                Return ResourceManager.GetString("USBError207", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property USBError208() As String
            Get
                Return ResourceManager.GetString("USBError208", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property USBError209() As String
            Get
                Return ResourceManager.GetString("USBError209", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property USBError210() As String
            Get
                Return ResourceManager.GetString("USBError210", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property USBError211() As String
            Get
                Return ResourceManager.GetString("USBError211", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property USBError212() As String
            Get
                Return ResourceManager.GetString("USBError212", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property USBError213() As String
            Get
                Return ResourceManager.GetString("USBError213", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property USBError214() As String
            Get
                Return ResourceManager.GetString("USBError214", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property USBError215() As String
            Get
                Return ResourceManager.GetString("USBError215", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property USBError216() As String
            Get
                Return ResourceManager.GetString("USBError216", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property USBError217() As String
            Get
                Return ResourceManager.GetString("USBError217", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property USBError218() As String
            Get
                Return ResourceManager.GetString("USBError218", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property USBError219() As String
            Get
                Return ResourceManager.GetString("USBError219", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property USBError220() As String
            Get
                Return ResourceManager.GetString("USBError220", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property USBError221() As String
            Get
                Return ResourceManager.GetString("USBError221", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property USBError222() As String
            Get
                Return ResourceManager.GetString("USBError222", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property USBError223() As String
            Get
                Return ResourceManager.GetString("USBError223", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property USBError224() As String
            Get
                Return ResourceManager.GetString("USBError224", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property USBError225() As String
            Get
                Return ResourceManager.GetString("USBError225", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property USBError226() As String
            Get
                Return ResourceManager.GetString("USBError226", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property USBError227() As String
            Get
                Return ResourceManager.GetString("USBError227", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property USBError228() As String
            Get
                Return ResourceManager.GetString("USBError228", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property USBError229() As String
            Get
                Return ResourceManager.GetString("USBError229", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property USBError230() As String
            Get
                Return ResourceManager.GetString("USBError230", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property USBError231() As String
            Get
                Return ResourceManager.GetString("USBError231", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property USBError232() As String
            Get
                Return ResourceManager.GetString("USBError232", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property USBError233() As String
            Get
                Return ResourceManager.GetString("USBError233", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property USBError234() As String
            Get
                Return ResourceManager.GetString("USBError234", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property USBError235() As String
            Get
                Return ResourceManager.GetString("USBError235", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property USBError236() As String
            Get
                Return ResourceManager.GetString("USBError236", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property USBError237() As String
            Get
                Return ResourceManager.GetString("USBError237", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property USBError238() As String
            Get
                Return ResourceManager.GetString("USBError238", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property USBError239() As String
            Get
                Return ResourceManager.GetString("USBError239", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property USBError240() As String
            Get
                Return ResourceManager.GetString("USBError240", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property USBError241() As String
            Get
                Return ResourceManager.GetString("USBError241", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property USBError242() As String
            Get
                Return ResourceManager.GetString("USBError242", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property USBError243() As String
            Get
                Return ResourceManager.GetString("USBError243", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property USBError244() As String
            Get
                Return ResourceManager.GetString("USBError244", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property USBError245() As String
            Get
                Return ResourceManager.GetString("USBError245", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property USBError246() As String
            Get
                Return ResourceManager.GetString("USBError246", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property USBError247() As String
            Get
                Return ResourceManager.GetString("USBError247", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property USBError248() As String
            Get
                Return ResourceManager.GetString("USBError248", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property USBError249() As String
            Get
                Return ResourceManager.GetString("USBError249", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property USBError250() As String
            Get
                Return ResourceManager.GetString("USBError250", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property USBError251() As String
            Get
                Return ResourceManager.GetString("USBError251", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property USBError252() As String
            Get
                Return ResourceManager.GetString("USBError252", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property USBError253() As String
            Get
                Return ResourceManager.GetString("USBError253", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property USBError254() As String
            Get
                Return ResourceManager.GetString("USBError254", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property USBError255() As String
            Get
                Return ResourceManager.GetString("USBError255", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property USBNoResponse() As String
            Get
                Return ResourceManager.GetString("USBNoResponse", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property user_profile() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("user_profile", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property UserData() As String
            Get
                Return ResourceManager.GetString("UserData", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Users() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Users", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property visual_style() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("visual_style", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property WillBeImported() As String
            Get
                Return ResourceManager.GetString("WillBeImported", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property WrongCardType() As String
            Get
                Return ResourceManager.GetString("WrongCardType", resourceCulture)
            End Get
        End Property
    End Module
End Namespace
