' Stands in for the card lying on a desktop reader: a Mifare Classic card (1K: 16 sectors of 4
' blocks; 4K: 32 of 4 then 8 of 16) whose blocks are 16 bytes and whose sector trailers hold key A,
' the access bits and key B. It lives in the text file DesktopCard.txt in the program folder,
' so what one job writes another reads back, and the file can be read or edited by hand:
'   TYPE=8                the card's SAK (8 Classic 1K, 24 Classic 4K; any other is a card of a
'                         kind the jobs refuse)
'   UID=1A2B3C4D          4 or 7 bytes, hex
'   0=<32 hex digits>     one line per block, numbered from 0 over the whole card
' Without the file a blank card (new UID, transport keys FF FF FF FF FF FF) is laid on the reader.
Imports System.IO
Imports DesktopReader.ConstantsUSB

Namespace DesktopReader

    Public Class CardOnReader
        Public MifareType As Byte
        Public UID As Byte()
        Private Blocks As Byte()()

        Private Shared ReadOnly Property FilePath As String
            Get
                Return Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "DesktopCard.txt")
            End Get
        End Property

        ''' <summary>
        ''' The number of the attached device, from DesktopReader.txt (see Reader.vb); 30 without it.
        ''' </summary>
        Public Shared Function AttachedSetting() As Integer
            Dim f = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "DesktopReader.txt")
            If Not File.Exists(f) Then Return 30
            Return CInt(File.ReadAllLines(f)(0).Trim)
        End Function

        Public Shared Function Load() As CardOnReader
            Dim c As New CardOnReader
            If Not File.Exists(FilePath) Then
                c.UID = New Byte(3) {}
                Dim r As New Random
                r.NextBytes(c.UID)
                c.MifareType = MifareTypes.MifareClassic1K
                c.Blocks = New Byte(63)() {}
                For i As Integer = 0 To 63
                    c.Blocks(i) = New Byte(15) {}
                    If i Mod 4 = 3 Then c.Blocks(i) = {&HFF, &HFF, &HFF, &HFF, &HFF, &HFF, &HFF, &H7, &H80, &H69, &HFF, &HFF, &HFF, &HFF, &HFF, &HFF}
                Next
                Array.Copy(c.UID, c.Blocks(0), 4)
                c.Blocks(0)(4) = c.UID(0) Xor c.UID(1) Xor c.UID(2) Xor c.UID(3)
                c.Blocks(0)(5) = c.MifareType
                c.Save()
                Return c
            End If
            Dim values As New Dictionary(Of String, String)
            For Each line In File.ReadAllLines(FilePath)
                Dim p = line.IndexOf("="c)
                If p > 0 Then values(line.Substring(0, p).Trim) = line.Substring(p + 1).Trim
            Next
            c.MifareType = CByte(values("TYPE"))
            c.UID = FromHex(values("UID"))
            c.Blocks = New Byte(If(c.MifareType = MifareTypes.MifareClassic4K, 255, 63))() {}
            For i As Integer = 0 To c.Blocks.Length - 1
                c.Blocks(i) = If(values.ContainsKey(i.ToString), FromHex(values(i.ToString)), New Byte(15) {})
            Next
            Return c
        End Function

        Public Sub Save()
            Dim lines As New List(Of String) From {"TYPE=" & MifareType.ToString, "UID=" & BitConverter.ToString(UID).Replace("-", "")}
            For i As Integer = 0 To Blocks.Length - 1
                lines.Add(i.ToString & "=" & BitConverter.ToString(Blocks(i)).Replace("-", ""))
            Next
            File.WriteAllLines(FilePath, lines)
        End Sub

        Private Shared Function FromHex(s As String) As Byte()
            Dim b(s.Length \ 2 - 1) As Byte
            For i As Integer = 0 To b.Length - 1
                b(i) = Convert.ToByte(s.Substring(i * 2, 2), 16)
            Next
            Return b
        End Function

        ''' <summary>
        ''' The block's index on the card, or -1 when the sector or block is not on it.
        ''' </summary>
        Private Function BlockIndex(sector As Byte, block As Byte) As Integer
            If sector < 32 Then
                If block > 3 OrElse sector * 4 >= Blocks.Length Then Return -1
                Return sector * 4 + block
            End If
            If block > 15 OrElse 128 + (sector - 32) * 16 >= Blocks.Length Then Return -1
            Return 128 + (sector - 32) * 16 + block
        End Function

        Private Function TrailerIndex(sector As Byte) As Integer
            Return BlockIndex(sector, If(sector < 32, 3, 15))
        End Function

        ''' <summary>
        ''' Authenticates the sector with key A (&H60) or key B (&H61): OK, or the code of the fault.
        ''' </summary>
        Private Function Authenticate(keyType As Byte, key As Byte(), sector As Byte, block As Byte) As Integer
            If MifareType <> MifareTypes.MifareClassic1K AndAlso MifareType <> MifareTypes.MifareClassic4K Then Return ErrorCodes.CardNotSupported
            If BlockIndex(sector, block) < 0 Then Return ErrorCodes.WrongAddress
            Dim trailer = Blocks(TrailerIndex(sector))
            Dim offset As Integer = If(keyType = &H61, 10, 0)
            For i As Integer = 0 To 5
                If key(i) <> trailer(offset + i) Then Return ErrorCodes.AuthenticationFailed
            Next
            Return ErrorCodes.OK
        End Function

        Public Function ReadBlock(keyType As Byte, key As Byte(), sector As Byte, block As Byte) As ReadBlockResault
            Dim res As New ReadBlockResault With {.ErrorCode = Authenticate(keyType, key, sector, block)}
            If res.ErrorCode <> ErrorCodes.OK Then Return res
            res.BlockData = CType(Blocks(BlockIndex(sector, block)).Clone(), Byte())
            ' A trailer never gives its key A away.
            If BlockIndex(sector, block) = TrailerIndex(sector) Then Array.Clear(res.BlockData, 0, 6)
            Return res
        End Function

        Public Function WriteBlock(keyType As Byte, key As Byte(), sector As Byte, block As Byte, data As Byte()) As Integer
            Dim res = Authenticate(keyType, key, sector, block)
            If res <> ErrorCodes.OK Then Return res
            ' Block 0 holds the maker's data and the UID.
            If sector = 0 AndAlso block = 0 Then Return ErrorCodes.WriteRefused
            Array.Copy(data, Blocks(BlockIndex(sector, block)), 16)
            Save()
            Return ErrorCodes.OK
        End Function

        ''' <summary>
        ''' Writes the sector trailer: new key A, the access bits (3 bytes and the spare byte), new
        ''' key B.
        ''' </summary>
        Public Function WriteKeys(keyType As Byte, key As Byte(), sector As Byte, keyA As Byte(), keyB As Byte(), access As Byte()) As Integer
            Dim trailer(15) As Byte
            Array.Copy(keyA, 0, trailer, 0, 6)
            Array.Copy(access, 0, trailer, 6, 4)
            Array.Copy(keyB, 0, trailer, 10, 6)
            Return WriteBlock(keyType, key, sector, If(sector < 32, CByte(3), CByte(15)), trailer)
        End Function

        ''' <summary>
        ''' The UID folded to 4 bytes: a 7-byte UID gives byte i Xor byte i + 3.
        ''' </summary>
        Public Function UID4() As Byte()
            If UID.Length = 4 Then Return UID
            Dim b(3) As Byte
            For i As Integer = 0 To 3
                b(i) = UID(i) Xor UID(i + 3)
            Next
            Return b
        End Function

    End Class

End Namespace
