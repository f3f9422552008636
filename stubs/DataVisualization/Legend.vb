' Stands in for Legend of the framework's chart control, which Mono can't run (see Chart.vb):
' the box listing the series (or a doughnut's points) whose Legend names it, docked to a side
' of the chart, or of the chart area named by DockedToChartArea.
Public Class Legend
    Inherits ChartNamedElement

    Public Property Font As New Font("Microsoft Sans Serif", 8)
    Public Property ForeColor As Color = Color.Black
    Public Property BackColor As Color = Color.Transparent
    Public Property Title As String = ""
    Public Property TitleFont As New Font("Microsoft Sans Serif", 8, FontStyle.Bold)
    Public Property Alignment As StringAlignment = StringAlignment.Near
    Public Property Docking As Docking = Docking.Right
    Public Property DockedToChartArea As String = ""

End Class
