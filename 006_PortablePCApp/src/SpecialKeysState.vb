''' <summary>
''' Key filter modes 0 to 4, from all keys down to hex only.
''' </summary>
Public Enum SpecialKeysState
    AllowAllKeys = 0
    FileNameKeysOnly = 1
    FluidNames = 2
    NumericsAllowedNumOnly = 3
    HexAlpaAllowedHexOnly = 4
End Enum
