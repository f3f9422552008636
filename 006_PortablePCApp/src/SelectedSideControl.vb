''' <summary>
''' None is zero, so an unset field means no side tab is active.
''' </summary>
Public Enum SelectedSideControl

    ' Enumerations
    ' these describe the state of the active tab
    None
    LiveGraph
    MonitorGraph
    ExtendedPanels

End Enum
