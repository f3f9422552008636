' Stands in for Grid of the framework's chart control, which Mono can't run (see Chart.vb):
' the lines an axis draws across its chart area every Interval (0: the axis's own interval).
Public Class Grid

    Public Property Enabled As Boolean = True
    Public Property Interval As Double
    Public Property IntervalType As DateTimeIntervalType = DateTimeIntervalType.Auto
    Public Property LineColor As Color = Color.Gray

End Class
