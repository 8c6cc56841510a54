''' <summary>
''' Holds the two six-byte key arrays that the dispatcher chooses between by key code.
''' </summary>
Module modConstants
    'Bazna sifra
    Friend ReadOnly FFPasswordBytes() As Byte = New Byte() {&HFF, &HFF, &HFF, &HFF, &HFF, &HFF}

    Friend ReadOnly PasswordA() As Byte = New Byte() {&H0, &H0, &H0, &H0, &H0, &H0}

End Module
