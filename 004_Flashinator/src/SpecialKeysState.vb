''' <summary>
''' Which keys are accepted; the explicit 3 and 4 match their default positions.
''' </summary>
Public Enum SpecialKeysState

    AllowAllKeys
    FileNameKeysOnly
    FluidNames
    NumericsAllowedNumOnly = 3
    HexAlpaAllowedHexOnly = 4

End Enum
