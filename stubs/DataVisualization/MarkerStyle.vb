' Stands in for the MarkerStyle enumeration of the framework's chart control, which Mono can't run (see Chart.vb):
' the marker drawn at each point of a line or point series.
Public Enum MarkerStyle
    None
    Square
    Circle
End Enum
