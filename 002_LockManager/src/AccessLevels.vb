''' <summary>
''' The two built-in access levels, by their REDBR in ACCESSLEVELS (frmAccessLevels keeps IDs 1
''' and 2 from being edited or deleted).
''' </summary>
Public Enum AccessLevels
    Unlimited = 1
    NoAccess = 2
End Enum
