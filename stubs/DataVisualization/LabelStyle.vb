' Stands in for LabelStyle of the framework's chart control, which Mono can't run (see Chart.vb):
' how an axis writes its labels: Format is the number's format, or the date's for an axis of time.
Public Class LabelStyle

    Public Property Font As New Font("Microsoft Sans Serif", 8)
    Public Property ForeColor As Color = Color.Black
    Public Property Format As String = ""
    Public Property TruncatedLabels As Boolean

End Class
