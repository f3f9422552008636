' Stands in for the AxisType enumeration of the framework's chart control, which Mono can't run (see Chart.vb):
' the Y axis a series is plotted against (Secondary: AxisY2).
Public Enum AxisType
    Primary
    Secondary
End Enum
