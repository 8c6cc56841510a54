' Stands in for the PROX_USB_X desktop reader (device 43) and its calls. It is attached only when
' the setting DesktopReader.txt in the program folder says 43 (see stubs/DesktopReader/Reader.vb);
' then it serves the same card as the USB encoder (DesktopCard.txt, see CardOnReader.vb), taking
' keys as their six bytes. Its calls return LockManager's own CardIDDetails, so this file is
' compiled into LockManager, not into the DesktopReader assembly.
Imports System.IO
Imports DesktopReader
Imports DesktopReader.ConstantsUSB

Friend Class PROX_USB_X

    ''' <summary>
    ''' Set by the program while a firmware update runs.
    ''' </summary>
    Public FirmwareUpdateON As Boolean

    ''' <summary>
    ''' 43 while this reader is attached, 255 (&HFF) otherwise.
    ''' </summary>
    Public ReadOnly Property AttachedDevice As Integer
        Get
            Return If(CardOnReader.AttachedSetting() = 43, 43, 255)
        End Get
    End Property

    Public Function GetCardID_PROX_USB_X() As CardIDDetails
        Dim res As New CardIDDetails
        If AttachedDevice <> 43 Then Return res
        Dim card = CardOnReader.Load()
        res.IsCard = True
        res.IDBytes = card.UID
        res.IDString = BitConverter.ToString(card.UID).Replace("-", "")
        res.MifareType = card.MifareType
        res.Size = If(card.MifareType = MifareTypes.MifareClassic4K, 4096, 1024)
        Return res
    End Function

    ''' <summary>
    ''' True when the sector already opens with NewKey; otherwise opens it with OldKey and sets
    ''' NewKey as keys A and B with the transport access bits.
    ''' </summary>
    Public Function FormatClassicCard_PROX_USB_X(Sector As Byte, OldKey As Byte(), NewKey As Byte()) As Boolean
        If AttachedDevice <> 43 Then Return False
        Dim card = CardOnReader.Load()
        If card.ReadBlock(&H60, NewKey, Sector, 0).ErrorCode = ErrorCodes.OK Then Return True
        Return card.WriteKeys(&H60, OldKey, Sector, NewKey, NewKey, {&HFF, &H7, &H80, &H69}) = ErrorCodes.OK
    End Function

    ''' <summary>
    ''' Reads Count blocks from Block on; BlockData holds them one after the other.
    ''' </summary>
    Public Function ReadMifareClassicBlock_PROX_USB_X(KeyType As Byte, Key As Byte(), Sector As Byte, Block As Byte, Count As Integer) As ReadBlockResault
        If AttachedDevice <> 43 Then Return New ReadBlockResault With {.ErrorCode = ErrorCodes.ReaderNotConnected}
        Dim card = CardOnReader.Load()
        Dim data As New List(Of Byte)
        For i As Integer = 0 To Count - 1
            Dim r = card.ReadBlock(KeyType, Key, Sector, CByte(Block + i))
            If r.ErrorCode <> ErrorCodes.OK Then Return r
            data.AddRange(r.BlockData)
        Next
        Return New ReadBlockResault With {.ErrorCode = ErrorCodes.OK, .BlockData = data.ToArray}
    End Function

    Public Function WriteMifareClassicBlock_PROX_USB_X(KeyType As Byte, Key As Byte(), Sector As Byte, Block As Byte, Data As Byte()) As Integer
        If AttachedDevice <> 43 Then Return ErrorCodes.ReaderNotConnected
        Return CardOnReader.Load().WriteBlock(KeyType, Key, Sector, Block, Data)
    End Function

    ''' <summary>
    ''' Sends the firmware file to the reader in 64-byte packets, one step of the bar per packet.
    ''' </summary>
    Public Sub UpdateFirmware(FileName As String, Bar As ProgressBar)
        If AttachedDevice <> 43 Then Exit Sub
        Dim image = File.ReadAllBytes(FileName)
        Dim packets As Integer = (image.Length + 63) \ 64
        Bar.Minimum = 0
        Bar.Maximum = Math.Max(packets, 1)
        Bar.Value = 0
        For i As Integer = 0 To packets - 1
            Threading.Thread.Sleep(20)
            Bar.Value = i + 1
            Bar.Refresh()
            Application.DoEvents()
        Next
    End Sub

End Class
