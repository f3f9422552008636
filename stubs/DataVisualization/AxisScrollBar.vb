' Stands in for AxisScrollBar of the framework's chart control, which Mono can't run (see Chart.vb):
' the bar drawn along a zoomed axis, showing where the view is; a click on it scrolls the
' view toward the clicked side.
Public Class AxisScrollBar

    Public Property Enabled As Boolean = True
    Public Property BackColor As Color = Color.Silver
    Public Property ButtonColor As Color = Color.Gray
    Public Property LineColor As Color = Color.Black
    Public Property Size As Double = 14

End Class
