''' <summary>
''' TypeFloat is one; zero names no type, so an unset field matches nothing.
''' </summary>
Public Enum SettingsDataType
    TypeFloat = 1
    TypeList
    TypeString
    TypeBoolean
    TypeList2
    TypeListML

    'FlowmeterSetting's names for the numeric and the plain string type.
    TypeValue = TypeFloat
    TypeStringRaw = TypeString
End Enum
