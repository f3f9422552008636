' Stands in for the Docking enumeration of the framework's chart control, which Mono can't run (see Chart.vb):
' the side of the chart or chart area a legend sits on.
Public Enum Docking
    Top
    Right
    Bottom
    Left
End Enum
