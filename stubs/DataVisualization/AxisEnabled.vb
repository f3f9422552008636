' Stands in for the AxisEnabled enumeration of the framework's chart control, which Mono can't run (see Chart.vb):
' whether an axis is drawn (Auto: when a series uses it).
Public Enum AxisEnabled
    Auto
    [True]
    [False]
End Enum
