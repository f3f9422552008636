''' <summary>
''' Kinds of value a setting holds, numbered 0 to 4 by declaration order.
''' </summary>
Public Enum SettingsEnumType
    EnumInteger
    EnumSingle
    EnumList
    EnumString
    EnumBoolean
End Enum
