' Stands in for VerticalLineAnnotation of the framework's chart control, which Mono can't run (see Chart.vb):
' a vertical line in LineColor across the chart area's plot at X.
Public Class VerticalLineAnnotation
    Inherits Annotation

    Public Property IsInfinitive As Boolean

    Friend Overrides Sub Draw(ByVal g As Graphics, ByVal x As Single, ByVal plot As RectangleF, ByVal chartHeight As Integer)
        Using pen As New Pen(LineColor)
            g.DrawLine(pen, x, plot.Top, x, plot.Bottom)
        End Using
    End Sub

End Class
