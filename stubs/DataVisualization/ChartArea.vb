' Stands in for ChartArea of the framework's chart control, which Mono can't run (see Chart.vb):
' a plot with its four axes (X and Y below and left, X2 and Y2 above and right), where the
' series that name it are drawn.
Public Class ChartArea
    Inherits ChartNamedElement

    Public ReadOnly Property AxisX As Axis
    Public ReadOnly Property AxisY As Axis
    Public ReadOnly Property AxisX2 As Axis
    Public ReadOnly Property AxisY2 As Axis
    Public Property BackColor As Color = Color.Transparent
    Public Property BackSecondaryColor As Color = Color.Empty
    Public Property Position As New ElementPosition
    Private mVisible As Boolean = True

    Public Property Visible As Boolean
        Get
            Return mVisible
        End Get
        Set(ByVal value As Boolean)
            mVisible = value
            Changed()
        End Set
    End Property

    Public Sub New()
        AxisX = New Axis(Me, Axis.KindX)
        AxisY = New Axis(Me, Axis.KindY)
        AxisX2 = New Axis(Me, Axis.KindX2)
        AxisY2 = New Axis(Me, Axis.KindY2)
    End Sub

    Friend ReadOnly Property Axes As Axis()
        Get
            Return New Axis() {AxisX, AxisY, AxisX2, AxisY2}
        End Get
    End Property

    ''' <summary>
    ''' The enabled series drawn in this area.
    ''' </summary>
    Friend Function SeriesIn() As List(Of Series)
        Dim list As New List(Of Series)
        If Chart IsNot Nothing Then
            For Each s As Series In Chart.Series
                If s.Enabled AndAlso Chart.AreaOf(s) Is Me Then list.Add(s)
            Next
        End If
        Return list
    End Function

End Class
