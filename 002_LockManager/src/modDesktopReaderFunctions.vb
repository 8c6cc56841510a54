''' <summary>
''' fnFormatClassicCard first tries to read block 0 of the sector through the dispatcher with key
''' type 0x60 and the new key code. A result of 255 counts as already set and returns True, while 0
''' returns False. Otherwise it writes the new key as both keys, together with fixed access bytes,
''' using the old key, and returns True on 255. Any other result shows the localized "USBError" plus
''' code message. Exceptions show a message and return False. CardIDDetails carries card data
''' returned by the reader.
''' </summary>
Module modDesktopReaderFunctions

    Friend Function fnFormatClassicCard(sector As Byte, OldPassword As Byte, NewPassword As Byte) As Boolean
        'formatira karticu i postavlja nove kljucove u sectoru sector
        'korisno za podesavanje default kljuceva
        Try
            Dim RBR As DesktopReader.ConstantsUSB.ReadBlockResault = DesktopReadersDispatcher.ReadMifareClassicBlock(&H60, NewPassword, sector, 0)
            If RBR.ErrorCode = 255 Then Return True
            If RBR.ErrorCode = 0 Then Return False

            'prosiruje sifru u sector
            Dim res As Integer = USBReader.WriteMifareClassicPasswordX(&H60, OldPassword, sector, NewPassword, NewPassword, &HFF, &H7, &H80, &H69)
            If res = 255 Then Return True
            MsgBox(My.Resources.ResourceManager.GetString("USBError" + res.ToString))

            Return False

        Catch ex As Exception
            MsgBox(Reflection.MethodBase.GetCurrentMethod().Name + ", Exception: ," & ex.Message)
        End Try
        Return False

    End Function

    Friend Structure CardIDDetails
        Dim IsCard As Boolean
        Dim IDString As String
        Dim IDBytes As Byte()
        Dim MifareType As Integer
        Dim Size As Integer
        Dim Version As String
    End Structure

End Module
