' Stands in for AxisScaleView of the framework's chart control, which Mono can't run (see Chart.vb):
' the part of an axis's range that is shown. Zoom shows a part of it (kept inside the range),
' ZoomReset the whole range again, Scroll moves a zoomed view by a tenth of its width.
Public Class AxisScaleView

    Private ReadOnly mAxis As Axis
    Private mMin As Double = Double.NaN
    Private mMax As Double = Double.NaN

    Public Property Zoomable As Boolean = True

    Friend Sub New(ByVal axis As Axis)
        mAxis = axis
    End Sub

    Public ReadOnly Property IsZoomed As Boolean
        Get
            Return Not Double.IsNaN(mMin)
        End Get
    End Property

    Public ReadOnly Property ViewMinimum As Double
        Get
            Dim lo, hi As Double
            mAxis.GetRange(lo, hi)
            Return If(IsZoomed, mMin, lo)
        End Get
    End Property

    Public ReadOnly Property ViewMaximum As Double
        Get
            Dim lo, hi As Double
            mAxis.GetRange(lo, hi)
            Return If(IsZoomed, mMax, hi)
        End Get
    End Property

    Public Sub Zoom(ByVal viewStart As Double, ByVal viewEnd As Double)
        Dim lo, hi As Double
        mAxis.GetRange(lo, hi)
        Dim size As Double = Math.Min(Math.Abs(viewEnd - viewStart), hi - lo)
        If size <= 0 OrElse size >= hi - lo Then
            ZoomReset()
            Return
        End If
        mMin = Math.Max(lo, Math.Min(Math.Min(viewStart, viewEnd), hi - size))
        mMax = mMin + size
        mAxis.Repaint()
    End Sub

    Public Sub ZoomReset()
        mMin = Double.NaN
        mMax = Double.NaN
        mAxis.Repaint()
    End Sub

    Public Sub Scroll(ByVal scrollType As ScrollType)
        If Not IsZoomed Then Return
        Dim shift As Double = (mMax - mMin) / 10
        Zoom(mMin + If(scrollType = ScrollType.SmallIncrement, shift, -shift), mMax + If(scrollType = ScrollType.SmallIncrement, shift, -shift))
    End Sub

End Class
