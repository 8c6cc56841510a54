''' <summary>
''' Program-wide shared state for card work: reader objects, 16-byte crypto buffers, byte codes for
''' reader models, USB commands and card types, language choices, weekday names, sync settings and a
''' map of automatic actions. Module members are visible everywhere and live for the whole run, so
''' any code can read or replace them. Callers must fill the buffers and strings before use.
''' </summary>
Module modVarijabli
    Friend USBReader As DesktopReader.Reader
    Friend PROX_USB_X_Reader As PROX_USB_X

    ''' <summary>
    ''' New Byte(15) makes 16 elements, zero-filled until code writes a real key.
    ''' </summary>
    Friend kluc As Byte() = New Byte(15) {} ' The key for encryption
    Friend AESIV As Byte() = New Byte(15) {} 'The IV (initial vector) for encryption
    ''' <summary>
    ''' Sixteen bytes of 255, the same length as the key and IV buffers.
    ''' </summary>
    Friend AllFFBytes As Byte() = {255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255}
    ''' <summary>
    ''' Also 16 zero bytes until assigned.
    ''' </summary>
    Friend HEP As Byte() = New Byte(15) {}
    Friend HotelPass As Integer
 
    Friend Structure stReaderTypes
        Public Const DINMTPX_MF_SA As Byte = 100
        Public Const HL1000_MF As Byte = 102
        Public Const AL_500_PB As Byte = 104
        Public Const AlrevoBattery As Byte = 105
    End Structure

    ''' <summary>
    ''' Both sector numbers start at 1 and can be changed at run time.
    ''' </summary>
    Friend g_byteInitCardSector As Byte = 1
    Friend g_byteCardSector As Byte = 1

    Friend Structure stUsbCmd
        Public Const getCardID As Byte = 7
        Public Const ReadBlock As Byte = 16
        Public Const WriteBlock As Byte = 17
        Public Const SetAccessRights As Byte = 18
        Public Const EraseCard As Byte = 15
    End Structure

    Friend Structure stPassword
        Public intPass As Integer
        Public strPass As String
    End Structure

    Friend Const APassword As Byte = 13
    Friend Const FFPassword As Byte = 3

    ''' <summary>
    ''' New Byte(8) gives nine elements, indexes 0 to 8.
    ''' </summary>
    Friend g_byteDST As Byte() = New Byte(8) {}

    Friend gstrLanguageCol As String = "L1"
    ''' <summary>
    ''' Each pair maps a display name to a two-letter culture code. List order is kept, so this is
    ''' the order the languages appear when enumerated.
    ''' </summary>
    Friend Languages As List(Of KeyValuePair(Of String, String)) = New List(Of KeyValuePair(Of String, String))(New KeyValuePair(Of String, String)() {New KeyValuePair(Of String, String)("English", "en"), New KeyValuePair(Of String, String)("Italiano", "it"), New KeyValuePair(Of String, String)("Español", "es"), New KeyValuePair(Of String, String)("Nederlands", "nl"), New KeyValuePair(Of String, String)("Français", "fr"), New KeyValuePair(Of String, String)("Deutsch", "de"), New KeyValuePair(Of String, String)("Português", "pt"), New KeyValuePair(Of String, String)("Český", "cs")})

    Friend gstrDefaultCardPrinter As String
    Friend gimgUserImage As Image

    Friend strMonday As String
    Friend strTuesday As String
    Friend strWednesday As String
    Friend strThursday As String
    Friend strFriday As String
    Friend strSaturday As String
    Friend strSunday As String

    ''' <summary>
    ''' Starts with empty strings rather than Nothing, so string members can be read safely before
    ''' any settings are loaded.
    ''' </summary>
    Friend SyncOptions As stDBSync = New stDBSync With {.Folder = "", .ZIPPassword = ""}
    Friend Structure stDBSync
        Public Folder As String
        Public ZIPPassword As String
    End Structure


    ''' <summary>
    ''' Starts empty. Because of byte keys, calling Add twice with the same code throws.
    ''' </summary>
    Friend dicAutomaticActions As New Dictionary(Of Byte, String)


    ''' <summary>
    ''' All eleven codes differ from each other. ChangePass (102) matches HL1000_MF in
    ''' stReaderTypes, so the meaning of a byte depends on which set it is checked against.
    ''' </summary>
    Friend Structure stCardTypes
        Public Const InitCard As Byte = 85
        Public Const ConfigCard As Byte = 87
        Public Const ConfigCardWithTime As Byte = 86
        Public Const UserCard As Byte = 22
        Public Const ClockCard As Byte = 51
        Public Const ClearCard As Byte = 34
        Public Const BlacklistCard As Byte = 69 '01000101  01000110  01000111
        Public Const RemoveBlacklistCard As Byte = 70 '01000101  01000110  01000111
        Public Const ClearBlacklistCard As Byte = 71 '01000101  01000110  01000111
        Public Const EventCard As Byte = 187
        Public Const ChangePass As Byte = 102
    End Structure

    ''' <summary>
    ''' A fresh value has Success False, Credit 0 and IDString Nothing until filled in.
    ''' </summary>
    Structure CardCreditInfo
        Dim Success As Boolean
        Dim Credit As UShort
        Dim IDString As String
    End Structure

End Module
