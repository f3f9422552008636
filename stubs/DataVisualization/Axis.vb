' Stands in for Axis of the framework's chart control, which Mono can't run (see Chart.vb):
' one axis of a chart area: its range (Minimum and Maximum, or from the data where unset), its
' view, labels, grid, tick marks and scroll bar, and the step between labels (Interval in the
' unit IntervalType; an axis counted in days, hours ... holds dates as OLE automation dates).
Public Class Axis

    Friend Const KindX As Integer = 0
    Friend Const KindY As Integer = 1
    Friend Const KindX2 As Integer = 2
    Friend Const KindY2 As Integer = 3

    Friend ReadOnly Area As ChartArea
    Friend ReadOnly Kind As Integer

    Public Property Enabled As AxisEnabled = AxisEnabled.Auto
    Public Property Minimum As Double = Double.NaN
    Public Property Maximum As Double = Double.NaN
    Public Property Interval As Double
    Public Property IntervalType As DateTimeIntervalType = DateTimeIntervalType.Auto
    Public Property IsLabelAutoFit As Boolean = True
    Public Property IsMarginVisible As Boolean = True
    Public Property IsStartedFromZero As Boolean = True
    Public Property LabelAutoFitMaxFontSize As Integer = 10
    Public Property LabelAutoFitMinFontSize As Integer = 6
    Public Property LabelAutoFitStyle As LabelAutoFitStyles = LabelAutoFitStyles.IncreaseFont Or LabelAutoFitStyles.DecreaseFont
    Public Property LabelStyle As New LabelStyle
    Public Property MajorGrid As New Grid
    Public Property MajorTickMark As New TickMark
    Public Property ScrollBar As New AxisScrollBar
    Public Property LineColor As Color = Color.Black
    Public Property Title As String = ""
    Public Property TitleFont As New Font("Microsoft Sans Serif", 8)
    Public Property TitleForeColor As Color = Color.Black
    Public ReadOnly Property ScaleView As AxisScaleView

    Friend Sub New(ByVal area As ChartArea, ByVal kind As Integer)
        Me.Area = area
        Me.Kind = kind
        ScaleView = New AxisScaleView(Me)
    End Sub

    Friend ReadOnly Property IsX As Boolean
        Get
            Return Kind = KindX OrElse Kind = KindX2
        End Get
    End Property

    Friend Sub Repaint()
        If Area.Chart IsNot Nothing Then Area.Chart.Invalidate()
    End Sub

    ''' <summary>
    ''' The enabled series of the area plotted against this axis (doughnuts have no axes).
    ''' </summary>
    Friend Function SeriesOn() As List(Of Series)
        Return Area.SeriesIn().FindAll(Function(s) s.ChartType <> SeriesChartType.Doughnut AndAlso
            (Kind = KindX OrElse (Kind = KindY AndAlso s.YAxisType = AxisType.Primary) OrElse (Kind = KindY2 AndAlso s.YAxisType = AxisType.Secondary)))
    End Function

    ''' <summary>
    ''' Drawn when enabled, or (Auto) for X and Y always and for X2 and Y2 when a series uses them.
    ''' </summary>
    Friend Function IsShown() As Boolean
        Return Enabled = AxisEnabled.True OrElse (Enabled = AxisEnabled.Auto AndAlso (Kind = KindX OrElse Kind = KindY OrElse SeriesOn().Count > 0))
    End Function

    Friend Function IsDate() As Boolean
        Return (IntervalType >= DateTimeIntervalType.Years AndAlso IntervalType <= DateTimeIntervalType.Milliseconds) OrElse
            (IsX AndAlso SeriesOn().Exists(Function(s) s.XValuesAreDates))
    End Function

    ''' <summary>
    ''' A round step giving about five steps over the span: 1, 2 or 5 times a power of ten.
    ''' </summary>
    Friend Shared Function NiceStep(ByVal span As Double) As Double
        If Not span > 0 Then Return 1
        Dim unit As Double = Math.Pow(10, Math.Floor(Math.Log10(span / 5)))
        Dim m As Double = span / 5 / unit
        Return unit * If(m <= 1, 1, If(m <= 2, 2, If(m <= 5, 5, 10)))
    End Function

    ''' <summary>
    ''' The axis's whole range: Minimum and Maximum where set, else from the data of its series
    ''' (a Y axis from zero unless IsStartedFromZero is off), rounded out to a round step.
    ''' </summary>
    Friend Sub GetRange(ByRef lo As Double, ByRef hi As Double)
        lo = Minimum
        hi = Maximum
        If Not (Double.IsNaN(lo) OrElse Double.IsNaN(hi)) Then
            If hi <= lo Then hi = lo + 1
            Return
        End If
        Dim dataMin As Double = Double.PositiveInfinity
        Dim dataMax As Double = Double.NegativeInfinity
        Dim columns As Boolean = False
        For Each s As Series In SeriesOn()
            Dim x As Double() = s.XValues()
            For i As Integer = 0 To s.Points.Count - 1
                Dim v As Double = If(IsX, x(i), s.Points(i).YValues(0))
                dataMin = Math.Min(dataMin, v)
                dataMax = Math.Max(dataMax, v)
            Next
            columns = columns OrElse (s.ChartType = SeriesChartType.Column AndAlso s.Points.Count > 0)
        Next
        If IsX AndAlso columns Then
            ' Room for the columns' width on either side.
            dataMin -= 0.5
            dataMax += 0.5
        End If
        If Double.IsInfinity(dataMin) Then
            dataMin = 0
            dataMax = 100
        End If
        If Not IsX AndAlso IsStartedFromZero Then
            dataMin = Math.Min(dataMin, 0)
            dataMax = Math.Max(dataMax, 0)
        End If
        If dataMax <= dataMin Then dataMax = dataMin + 1
        Dim roundStep As Double = If(IsX, 0, NiceStep(dataMax - dataMin))
        If Double.IsNaN(lo) Then lo = If(roundStep > 0, Math.Floor(dataMin / roundStep) * roundStep, dataMin)
        If Double.IsNaN(hi) Then hi = If(roundStep > 0, Math.Ceiling(dataMax / roundStep) * roundStep, dataMax)
        If hi <= lo Then hi = lo + 1
    End Sub

    ''' <summary>
    ''' The values in view at which marks of the given interval fall (an interval of 0 takes the
    ''' axis's own; too fine or unset, a round step).
    ''' </summary>
    Friend Function Marks(ByVal stepInterval As Double, ByVal stepType As DateTimeIntervalType) As List(Of Double)
        If Not stepInterval > 0 Then
            stepInterval = Interval
            stepType = IntervalType
        End If
        If stepType = DateTimeIntervalType.Auto Then stepType = IntervalType
        Dim days As Double
        Select Case stepType
            Case DateTimeIntervalType.Milliseconds : days = 1 / 86400000
            Case DateTimeIntervalType.Seconds : days = 1 / 86400
            Case DateTimeIntervalType.Minutes : days = 1 / 1440
            Case DateTimeIntervalType.Hours : days = 1 / 24
            Case DateTimeIntervalType.Days : days = 1
            Case DateTimeIntervalType.Weeks : days = 7
            Case DateTimeIntervalType.Months : days = 30.4375
            Case DateTimeIntervalType.Years : days = 365.25
            Case Else : days = 1
        End Select
        Dim lo As Double = ScaleView.ViewMinimum
        Dim hi As Double = ScaleView.ViewMaximum
        Dim markStep As Double = stepInterval * days
        If Not markStep > 0 OrElse (hi - lo) / markStep > 50 Then
            markStep = NiceStep(hi - lo)
            ' Points numbered 1, 2, 3 ... are marked at whole numbers.
            If IsX AndAlso markStep < 1 AndAlso SeriesOn().TrueForAll(Function(s) s.IsNumbered()) Then markStep = 1
        End If
        Dim first As Double = Math.Ceiling(lo / markStep - 0.000001) * markStep
        Dim list As New List(Of Double)
        For i As Integer = 0 To 50
            Dim v As Double = first + i * markStep
            If v > hi + markStep * 0.000001 Then Exit For
            list.Add(v)
        Next
        Return list
    End Function

    Friend Function LabelText(ByVal v As Double) As String
        If IsDate() Then Return Date.FromOADate(v).ToString(If(LabelStyle.Format = "", "g", LabelStyle.Format))
        If LabelStyle.Format = "" Then Return Math.Round(v, 10).ToString("G6")
        Return v.ToString(LabelStyle.Format)
    End Function

    ''' <summary>
    ''' Where a value of the view falls on the plot, in pixels (kept to a sane distance outside).
    ''' </summary>
    Friend Function ToPixel(ByVal v As Double, ByVal plot As RectangleF) As Single
        Dim lo As Double = ScaleView.ViewMinimum
        Dim f As Double = (v - lo) / (ScaleView.ViewMaximum - lo)
        Dim p As Double = If(IsX, plot.Left + f * plot.Width, plot.Bottom - f * plot.Height)
        Return CSng(Math.Max(-100000, Math.Min(100000, p)))
    End Function

End Class
