' Stands in for Series of the framework's chart control, which Mono can't run (see Chart.vb):
' a set of points drawn in a chart area as a line, points, columns or a doughnut, listed in
' the legend named by Legend.
Public Class Series
    Inherits ChartNamedElement

    Public Property ChartArea As String = ""
    Public Property Legend As String = ""
    Public Property LegendText As String = ""
    Public Property ChartType As SeriesChartType = SeriesChartType.Column
    Public Property Color As Color = Color.Empty
    Public Property BorderWidth As Integer = 1
    Public Property BorderDashStyle As ChartDashStyle = ChartDashStyle.Solid
    Public Property MarkerStyle As MarkerStyle = MarkerStyle.None
    Public Property MarkerSize As Integer = 5
    Public Property MarkerColor As Color = Color.Empty
    Public Property MarkerBorderColor As Color = Color.Empty
    Public Property YAxisType As AxisType = AxisType.Primary
    Public Property Enabled As Boolean = True
    Public ReadOnly Property Points As DataPointCollection

    Friend XValuesAreDates As Boolean

    Public Sub New()
        Points = New DataPointCollection(Me)
    End Sub

    Friend Sub Repaint()
        Changed()
    End Sub

    ''' <summary>
    ''' The X value of each point; points that all sit at X = 0 (as the designers add them) are
    ''' numbered 1, 2, 3 ... instead.
    ''' </summary>
    Friend Function XValues() As Double()
        Dim x(Points.Count - 1) As Double
        Dim numbered As Boolean = IsNumbered()
        For i As Integer = 0 To Points.Count - 1
            x(i) = If(numbered, i + 1, Points(i).XValue)
        Next
        Return x
    End Function

    Friend Function IsNumbered() As Boolean
        For Each p As DataPoint In Points
            If p.XValue <> 0 Then Return False
        Next
        Return True
    End Function

End Class
