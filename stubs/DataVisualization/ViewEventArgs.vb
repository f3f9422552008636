' Stands in for ViewEventArgs of the framework's chart control, which Mono can't run (see Chart.vb):
' what AxisViewChanged reports: the axis whose view changed.
Public Class ViewEventArgs
    Inherits EventArgs

    Public ReadOnly Property Axis As Axis

    Public Sub New(ByVal axis As Axis)
        Me.Axis = axis
    End Sub

End Class
