' Stands in for ChartNamedElement of the framework's chart control, which Mono can't run (see Chart.vb):
' the base of the chart's named parts (chart areas, series, legends, titles, annotations). Each
' knows the chart it was added to, so that a change repaints it.
Public MustInherit Class ChartNamedElement

    Public Property Name As String = ""

    Friend Chart As Chart

    Protected Sub Changed()
        If Chart IsNot Nothing Then Chart.Invalidate()
    End Sub

End Class
