' Stands in for DataPoint of the framework's chart control, which Mono can't run (see Chart.vb):
' one point of a series: its X value and Y values, and the text its legend entry shows, in
' which #VAL or #VAL{format} stands for the Y value.
Public Class DataPoint

    Public Property XValue As Double
    Public Property YValues As Double() = New Double() {0}
    Public Property LegendText As String = ""

    Public Sub New()
    End Sub

    Public Sub New(ByVal xValue As Double, ByVal yValue As Double)
        Me.XValue = xValue
        YValues = New Double() {yValue}
    End Sub

End Class
