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

    'SideControl's names for the monitor graph and the scrolling panels.
    HistoricGraph = MonitorGraph
    ScrollingPanel1 = ExtendedPanels

End Enum
