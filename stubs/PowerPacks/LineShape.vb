' Stands in for the LineShape class of Microsoft.VisualBasic.PowerPacks, which can't be had here:
' a line from (X1, Y1) to (X2, Y2) in its container, drawn in BorderColor and BorderWidth.
Public Class LineShape
    Inherits Shape

    Private mX1, mY1, mX2, mY2 As Integer

    Public Property X1 As Integer
        Get
            Return mX1
        End Get
        Set(ByVal value As Integer)
            mX1 = value
            Changed()
        End Set
    End Property

    Public Property Y1 As Integer
        Get
            Return mY1
        End Get
        Set(ByVal value As Integer)
            mY1 = value
            Changed()
        End Set
    End Property

    Public Property X2 As Integer
        Get
            Return mX2
        End Get
        Set(ByVal value As Integer)
            mX2 = value
            Changed()
        End Set
    End Property

    Public Property Y2 As Integer
        Get
            Return mY2
        End Get
        Set(ByVal value As Integer)
            mY2 = value
            Changed()
        End Set
    End Property

    Protected Friend Overrides Sub Draw(ByVal g As Graphics)
        Using pen As New Pen(BorderColor, BorderWidth)
            g.DrawLine(pen, mX1, mY1, mX2, mY2)
        End Using
    End Sub

End Class
