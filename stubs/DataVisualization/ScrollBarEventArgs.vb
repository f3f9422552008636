' Stands in for ScrollBarEventArgs of the framework's chart control, which Mono can't run (see Chart.vb):
' what AxisScrollBarClicked reports: the axis whose scroll bar was clicked.
Public Class ScrollBarEventArgs
    Inherits EventArgs

    Public ReadOnly Property Axis As Axis

    Public Sub New(ByVal axis As Axis)
        Me.Axis = axis
    End Sub

End Class
