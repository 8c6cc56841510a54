' Declares the controls and private settings of a Windows Forms window for USB lock configuration.
' Every control field is declared WithEvents, so handler methods can attach to it with Handles
' clauses. The private fields hold settings as bytes, strings, integers and booleans, paired with
' a connection object of type USBDevice.USBConnection. None of these fields is assigned here, so
' each starts at its language default until other code sets it.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmUSBLock
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend access lets any code in the same assembly reach these controls directly, not only
    ''' this form.
    ''' </summary>
    Friend WithEvents lblNoOpenings As System.Windows.Forms.Label
    Friend WithEvents gbAutoOpen As System.Windows.Forms.GroupBox
    Friend WithEvents dgvAutoOpen As System.Windows.Forms.DataGridView
    Friend WithEvents btnUploadConfig As System.Windows.Forms.Button
    Friend WithEvents dgvCards As System.Windows.Forms.DataGridView
    ''' <summary>
    ''' The eight columns from colUser to colBlacklisted belong together: seven text columns
    ''' followed by one check box column. Cell values in the check box column are read as booleans,
    ''' not as text.
    ''' </summary>
    Friend WithEvents colUser As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colCardType As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colIssueDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colValidFrom As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colValidTo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colBlUntil As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colCardID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colBlacklisted As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents lblReaderType As System.Windows.Forms.Label
    Friend WithEvents lblProductTypeName As System.Windows.Forms.Label
    Friend WithEvents lblFirmwareVer As System.Windows.Forms.Label
    Friend WithEvents lblFWVer As System.Windows.Forms.Label
    Friend WithEvents lblDoor As System.Windows.Forms.Label
    Friend WithEvents lblLockName As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtHolidays As System.Windows.Forms.TextBox
    Friend WithEvents lblHolidays As System.Windows.Forms.Label
    ''' <summary>
    ''' These four text columns form a separate group of columns from the run above.
    ''' </summary>
    Friend WithEvents colStatus As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colCard_ID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colBlacklistDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colBlacklistedUntil As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' colAction is a combo box column, so its cells can offer a fixed list of choices. It is
    ''' followed by eight check box columns, colM through colHol, which form one row layout.
    ''' </summary>
    Friend WithEvents colAction As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents colM As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents colTu As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents colW As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents colTh As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents colF As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents colSa As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents colSu As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents colHol As System.Windows.Forms.DataGridViewCheckBoxColumn
    ''' <summary>
    ''' colAction1 through ColHolInit repeat the same layout: one combo box column and then eight
    ''' check box columns. Code that walks either set by position depends on this order.
    ''' </summary>
    Friend WithEvents colAction1 As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents colM1 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents colTu1 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents colW1 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents colTh1 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents colF1 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents colSa1 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents colSu1 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents ColHolInit As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents btnFirmwareInfo As System.Windows.Forms.Button

    ' USB Keys

    ' USBEncryption Password

    ' no Encryption USB Lock


    Private byteRoomNumber As Byte
    ''' <summary>
    ''' Byte fields can only hold values from 0 to 255 and start at 0.
    ''' </summary>
    Private BLCardType As Byte
    Private byteWorkDays As Byte

    ''' <summary>
    ''' Each string value is paired with an Old counterpart of the same kind. Both fields of a pair
    ''' start as Nothing until they are assigned.
    ''' </summary>
    Private strRoomPassword As String
    Private strOldRoomPassword As String
    Private strFloorPassword As String
    Private strOldFloorPassword As String
    Private strBuildingPassword As String
    Private strOldBuildingPassword As String

    Private strLockType As String

    ''' <summary>
    ''' These integer fields start at 0.
    ''' </summary>
    Private intWorkHours As Integer
    Private intLockRelay As Integer
    Private intNoEvents As Integer
    Private intEvents As Integer
    Private intNoBL As Integer
    Private intCreditReduce As Integer

    ''' <summary>
    ''' These boolean flags start as False.
    ''' </summary>
    Private CreditEnabled As Boolean
    Private Backlight As Boolean
    Private TimeAlarm As Boolean
    Private Holidays As Boolean

    Private cmdAction As String

    Private Privacy As Byte

    Private ProductCode As Byte

    'USB Connector
    Private USBLock As USBDevice.USBConnection

End Class
