' Stands in for TextAnnotation of the framework's chart control, which Mono can't run (see Chart.vb):
' Text in ForeColor at X and AnchorY, placed by AnchorAlignment.
Public Class TextAnnotation
    Inherits Annotation

    Public Property Text As String = ""
    Public Property Font As New Font("Microsoft Sans Serif", 8)

    Friend Overrides Sub Draw(ByVal g As Graphics, ByVal x As Single, ByVal plot As RectangleF, ByVal chartHeight As Integer)
        Dim y As Single = If(Double.IsNaN(AnchorY), plot.Top, CSng(chartHeight * AnchorY / 100))
        Dim size As SizeF = g.MeasureString(Text, Font)
        Select Case AnchorAlignment
            Case ContentAlignment.TopCenter, ContentAlignment.MiddleCenter, ContentAlignment.BottomCenter
                x -= size.Width / 2
            Case ContentAlignment.TopRight, ContentAlignment.MiddleRight, ContentAlignment.BottomRight
                x -= size.Width
        End Select
        Select Case AnchorAlignment
            Case ContentAlignment.MiddleLeft, ContentAlignment.MiddleCenter, ContentAlignment.MiddleRight
                y -= size.Height / 2
            Case ContentAlignment.BottomLeft, ContentAlignment.BottomCenter, ContentAlignment.BottomRight
                y -= size.Height
        End Select
        Using brush As New SolidBrush(ForeColor)
            g.DrawString(Text, Font, brush, x, y)
        End Using
    End Sub

End Class
