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

    'FlowmeterSetting colours a setting in this state as changed; nothing sets it yet.
    BaseValueRestored = 6

End Enum
