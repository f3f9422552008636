''' <summary>
''' None is zero, so an unset field selects no upper tab.
''' </summary>
Public Enum SelectedStatusBar

    ' Enumerations
    ' these are upper tabs at the top of the Glass
    None
    Standard
    TTSetup
    Shutdown
    Logging
    Wizard
    SystemDebug
    About

End Enum
