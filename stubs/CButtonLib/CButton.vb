' Stands in for the CButton control of the CButton button library (CButtonLib.dll), which can't be
' had here. Written from what the parts' designers and code set and call: a Button that paints its
' shape (rectangle, rounded corners or ellipse), a solid, linear or path gradient fill of
' ColorFillBlend, a border, its text with a shadow, its image and a side image, lightens or darkens
' the fill while hovered or pressed (DimFactorHover, DimFactorClick), and raises ClickButtonArea
' when a click lands inside the shape (Click is raised as for any Button).
Public Class CButton
    Inherits Button

    ''' <summary>
    ''' The designers use two generations of names: Gradient and GradientPath fill with a path
    ''' gradient around FocalPoints, GradientLinear and ColorFillBlend with a linear one along
    ''' FillTypeLinear.
    ''' </summary>
    Public Enum eFillType
        Solid
        Gradient
        GradientLinear
        GradientPath
        ColorFillBlend
    End Enum

    ''' <summary>
    ''' Rect is the older designers' name of Rectangle; any other value paints a rectangle too.
    ''' </summary>
    Public Enum eShape
        Rectangle
        Rounded
        Ellipse
        Rect
    End Enum

    Public Event ClickButtonArea(ByVal Sender As Object, ByVal e As MouseEventArgs)

    Private mColorFillBlend As New cBlendItems
    Private mHovered As Boolean
    Private mPressed As Boolean

    Public Property FillType As eFillType = eFillType.Gradient
    Public Property FillTypeLinear As LinearGradientMode = LinearGradientMode.Vertical
    Public Property ColorFillSolid As Color = SystemColors.Control
    Public Property Shape As eShape = eShape.Rounded
    Public Property Corners As New CornersProperty
    Public Property FocalPoints As New cFocalPoints
    Public Property CenterPtTracker As New DesignerRectTracker
    Public Property FocusPtTracker As New DesignerRectTracker
    Public Property BorderColor As Color = Color.Black
    Public Property TextMargin As New Padding(0)
    Public Property TextShadow As Color = Color.Black
    Public Property TextShadowShow As Boolean = True
    Public Property TextSmoothingMode As TextRenderingHint = TextRenderingHint.SystemDefault
    Public Property ImageSize As New Size(16, 16)
    Public Property SideImage As Image
    Public Property SideImageAlign As ContentAlignment = ContentAlignment.MiddleLeft
    Public Property SideImageSize As New Size(48, 48)
    Public Property SideImageBehindText As Boolean = True
    Public Property DimFactorHover As Integer = 25
    Public Property DimFactorClick As Integer = -25

    Public Property ColorFillBlend As cBlendItems
        Get
            Return mColorFillBlend
        End Get
        Set(ByVal value As cBlendItems)
            mColorFillBlend = value
            Invalidate()
        End Set
    End Property

    Public Sub New()
        SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer _
                 Or ControlStyles.ResizeRedraw Or ControlStyles.SupportsTransparentBackColor, True)
        BackColor = Color.Transparent
    End Sub

    ''' <summary>
    ''' The outline of the shape inside the given rectangle.
    ''' </summary>
    Private Function ShapePath(ByVal r As Rectangle) As GraphicsPath
        Dim path As New GraphicsPath
        Select Case Shape
            Case eShape.Ellipse
                path.AddEllipse(r)
            Case eShape.Rounded
                Dim radius() As Integer = {Corners.UpperLeft, Corners.UpperRight, Corners.LowerRight, Corners.LowerLeft}
                For i As Integer = 0 To 3
                    radius(i) = Math.Max(0, Math.Min(radius(i), Math.Min(r.Width, r.Height) \ 2))
                Next
                AddCorner(path, r.Left, r.Top, radius(0), 180)
                AddCorner(path, r.Right - 2 * radius(1), r.Top, radius(1), 270)
                AddCorner(path, r.Right - 2 * radius(2), r.Bottom - 2 * radius(2), radius(2), 0)
                AddCorner(path, r.Left, r.Bottom - 2 * radius(3), radius(3), 90)
                path.CloseFigure()
            Case Else
                path.AddRectangle(r)
        End Select
        Return path
    End Function

    Private Sub AddCorner(ByVal path As GraphicsPath, ByVal x As Integer, ByVal y As Integer, ByVal radius As Integer, ByVal startAngle As Single)
        If radius > 0 Then
            path.AddArc(x, y, 2 * radius, 2 * radius, startAngle, 90)
        Else
            path.AddLine(x, y, x, y)
        End If
    End Sub

    ''' <summary>
    ''' The fill colour lightened (positive factor) or darkened (negative) while hovered or pressed.
    ''' </summary>
    Private Function Dimmed(ByVal c As Color) As Color
        Dim factor As Integer = If(mPressed, DimFactorClick, If(mHovered, DimFactorHover, 0))
        If factor = 0 Then Return c
        Return Color.FromArgb(c.A, Math.Max(0, Math.Min(255, c.R + factor)), Math.Max(0, Math.Min(255, c.G + factor)), Math.Max(0, Math.Min(255, c.B + factor)))
    End Function

    Private Function HasBlend() As Boolean
        Return mColorFillBlend IsNot Nothing AndAlso mColorFillBlend.iColor IsNot Nothing AndAlso mColorFillBlend.iPoint IsNot Nothing _
            AndAlso Math.Min(mColorFillBlend.iColor.Length, mColorFillBlend.iPoint.Length) > 0
    End Function

    ''' <summary>
    ''' The blend's colours and positions in the form a gradient brush accepts: positions from 0 up
    ''' to 1, never going back.
    ''' </summary>
    Private Function BrushBlend() As ColorBlend
        Dim n As Integer = Math.Min(mColorFillBlend.iColor.Length, mColorFillBlend.iPoint.Length)
        Dim blend As New ColorBlend(Math.Max(n, 2))
        Dim last As Integer = blend.Colors.Length - 1
        For i As Integer = 0 To last
            Dim k As Integer = Math.Min(i, n - 1)
            blend.Colors(i) = Dimmed(mColorFillBlend.iColor(k))
            blend.Positions(i) = Math.Max(If(i = 0, 0.0!, blend.Positions(i - 1)), Math.Max(0.0!, Math.Min(1.0!, mColorFillBlend.iPoint(k))))
        Next
        blend.Positions(0) = 0.0!
        blend.Positions(last) = 1.0!
        Return blend
    End Function

    ''' <summary>
    ''' Fills the shape with the blend from the centre point (the first colour) out to the edge (the
    ''' last), as rings of the shape shrunk toward that point: a path gradient brush draws only a
    ''' round spot under Mono.
    ''' </summary>
    Private Sub FillFromCentre(ByVal g As Graphics, ByVal path As GraphicsPath, ByVal r As Rectangle)
        Const Rings As Integer = 24
        Dim blend As ColorBlend = BrushBlend()
        Dim centre As New PointF(r.Left + FocalPoints.CenterPtX * r.Width, r.Top + FocalPoints.CenterPtY * r.Height)
        For i As Integer = Rings To 1 Step -1
            Dim d As Single = CSng(i / Rings)
            Dim k As Integer = 1
            While k < blend.Positions.Length - 1 AndAlso blend.Positions(k) < d
                k += 1
            End While
            Dim span As Single = blend.Positions(k) - blend.Positions(k - 1)
            Dim f As Single = If(span > 0, Math.Min(1.0!, (d - blend.Positions(k - 1)) / span), 1.0!)
            Dim c0 As Color = blend.Colors(k - 1)
            Dim c1 As Color = blend.Colors(k)
            Dim c As Color = Color.FromArgb(CInt(c0.A + (CInt(c1.A) - c0.A) * f), CInt(c0.R + (CInt(c1.R) - c0.R) * f),
                                            CInt(c0.G + (CInt(c1.G) - c0.G) * f), CInt(c0.B + (CInt(c1.B) - c0.B) * f))
            Using ring As GraphicsPath = CType(path.Clone(), GraphicsPath), m As New Matrix, brush As New SolidBrush(c)
                m.Translate(centre.X, centre.Y)
                m.Scale(d, d)
                m.Translate(-centre.X, -centre.Y)
                ring.Transform(m)
                g.FillPath(brush, ring)
            End Using
        Next
    End Sub

    Private Function FillBrush(ByVal r As Rectangle) As Brush
        If HasBlend() AndAlso (FillType = eFillType.GradientLinear OrElse FillType = eFillType.ColorFillBlend) Then
            Dim brush As New LinearGradientBrush(r, Color.Black, Color.White, FillTypeLinear)
            brush.InterpolationColors = BrushBlend()
            Return brush
        End If
        Return New SolidBrush(Dimmed(ColorFillSolid))
    End Function

    ''' <summary>
    ''' Where a picture of the given size sits in the rectangle for the given alignment.
    ''' </summary>
    Private Shared Function Aligned(ByVal r As Rectangle, ByVal sz As Size, ByVal align As ContentAlignment) As Rectangle
        Dim x As Integer = r.Left + (r.Width - sz.Width) \ 2
        Dim y As Integer = r.Top + (r.Height - sz.Height) \ 2
        Select Case align
            Case ContentAlignment.TopLeft, ContentAlignment.MiddleLeft, ContentAlignment.BottomLeft
                x = r.Left
            Case ContentAlignment.TopRight, ContentAlignment.MiddleRight, ContentAlignment.BottomRight
                x = r.Right - sz.Width
        End Select
        Select Case align
            Case ContentAlignment.TopLeft, ContentAlignment.TopCenter, ContentAlignment.TopRight
                y = r.Top
            Case ContentAlignment.BottomLeft, ContentAlignment.BottomCenter, ContentAlignment.BottomRight
                y = r.Bottom - sz.Height
        End Select
        Return New Rectangle(New Point(x, y), sz)
    End Function

    Protected Overrides Sub OnPaint(ByVal pevent As PaintEventArgs)
        Dim g As Graphics = pevent.Graphics
        g.SmoothingMode = SmoothingMode.AntiAlias
        g.TextRenderingHint = TextSmoothingMode
        Dim r As New Rectangle(0, 0, Width - 1, Height - 1)
        If r.Width < 2 OrElse r.Height < 2 Then Return
        Using path As GraphicsPath = ShapePath(r)
            If HasBlend() AndAlso (FillType = eFillType.Gradient OrElse FillType = eFillType.GradientPath) Then
                FillFromCentre(g, path, r)
            Else
                Using brush As Brush = FillBrush(r)
                    g.FillPath(brush, path)
                End Using
            End If
            Using pen As New Pen(BorderColor)
                g.DrawPath(pen, path)
            End Using
        End Using

        If Image IsNot Nothing Then
            g.DrawImage(Image, Aligned(ClientRectangle, ImageSize, ImageAlign))
        End If
        If SideImage IsNot Nothing AndAlso SideImageBehindText Then
            g.DrawImage(SideImage, Aligned(ClientRectangle, SideImageSize, SideImageAlign))
        End If
        Dim textRect As New Rectangle(TextMargin.Left, TextMargin.Top, Width - TextMargin.Horizontal, Height - TextMargin.Vertical)
        Dim flags As TextFormatFlags = TextFormatFlags.WordBreak Or TextFormatFlags.NoPrefix
        Select Case TextAlign
            Case ContentAlignment.TopLeft, ContentAlignment.MiddleLeft, ContentAlignment.BottomLeft
                flags = flags Or TextFormatFlags.Left
            Case ContentAlignment.TopRight, ContentAlignment.MiddleRight, ContentAlignment.BottomRight
                flags = flags Or TextFormatFlags.Right
            Case Else
                flags = flags Or TextFormatFlags.HorizontalCenter
        End Select
        Select Case TextAlign
            Case ContentAlignment.TopLeft, ContentAlignment.TopCenter, ContentAlignment.TopRight
                flags = flags Or TextFormatFlags.Top
            Case ContentAlignment.BottomLeft, ContentAlignment.BottomCenter, ContentAlignment.BottomRight
                flags = flags Or TextFormatFlags.Bottom
            Case Else
                flags = flags Or TextFormatFlags.VerticalCenter
        End Select
        If TextShadowShow AndAlso Enabled Then
            Dim shadowRect As Rectangle = textRect
            shadowRect.Offset(1, 1)
            TextRenderer.DrawText(g, Text, Font, shadowRect, TextShadow, flags)
        End If
        TextRenderer.DrawText(g, Text, Font, textRect, If(Enabled, ForeColor, SystemColors.GrayText), flags)
        If SideImage IsNot Nothing AndAlso Not SideImageBehindText Then
            g.DrawImage(SideImage, Aligned(ClientRectangle, SideImageSize, SideImageAlign))
        End If
    End Sub

    Protected Overrides Sub OnMouseEnter(ByVal e As EventArgs)
        mHovered = True
        Invalidate()
        MyBase.OnMouseEnter(e)
    End Sub

    Protected Overrides Sub OnMouseLeave(ByVal e As EventArgs)
        mHovered = False
        Invalidate()
        MyBase.OnMouseLeave(e)
    End Sub

    Protected Overrides Sub OnMouseDown(ByVal mevent As MouseEventArgs)
        mPressed = True
        Invalidate()
        MyBase.OnMouseDown(mevent)
    End Sub

    ''' <summary>
    ''' A release of the left button inside the shape raises ClickButtonArea, then the Button's own
    ''' handling raises Click.
    ''' </summary>
    Protected Overrides Sub OnMouseUp(ByVal mevent As MouseEventArgs)
        Dim wasPressed As Boolean = mPressed
        mPressed = False
        Invalidate()
        If wasPressed AndAlso mevent.Button = MouseButtons.Left Then
            Using path As GraphicsPath = ShapePath(New Rectangle(0, 0, Width - 1, Height - 1))
                If path.IsVisible(mevent.Location) Then RaiseEvent ClickButtonArea(Me, mevent)
            End Using
        End If
        MyBase.OnMouseUp(mevent)
    End Sub

End Class
