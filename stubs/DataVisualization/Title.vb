' Stands in for Title of the framework's chart control, which Mono can't run (see Chart.vb):
' a line of text across the top of the chart.
Public Class Title
    Inherits ChartNamedElement

    Public Property Text As String = ""
    Public Property Font As New Font("Microsoft Sans Serif", 8)
    Public Property ForeColor As Color = Color.Black

End Class
