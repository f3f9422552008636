''' <summary>
''' Startup is zero, so an unset state reads as Startup.
''' </summary>
Public Enum SettingsState

    ' Enumerations
    Startup
    Idle
    SettingChanged
    MessageAddedToQueue
    DSPResponded
    GUIUpdated

End Enum
