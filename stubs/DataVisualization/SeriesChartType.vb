' Stands in for the SeriesChartType enumeration of the framework's chart control, which Mono can't run (see Chart.vb):
' how a series is drawn.
Public Enum SeriesChartType
    Point
    Line
    FastLine
    Column
    Doughnut
End Enum
