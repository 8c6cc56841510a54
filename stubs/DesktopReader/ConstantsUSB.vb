' Stands in for the desktop card reader library's ConstantsUSB: the results its read calls give
' back and the codes they carry. ErrorCode 255 (OK) means success; any other code names the fault
' (LockManager shows it through its resource "USBError" & code).

Namespace DesktopReader

    Public NotInheritable Class ConstantsUSB

        Public Structure ReadIDResault
            Public ErrorCode As Integer
            ' The card type asked for (2: ISO 14443 A, Mifare).
            Public CardType As Byte
            ' The card's SAK byte, one of MifareTypes.
            Public MifareType As Byte
            ' The UID's length in bits, one of UIDLengths.
            Public UIDLength As Byte
            Public ID As Byte()
            ' A 7-byte UID folded to 4 bytes (byte i Xor byte i + 3); a 4-byte UID as it is.
            Public IDConverted7to4 As Byte()
        End Structure

        Public Structure ReadBlockResault
            Public ErrorCode As Integer
            Public BlockData As Byte()
        End Structure

        Public Enum MifareTypes As Byte
            MifareUltralight = &H0
            MifareClassic1K = &H8
            MifareMini = &H9
            MifareClassic4K = &H18
            MifareDESFire = &H20
        End Enum

        Public Enum UIDLengths As Byte
            UID4bytes = 32
            UID7bytes = 56
        End Enum

        Public Enum ErrorCodes As Integer
            WriteRefused = 249
            CardNotSupported = 250
            WrongAddress = 251
            AuthenticationFailed = 252
            NoCard = 253
            ReaderNotConnected = 254
            OK = 255
        End Enum

    End Class

End Namespace
