' Stands in for the LabelAutoFitStyles enumeration of the framework's chart control, which Mono can't run (see Chart.vb):
' how axis labels may be resized to fit (held only).
<Flags>
Public Enum LabelAutoFitStyles
    None = 0
    IncreaseFont = 1
    DecreaseFont = 2
End Enum
