' Stands in for TickMark of the framework's chart control, which Mono can't run (see Chart.vb):
' the short marks an axis draws outside its chart area, spaced like a Grid.
Public Class TickMark
    Inherits Grid

    Public Sub New()
        LineColor = Color.Black
    End Sub

End Class
