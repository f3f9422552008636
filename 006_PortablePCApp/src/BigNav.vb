''' <summary>
''' A big arrow at the screen's edge that pages left or right through the screens. It draws itself as
''' a triangle in ForeColor and raises TBigNavMouseDown as soon as it is pressed.
''' </summary>
Public Class BigNav
    Inherits System.Windows.Forms.UserControl

    Private mPointsRight As Boolean = False

    Public Event TBigNavMouseDown(ByVal sender As System.Object, ByVal e As System.EventArgs)

    Public Sub New()
        Me.ResizeRedraw = True
        Me.DoubleBuffered = True
    End Sub

    <System.ComponentModel.Category("Appearance"), System.ComponentModel.DefaultValue(False)> _
    Public Property PointsRight() As Boolean
        Get
            Return mPointsRight
        End Get
        Set(ByVal value As Boolean)
            mPointsRight = value
            Me.Invalidate()
        End Set
    End Property

    Private Sub BigNav_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown
        RaiseEvent TBigNavMouseDown(Me, e)
    End Sub

    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
        MyBase.OnPaint(e)
        Dim w As Integer = Me.ClientSize.Width - 1
        Dim h As Integer = Me.ClientSize.Height - 1
        Dim Arrow() As Point
        If mPointsRight Then
            Arrow = New Point() {New Point(0, 0), New Point(w, h \ 2), New Point(0, h)}
        Else
            Arrow = New Point() {New Point(w, 0), New Point(0, h \ 2), New Point(w, h)}
        End If
        e.Graphics.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
        Using ArrowBrush As New SolidBrush(Me.ForeColor)
            e.Graphics.FillPolygon(ArrowBrush, Arrow)
        End Using
    End Sub

End Class
