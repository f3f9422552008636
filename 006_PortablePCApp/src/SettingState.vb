''' <summary>
''' Setting states with fixed values: Startup 0, C 1, FILEChanged 2.
''' </summary>
Public Enum SettingState
    Startup = 0
    C = 1
    FILEChanged = 2
End Enum
