' Stands in for the desktop card reader library's Reader: a USB Mifare Classic encoder with one
' card on it (the card: see CardOnReader.vb, the file DesktopCard.txt in the program folder).
' Which reader is plugged in is a plain setting, the file DesktopReader.txt in the program folder:
' its first line is the number of the attached device. 255 means no reader is attached; 43 means
' the PROX_USB_X reader is (this encoder then answers 255); any other number is this encoder's
' device number (Info.txt lists 30, 40, 41, 42). Without the file this encoder is attached as
' device 30.
' The encoder's key memory: slot 13 holds the key 00 00 00 00 00 00, every other slot
' FF FF FF FF FF FF. Its calls take a slot number where a key goes.
Imports DesktopReader.ConstantsUSB

Namespace DesktopReader

    Public Class Reader

        ''' <summary>
        ''' The attached device's number, 255 (&HFF) when none is attached.
        ''' </summary>
        Public ReadOnly Property AttachedDevice As Integer
            Get
                Dim d = CardOnReader.AttachedSetting()
                Return If(d = 43, 255, d)
            End Get
        End Property

        Private Shared Function SlotKey(slot As Byte) As Byte()
            If slot = 13 Then Return New Byte(5) {}
            Return New Byte() {&HFF, &HFF, &HFF, &HFF, &HFF, &HFF}
        End Function

        Public Function ReadCardID(CardType As Byte) As ReadIDResault
            Dim res As New ReadIDResault With {.CardType = CardType}
            If AttachedDevice = 255 Then
                res.ErrorCode = ErrorCodes.ReaderNotConnected
                Return res
            End If
            Dim card = CardOnReader.Load()
            res.ErrorCode = ErrorCodes.OK
            res.MifareType = card.MifareType
            res.ID = card.UID
            res.UIDLength = CByte(card.UID.Length * 8)
            res.IDConverted7to4 = card.UID4()
            Return res
        End Function

        Public Function ReadMifareClassicBlockX(KeyType As Byte, Key As Byte, Sector As Byte, Block As Byte) As ReadBlockResault
            If AttachedDevice = 255 Then Return New ReadBlockResault With {.ErrorCode = ErrorCodes.ReaderNotConnected}
            Return CardOnReader.Load().ReadBlock(KeyType, SlotKey(Key), Sector, Block)
        End Function

        Public Function WriteMifareClassicBlockX(KeyType As Byte, Key As Byte, Sector As Byte, Block As Byte, Data As Byte()) As Integer
            If AttachedDevice = 255 Then Return ErrorCodes.ReaderNotConnected
            Return CardOnReader.Load().WriteBlock(KeyType, SlotKey(Key), Sector, Block, Data)
        End Function

        ''' <summary>
        ''' Authenticates with slot Key and writes the sector trailer: the keys of slots NewKeyA and
        ''' NewKeyB, the access bytes between them.
        ''' </summary>
        Public Function WriteMifareClassicPasswordX(KeyType As Byte, Key As Byte, Sector As Byte, NewKeyA As Byte, NewKeyB As Byte, Access0 As Byte, Access1 As Byte, Access2 As Byte, Access3 As Byte) As Integer
            If AttachedDevice = 255 Then Return ErrorCodes.ReaderNotConnected
            Return CardOnReader.Load().WriteKeys(KeyType, SlotKey(Key), Sector, SlotKey(NewKeyA), SlotKey(NewKeyB), {Access0, Access1, Access2, Access3})
        End Function

    End Class

End Namespace
