' Routes Mifare card operations to one of two reader back ends: when
' PROX_USB_X_Reader.AttachedDevice equals 43, calls go to the PROX_USB_X_Reader functions;
' otherwise they go to USBReader or fnFormatClassicCard. Keys arrive as a one-byte code. On the 43
' path, code 13 selects PasswordA and any other value selects FFPasswordBytes, while the other
' path passes the code through unchanged.
Imports DesktopReader
Imports DesktopReader.ConstantsUSB
Imports LockManager.modDesktopReaderFunctions

Friend Module DesktopReadersDispatcher


    Friend Function GetCardID() As ReadIDResault
        'ovo vraca ID iz Mifare kartica
        If PROX_USB_X_Reader.AttachedDevice = 43 Then
            Dim res As CardIDDetails = PROX_USB_X_Reader.GetCardID_PROX_USB_X
            Dim t As New ReadIDResault
            t.CardType = 2
            t.ErrorCode = 255
            t.MifareType = res.MifareType
            t.UIDLength = 32
            t.ID = res.IDBytes

            Return t
        Else
            Threading.Thread.Sleep(20)
            Return USBReader.ReadCardID(2)

        End If

    End Function

    ''' <summary>
    ''' Both branches return the name of the ErrorCodes member for the code, and Enum.GetName
    ''' returns Nothing when no member has that value.
    ''' </summary>
    Public Function GetErrorString(erorcode As Integer) As String
        If PROX_USB_X_Reader.AttachedDevice = 43 Then
            Return System.Enum.GetName(GetType(ErrorCodes), erorcode)

        Else
            Return System.Enum.GetName(GetType(ErrorCodes), erorcode)
        End If

    End Function

    Friend Function FormatClassicCard(sector As Byte, OldPassword As Byte, NewPassword As Byte) As Boolean
        'formatira karticu i postavlja nove kljucove u sectoru sector
        'korisno za podesavanje default kljuceva
        If PROX_USB_X_Reader.AttachedDevice = 43 Then
            ' Each code is mapped separately, so OldPassword 13 with NewPassword 0 authenticates
            ' with PasswordA and installs FFPasswordBytes.
            Return PROX_USB_X_Reader.FormatClassicCard_PROX_USB_X(sector, If(OldPassword = 13, PasswordA, FFPasswordBytes), If(NewPassword = 13, PasswordA, FFPasswordBytes))
        Else
            ' fnFormatClassicCard reads back through this module, which again lands on USBReader
            ' because the device is not 43.
            Return fnFormatClassicCard(sector, OldPassword, NewPassword)
        End If

    End Function

    Public Function ReadMifareClassicBlock(KeyType As Byte, key As Byte, Sector As Byte, block As Byte) As ReadBlockResault
        If PROX_USB_X_Reader.AttachedDevice = 43 Then
            ' The trailing 1 is passed only to the PROX_USB_X back end, and the USBReader call has
            ' no matching argument.
            Return PROX_USB_X_Reader.ReadMifareClassicBlock_PROX_USB_X(KeyType, If(key = 13, PasswordA, FFPasswordBytes), Sector, block, 1)
        Else
            Return USBReader.ReadMifareClassicBlockX(KeyType, key, Sector, block)

        End If
    End Function
    Public Function WriteMifareClassicBlock(KeyType As Byte, key As Byte, Sector As Byte, block As Byte, Data As Byte()) As Integer
        If PROX_USB_X_Reader.AttachedDevice = 43 Then
            Return PROX_USB_X_Reader.WriteMifareClassicBlock_PROX_USB_X(KeyType, If(key = 13, PasswordA, FFPasswordBytes), Sector, block, Data)
        Else
            Return USBReader.WriteMifareClassicBlockX(KeyType, key, Sector, block, Data)
        End If
    End Function

End Module
