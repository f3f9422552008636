' Stands in for the OvalShape class of Microsoft.VisualBasic.PowerPacks, which can't be had here:
' an ellipse at Location with Size in its container, filled with FillColor (blended into
' FillGradientColor by FillGradientStyle) when FillStyle is Solid, and outlined in BorderColor.
Public Class OvalShape
    Inherits Shape

    Private mLocation As Point
    Private mSize As New Size(75, 23)
    Private mFillColor As Color = Color.Transparent
    Private mFillGradientColor As Color = Color.LightGray
    Private mFillStyle As FillStyle = FillStyle.Transparent
    Private mFillGradientStyle As FillGradientStyle = FillGradientStyle.None

    Public Property Location As Point
        Get
            Return mLocation
        End Get
        Set(ByVal value As Point)
            mLocation = value
            Changed()
        End Set
    End Property

    Public Property Size As Size
        Get
            Return mSize
        End Get
        Set(ByVal value As Size)
            mSize = value
            Changed()
        End Set
    End Property

    Public Property FillColor As Color
        Get
            Return mFillColor
        End Get
        Set(ByVal value As Color)
            mFillColor = value
            Changed()
        End Set
    End Property

    Public Property FillGradientColor As Color
        Get
            Return mFillGradientColor
        End Get
        Set(ByVal value As Color)
            mFillGradientColor = value
            Changed()
        End Set
    End Property

    Public Property FillStyle As FillStyle
        Get
            Return mFillStyle
        End Get
        Set(ByVal value As FillStyle)
            mFillStyle = value
            Changed()
        End Set
    End Property

    Public Property FillGradientStyle As FillGradientStyle
        Get
            Return mFillGradientStyle
        End Get
        Set(ByVal value As FillGradientStyle)
            mFillGradientStyle = value
            Changed()
        End Set
    End Property

    Protected Friend Overrides Sub Draw(ByVal g As Graphics)
        Dim r As New Rectangle(mLocation, mSize)
        If r.Width < 1 OrElse r.Height < 1 Then Return
        If mFillStyle = FillStyle.Solid Then
            Select Case mFillGradientStyle
                Case FillGradientStyle.Central
                    Using path As New GraphicsPath
                        path.AddEllipse(r)
                        Using brush As New PathGradientBrush(path)
                            brush.CenterColor = mFillGradientColor
                            brush.SurroundColors = New Color() {mFillColor}
                            g.FillPath(brush, path)
                        End Using
                    End Using
                Case FillGradientStyle.BackwardDiagonal
                    Using brush As New LinearGradientBrush(r, mFillColor, mFillGradientColor, LinearGradientMode.BackwardDiagonal)
                        g.FillEllipse(brush, r)
                    End Using
                Case Else
                    Using brush As New SolidBrush(mFillColor)
                        g.FillEllipse(brush, r)
                    End Using
            End Select
        End If
        If BorderWidth > 0 Then
            ' The border lies inside the shape's bounds.
            Dim inset As Single = BorderWidth / 2.0!
            Using pen As New Pen(BorderColor, BorderWidth)
                g.DrawEllipse(pen, r.X + inset, r.Y + inset, r.Width - BorderWidth, r.Height - BorderWidth)
            End Using
        End If
    End Sub

End Class
