' Stands in for Annotation of the framework's chart control, which Mono can't run (see Chart.vb):
' the base of the marks drawn over a chart area: X is in the units of the chart area's X axis
' (the area named by ClipToChartArea, or by AxisXName before its "\r"), AnchorY in percent of
' the chart's height. The code changes X, Visible and the colours while the chart is shown.
Public MustInherit Class Annotation
    Inherits ChartNamedElement

    Private mX As Double = Double.NaN
    Private mVisible As Boolean = True
    Private mLineColor As Color = Color.Black
    Private mForeColor As Color = Color.Black

    Public Property AnchorY As Double = Double.NaN
    Public Property AnchorAlignment As ContentAlignment = ContentAlignment.MiddleCenter
    Public Property AxisXName As String = ""
    Public Property YAxisName As String = ""
    Public Property ClipToChartArea As String = ""

    Public Property X As Double
        Get
            Return mX
        End Get
        Set(ByVal value As Double)
            mX = value
            Changed()
        End Set
    End Property

    Public Property Visible As Boolean
        Get
            Return mVisible
        End Get
        Set(ByVal value As Boolean)
            mVisible = value
            Changed()
        End Set
    End Property

    Public Property LineColor As Color
        Get
            Return mLineColor
        End Get
        Set(ByVal value As Color)
            mLineColor = value
            Changed()
        End Set
    End Property

    Public Property ForeColor As Color
        Get
            Return mForeColor
        End Get
        Set(ByVal value As Color)
            mForeColor = value
            Changed()
        End Set
    End Property

    ''' <summary>
    ''' The name of the chart area whose axes place the annotation.
    ''' </summary>
    Friend Function AreaName() As String
        If ClipToChartArea <> "" Then Return ClipToChartArea
        Return AxisXName.Split(New String() {"\r"}, StringSplitOptions.None)(0)
    End Function

    Friend MustOverride Sub Draw(ByVal g As Graphics, ByVal x As Single, ByVal plot As RectangleF, ByVal chartHeight As Integer)

End Class
