' Stands in for the ChartDashStyle enumeration of the framework's chart control, which Mono can't run (see Chart.vb):
' the dash pattern of a series line.
Public Enum ChartDashStyle
    Solid
    Dot
End Enum
