' Stands in for the ScrollType enumeration of the framework's chart control, which Mono can't run (see Chart.vb):
' the direction of ScaleView.Scroll, a tenth of the view at a time.
Public Enum ScrollType
    SmallIncrement
    SmallDecrement
End Enum
