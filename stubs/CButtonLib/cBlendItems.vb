' Stands in for the cBlendItems class of the CButton button library (CButtonLib.dll), which can't be
' had here. Written from its callers: the colours of a CButton's fill and where each one sits
' (0 to 1) along the gradient.
Public Class cBlendItems

    Public Property iColor As Color() = New Color() {Color.AliceBlue, Color.RoyalBlue, Color.Navy}
    Public Property iPoint As Single() = New Single() {0.0!, 0.5!, 1.0!}

    Public Sub New()
    End Sub

    Public Sub New(ByVal Color As Color(), ByVal Pt As Single())
        iColor = Color
        iPoint = Pt
    End Sub

End Class
