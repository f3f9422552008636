' Stands in for ElementPosition of the framework's chart control, which Mono can't run (see Chart.vb):
' where a chart area sits, in percent of the chart (Auto: the chart lays its areas out).
Public Class ElementPosition

    Public Property Auto As Boolean = True
    Public Property X As Single
    Public Property Y As Single
    Public Property Width As Single
    Public Property Height As Single

End Class
